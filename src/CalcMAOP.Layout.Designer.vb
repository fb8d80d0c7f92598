Imports System.ComponentModel
Partial Class CalcMAOP
	Inherits System.Windows.Forms.Form
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcMAOP))
		Me.TT = New System.Windows.Forms.ToolTip(components)
		Me.CMD_HELP = New System.Windows.Forms.Button
		Me.DAT_BASIS = New System.Windows.Forms.TextBox
		Me.DAT_ADJF = New System.Windows.Forms.TextBox
		Me.DAT_MAOP = New System.Windows.Forms.TextBox
		Me.UNIT_LST_PUS6 = New System.Windows.Forms.ComboBox
		Me.CMD_CLEAR = New System.Windows.Forms.Button
		Me.LST_METHOD = New System.Windows.Forms.ComboBox
		Me.CMD_CANCEL = New System.Windows.Forms.Button
		Me.CMD_NOTE = New System.Windows.Forms.Button
		Me.CMD_OPEN = New System.Windows.Forms.Button
		Me.CK_LST_OTHER = New System.Windows.Forms.CheckedListBox
		Me.LST_CLASS = New System.Windows.Forms.ComboBox
		Me.CMD_CLOSE = New System.Windows.Forms.Button
		Me.CMD_SAVE = New System.Windows.Forms.Button
		Me.CMD_PRINT = New System.Windows.Forms.Button
		Me.CMD_CALC = New System.Windows.Forms.Button
		Me.DAT_MSAOP = New System.Windows.Forms.TextBox
		Me.UNIT_LST_PUS3 = New System.Windows.Forms.ComboBox
		Me.CMD_SHOW_SEL = New System.Windows.Forms.Button
		Me.CK_UNK_YTP = New System.Windows.Forms.CheckBox
		Me.DAT_YTP = New System.Windows.Forms.TextBox
		Me.UNIT_LST_PUS2 = New System.Windows.Forms.ComboBox
		Me.UNIT_LST_PUS4 = New System.Windows.Forms.ComboBox
		Me.UNIT_LST_PUS5 = New System.Windows.Forms.ComboBox
		Me.CK_UNK_ID = New System.Windows.Forms.CheckBox
		Me.CK_UNK_TP = New System.Windows.Forms.CheckBox
		Me.CK_UNK_DP = New System.Windows.Forms.CheckBox
		Me.DAT_DP = New System.Windows.Forms.TextBox
		Me.CMD_DFACT = New System.Windows.Forms.Button
		Me.DAT_TP = New System.Windows.Forms.TextBox
		Me.DAT_TDATE = New System.Windows.Forms.TextBox
		Me.DAT_IDATE = New System.Windows.Forms.TextBox
		Me.LST_MTRL = New System.Windows.Forms.ComboBox
		Me.LST_FAC = New System.Windows.Forms.ComboBox
		Me.DAT_MAXIOP = New System.Windows.Forms.TextBox
		Me.DAT_LST_OD = New System.Windows.Forms.ComboBox
		Me.UNIT_LST_PUS1 = New System.Windows.Forms.ComboBox
		Me.UNIT_LST_DUS = New System.Windows.Forms.ComboBox
		Me.DAT_MSP = New System.Windows.Forms.TextBox
		Me.DAT_HOP = New System.Windows.Forms.TextBox
		Me.CK_OVERRIDE = New System.Windows.Forms.CheckBox
		Me.FRM_4 = New System.Windows.Forms.GroupBox
		Me.LBL_BASIS = New System.Windows.Forms.Label
		Me.LBL_ADJF = New System.Windows.Forms.Label
		Me.LBL_MAOP = New System.Windows.Forms.Label
		Me.FRM_1 = New System.Windows.Forms.GroupBox
		Me.FRM_3 = New System.Windows.Forms.GroupBox
		Me.LBL_OTHER = New System.Windows.Forms.Label
		Me.LBL_CLASS = New System.Windows.Forms.Label
		Me.FRM_2 = New System.Windows.Forms.GroupBox
		Me.UNITS_HOP = New System.Windows.Forms.Label
		Me.LBL_HOP = New System.Windows.Forms.Label
		Me.UNITS_MSP = New System.Windows.Forms.Label
		Me.LBL_MSP = New System.Windows.Forms.Label
		Me.LBL_OD = New System.Windows.Forms.Label
		Me.LBL_MSAOP = New System.Windows.Forms.Label
		Me.LBL_YTP = New System.Windows.Forms.Label
		Me.LBL_IDATE = New System.Windows.Forms.Label
		Me.LBL_DP = New System.Windows.Forms.Label
		Me.LBL_TDATE = New System.Windows.Forms.Label
		Me.LBL_TP = New System.Windows.Forms.Label
		Me.LBL_MAXIOP = New System.Windows.Forms.Label
		Me.LBL_MTRL = New System.Windows.Forms.Label
		Me.LBL_FAC = New System.Windows.Forms.Label
		Me.CMD_CON_MEN = New System.Windows.Forms.Button
		Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem
		Me.FRM_4.SuspendLayout()
		Me.FRM_1.SuspendLayout()
		Me.FRM_3.SuspendLayout()
		Me.FRM_2.SuspendLayout()
		Me.CON_MEN.SuspendLayout()
		Me.SuspendLayout()
		'
		'CMD_HELP
		'
		Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_HELP.Location = New System.Drawing.Point(416, 456)
		Me.CMD_HELP.Name = "CMD_HELP"
		Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_HELP.Size = New System.Drawing.Size(200, 25)
		Me.CMD_HELP.TabIndex = 28
		Me.CMD_HELP.Text = "&Help"
		Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
		Me.CMD_HELP.UseVisualStyleBackColor = False
		'
		'DAT_BASIS
		'
		Me.DAT_BASIS.AcceptsReturn = True
		Me.DAT_BASIS.BackColor = System.Drawing.Color.Yellow
		Me.DAT_BASIS.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_BASIS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_BASIS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_BASIS.Location = New System.Drawing.Point(136, 44)
		Me.DAT_BASIS.MaxLength = 0
		Me.DAT_BASIS.Multiline = True
		Me.DAT_BASIS.Name = "DAT_BASIS"
		Me.DAT_BASIS.ReadOnly = True
		Me.DAT_BASIS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_BASIS.Size = New System.Drawing.Size(657, 22)
		Me.DAT_BASIS.TabIndex = 6
		Me.DAT_BASIS.TabStop = False
		Me.TT.SetToolTip(Me.DAT_BASIS, "Calculated Value")
		'
		'DAT_ADJF
		'
		Me.DAT_ADJF.AcceptsReturn = True
		Me.DAT_ADJF.BackColor = System.Drawing.Color.Yellow
		Me.DAT_ADJF.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_ADJF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_ADJF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_ADJF.Location = New System.Drawing.Point(588, 20)
		Me.DAT_ADJF.MaxLength = 0
		Me.DAT_ADJF.Multiline = True
		Me.DAT_ADJF.Name = "DAT_ADJF"
		Me.DAT_ADJF.ReadOnly = True
		Me.DAT_ADJF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_ADJF.Size = New System.Drawing.Size(96, 22)
		Me.DAT_ADJF.TabIndex = 4
		Me.DAT_ADJF.TabStop = False
		Me.TT.SetToolTip(Me.DAT_ADJF, "Calculated Value")
		'
		'DAT_MAOP
		'
		Me.DAT_MAOP.AcceptsReturn = True
		Me.DAT_MAOP.BackColor = System.Drawing.Color.Yellow
		Me.DAT_MAOP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_MAOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_MAOP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_MAOP.Location = New System.Drawing.Point(256, 20)
		Me.DAT_MAOP.MaxLength = 0
		Me.DAT_MAOP.Multiline = True
		Me.DAT_MAOP.Name = "DAT_MAOP"
		Me.DAT_MAOP.ReadOnly = True
		Me.DAT_MAOP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_MAOP.Size = New System.Drawing.Size(81, 22)
		Me.DAT_MAOP.TabIndex = 1
		Me.DAT_MAOP.TabStop = False
		Me.TT.SetToolTip(Me.DAT_MAOP, "Calculated Value")
		'
		'UNIT_LST_PUS6
		'
		Me.UNIT_LST_PUS6.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_PUS6.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_PUS6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_PUS6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_PUS6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_PUS6.Location = New System.Drawing.Point(340, 20)
		Me.UNIT_LST_PUS6.Name = "UNIT_LST_PUS6"
		Me.UNIT_LST_PUS6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_PUS6.Size = New System.Drawing.Size(93, 22)
		Me.UNIT_LST_PUS6.TabIndex = 2
		Me.TT.SetToolTip(Me.UNIT_LST_PUS6, "Dimensional Units - Select A Unit From The List")
		'
		'CMD_CLEAR
		'
		Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLEAR.Location = New System.Drawing.Point(212, 456)
		Me.CMD_CLEAR.Name = "CMD_CLEAR"
		Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLEAR.Size = New System.Drawing.Size(200, 25)
		Me.CMD_CLEAR.TabIndex = 27
		Me.CMD_CLEAR.Text = "Clea&r"
		Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
		Me.CMD_CLEAR.UseVisualStyleBackColor = False
		'
		'LST_METHOD
		'
		Me.LST_METHOD.BackColor = System.Drawing.SystemColors.Window
		Me.LST_METHOD.Cursor = System.Windows.Forms.Cursors.Default
		Me.LST_METHOD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.LST_METHOD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LST_METHOD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LST_METHOD.Location = New System.Drawing.Point(16, 20)
		Me.LST_METHOD.Name = "LST_METHOD"
		Me.LST_METHOD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LST_METHOD.Size = New System.Drawing.Size(778, 22)
		Me.LST_METHOD.TabIndex = 0
		Me.TT.SetToolTip(Me.LST_METHOD, "Select An Item From The List")
		'
		'CMD_CANCEL
		'
		Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 484)
		Me.CMD_CANCEL.Name = "CMD_CANCEL"
		Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CANCEL.Size = New System.Drawing.Size(159, 25)
		Me.CMD_CANCEL.TabIndex = 30
		Me.CMD_CANCEL.Text = "Ca&ncel"
		Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
		Me.CMD_CANCEL.UseVisualStyleBackColor = False
		'
		'CMD_NOTE
		'
		Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_NOTE.Location = New System.Drawing.Point(620, 456)
		Me.CMD_NOTE.Name = "CMD_NOTE"
		Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_NOTE.Size = New System.Drawing.Size(201, 25)
		Me.CMD_NOTE.TabIndex = 29
		Me.CMD_NOTE.Text = "No&tes"
		Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
		Me.CMD_NOTE.UseVisualStyleBackColor = False
		'
		'CMD_OPEN
		'
		Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_OPEN.Location = New System.Drawing.Point(171, 484)
		Me.CMD_OPEN.Name = "CMD_OPEN"
		Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_OPEN.Size = New System.Drawing.Size(159, 25)
		Me.CMD_OPEN.TabIndex = 31
		Me.CMD_OPEN.Text = "&Open"
		Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
		Me.CMD_OPEN.UseVisualStyleBackColor = False
		'
		'CK_LST_OTHER
		'
		Me.CK_LST_OTHER.BackColor = System.Drawing.SystemColors.Window
		Me.CK_LST_OTHER.CheckOnClick = True
		Me.CK_LST_OTHER.Cursor = System.Windows.Forms.Cursors.Default
		Me.CK_LST_OTHER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CK_LST_OTHER.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CK_LST_OTHER.Location = New System.Drawing.Point(136, 44)
		Me.CK_LST_OTHER.Name = "CK_LST_OTHER"
		Me.CK_LST_OTHER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CK_LST_OTHER.Size = New System.Drawing.Size(657, 49)
		Me.CK_LST_OTHER.Sorted = True
		Me.CK_LST_OTHER.TabIndex = 3
		Me.TT.SetToolTip(Me.CK_LST_OTHER, "Select All Appropriate Conditions")
		'
		'LST_CLASS
		'
		Me.LST_CLASS.BackColor = System.Drawing.SystemColors.Window
		Me.LST_CLASS.Cursor = System.Windows.Forms.Cursors.Default
		Me.LST_CLASS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.LST_CLASS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LST_CLASS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LST_CLASS.Location = New System.Drawing.Point(136, 20)
		Me.LST_CLASS.Name = "LST_CLASS"
		Me.LST_CLASS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LST_CLASS.Size = New System.Drawing.Size(657, 22)
		Me.LST_CLASS.TabIndex = 1
		Me.TT.SetToolTip(Me.LST_CLASS, "Select An Item From The List")
		'
		'CMD_CLOSE
		'
		Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLOSE.Location = New System.Drawing.Point(660, 484)
		Me.CMD_CLOSE.Name = "CMD_CLOSE"
		Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLOSE.Size = New System.Drawing.Size(132, 25)
		Me.CMD_CLOSE.TabIndex = 34
		Me.CMD_CLOSE.Text = "&Close"
		Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
		Me.CMD_CLOSE.UseVisualStyleBackColor = False
		'
		'CMD_SAVE
		'
		Me.CMD_SAVE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SAVE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SAVE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_SAVE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SAVE.Location = New System.Drawing.Point(334, 484)
		Me.CMD_SAVE.Name = "CMD_SAVE"
		Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SAVE.Size = New System.Drawing.Size(159, 25)
		Me.CMD_SAVE.TabIndex = 32
		Me.CMD_SAVE.Text = "&Save"
		Me.TT.SetToolTip(Me.CMD_SAVE, "Click To Save The Current Data To A File")
		Me.CMD_SAVE.UseVisualStyleBackColor = False
		'
		'CMD_PRINT
		'
		Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_PRINT.Location = New System.Drawing.Point(497, 484)
		Me.CMD_PRINT.Name = "CMD_PRINT"
		Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_PRINT.Size = New System.Drawing.Size(159, 25)
		Me.CMD_PRINT.TabIndex = 33
		Me.CMD_PRINT.Text = "&Print"
		Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print The Current Data & Results")
		Me.CMD_PRINT.UseVisualStyleBackColor = False
		'
		'CMD_CALC
		'
		Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CALC.Location = New System.Drawing.Point(8, 456)
		Me.CMD_CALC.Name = "CMD_CALC"
		Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CALC.Size = New System.Drawing.Size(200, 25)
		Me.CMD_CALC.TabIndex = 26
		Me.CMD_CALC.Text = "Ca&lculate"
		Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
		Me.CMD_CALC.UseVisualStyleBackColor = False
		'
		'DAT_MSAOP
		'
		Me.DAT_MSAOP.AcceptsReturn = True
		Me.DAT_MSAOP.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_MSAOP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_MSAOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_MSAOP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_MSAOP.Location = New System.Drawing.Point(616, 116)
		Me.DAT_MSAOP.MaxLength = 0
		Me.DAT_MSAOP.Multiline = True
		Me.DAT_MSAOP.Name = "DAT_MSAOP"
		Me.DAT_MSAOP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_MSAOP.Size = New System.Drawing.Size(81, 22)
		Me.DAT_MSAOP.TabIndex = 33
		Me.DAT_MSAOP.Text = " "
		Me.TT.SetToolTip(Me.DAT_MSAOP, "Type A Value")
		'
		'UNIT_LST_PUS3
		'
		Me.UNIT_LST_PUS3.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_PUS3.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_PUS3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_PUS3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_PUS3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_PUS3.Location = New System.Drawing.Point(700, 116)
		Me.UNIT_LST_PUS3.Name = "UNIT_LST_PUS3"
		Me.UNIT_LST_PUS3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_PUS3.Size = New System.Drawing.Size(94, 22)
		Me.UNIT_LST_PUS3.Sorted = True
		Me.UNIT_LST_PUS3.TabIndex = 34
		Me.TT.SetToolTip(Me.UNIT_LST_PUS3, "Dimensional Units - Select A Unit From The List")
		'
		'CMD_SHOW_SEL
		'
		Me.CMD_SHOW_SEL.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SHOW_SEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SHOW_SEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_SHOW_SEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SHOW_SEL.Location = New System.Drawing.Point(121, 68)
		Me.CMD_SHOW_SEL.Name = "CMD_SHOW_SEL"
		Me.CMD_SHOW_SEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SHOW_SEL.Size = New System.Drawing.Size(13, 20)
		Me.CMD_SHOW_SEL.TabIndex = 8
		Me.CMD_SHOW_SEL.Text = "?"
		Me.TT.SetToolTip(Me.CMD_SHOW_SEL, "Click To Display A Calculation Screen")
		Me.CMD_SHOW_SEL.UseVisualStyleBackColor = False
		Me.CMD_SHOW_SEL.Visible = False
		'
		'CK_UNK_YTP
		'
		Me.CK_UNK_YTP.AutoSize = True
		Me.CK_UNK_YTP.BackColor = System.Drawing.SystemColors.Control
		Me.CK_UNK_YTP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CK_UNK_YTP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CK_UNK_YTP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CK_UNK_YTP.Location = New System.Drawing.Point(319, 72)
		Me.CK_UNK_YTP.Name = "CK_UNK_YTP"
		Me.CK_UNK_YTP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CK_UNK_YTP.Size = New System.Drawing.Size(72, 18)
		Me.CK_UNK_YTP.TabIndex = 11
		Me.CK_UNK_YTP.Text = "Unknown"
		Me.TT.SetToolTip(Me.CK_UNK_YTP, "Select To Indicate The Yield Test Pressure Is Unknown")
		Me.CK_UNK_YTP.UseVisualStyleBackColor = False
		Me.CK_UNK_YTP.Visible = False
		'
		'DAT_YTP
		'
		Me.DAT_YTP.AcceptsReturn = True
		Me.DAT_YTP.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_YTP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_YTP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_YTP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_YTP.Location = New System.Drawing.Point(136, 68)
		Me.DAT_YTP.MaxLength = 0
		Me.DAT_YTP.Multiline = True
		Me.DAT_YTP.Name = "DAT_YTP"
		Me.DAT_YTP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_YTP.Size = New System.Drawing.Size(81, 22)
		Me.DAT_YTP.TabIndex = 9
		Me.DAT_YTP.Text = " "
		Me.TT.SetToolTip(Me.DAT_YTP, "Type A Value Or Click '?' To Display A Calculation Screen")
		Me.DAT_YTP.Visible = False
		'
		'UNIT_LST_PUS2
		'
		Me.UNIT_LST_PUS2.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_PUS2.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_PUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_PUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_PUS2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_PUS2.Location = New System.Drawing.Point(220, 68)
		Me.UNIT_LST_PUS2.Name = "UNIT_LST_PUS2"
		Me.UNIT_LST_PUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_PUS2.Size = New System.Drawing.Size(94, 22)
		Me.UNIT_LST_PUS2.Sorted = True
		Me.UNIT_LST_PUS2.TabIndex = 10
		Me.TT.SetToolTip(Me.UNIT_LST_PUS2, "Dimensional Units - Select A Unit From The List")
		Me.UNIT_LST_PUS2.Visible = False
		'
		'UNIT_LST_PUS4
		'
		Me.UNIT_LST_PUS4.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_PUS4.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_PUS4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_PUS4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_PUS4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_PUS4.Location = New System.Drawing.Point(220, 92)
		Me.UNIT_LST_PUS4.Name = "UNIT_LST_PUS4"
		Me.UNIT_LST_PUS4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_PUS4.Size = New System.Drawing.Size(94, 22)
		Me.UNIT_LST_PUS4.Sorted = True
		Me.UNIT_LST_PUS4.TabIndex = 14
		Me.TT.SetToolTip(Me.UNIT_LST_PUS4, "Dimensional Units - Select A Unit From The List")
		'
		'UNIT_LST_PUS5
		'
		Me.UNIT_LST_PUS5.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_PUS5.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_PUS5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_PUS5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_PUS5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_PUS5.Location = New System.Drawing.Point(700, 68)
		Me.UNIT_LST_PUS5.Name = "UNIT_LST_PUS5"
		Me.UNIT_LST_PUS5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_PUS5.Size = New System.Drawing.Size(94, 22)
		Me.UNIT_LST_PUS5.Sorted = True
		Me.UNIT_LST_PUS5.TabIndex = 28
		Me.TT.SetToolTip(Me.UNIT_LST_PUS5, "Dimensional Units - Select A Unit From The List")
		'
		'CK_UNK_ID
		'
		Me.CK_UNK_ID.BackColor = System.Drawing.SystemColors.Control
		Me.CK_UNK_ID.Cursor = System.Windows.Forms.Cursors.Default
		Me.CK_UNK_ID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CK_UNK_ID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CK_UNK_ID.Location = New System.Drawing.Point(224, 144)
		Me.CK_UNK_ID.Name = "CK_UNK_ID"
		Me.CK_UNK_ID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CK_UNK_ID.Size = New System.Drawing.Size(105, 17)
		Me.CK_UNK_ID.TabIndex = 20
		Me.CK_UNK_ID.Text = "Unknown"
		Me.TT.SetToolTip(Me.CK_UNK_ID, "Select To Indicate The Installation Date Is Unknown")
		Me.CK_UNK_ID.UseVisualStyleBackColor = False
		'
		'CK_UNK_TP
		'
		Me.CK_UNK_TP.AutoSize = True
		Me.CK_UNK_TP.BackColor = System.Drawing.SystemColors.Control
		Me.CK_UNK_TP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CK_UNK_TP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CK_UNK_TP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CK_UNK_TP.Location = New System.Drawing.Point(319, 96)
		Me.CK_UNK_TP.Name = "CK_UNK_TP"
		Me.CK_UNK_TP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CK_UNK_TP.Size = New System.Drawing.Size(72, 18)
		Me.CK_UNK_TP.TabIndex = 15
		Me.CK_UNK_TP.Text = "Unknown"
		Me.TT.SetToolTip(Me.CK_UNK_TP, "Select To Indicate The Test Date Is Unknown")
		Me.CK_UNK_TP.UseVisualStyleBackColor = False
		'
		'CK_UNK_DP
		'
		Me.CK_UNK_DP.AutoSize = True
		Me.CK_UNK_DP.BackColor = System.Drawing.SystemColors.Control
		Me.CK_UNK_DP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CK_UNK_DP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CK_UNK_DP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CK_UNK_DP.Location = New System.Drawing.Point(319, 48)
		Me.CK_UNK_DP.Name = "CK_UNK_DP"
		Me.CK_UNK_DP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CK_UNK_DP.Size = New System.Drawing.Size(72, 18)
		Me.CK_UNK_DP.TabIndex = 6
		Me.CK_UNK_DP.Text = "Unknown"
		Me.TT.SetToolTip(Me.CK_UNK_DP, "Select To Indicate The Design Pressure Is Unknown")
		Me.CK_UNK_DP.UseVisualStyleBackColor = False
		'
		'DAT_DP
		'
		Me.DAT_DP.AcceptsReturn = True
		Me.DAT_DP.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_DP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_DP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_DP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_DP.Location = New System.Drawing.Point(136, 44)
		Me.DAT_DP.MaxLength = 0
		Me.DAT_DP.Multiline = True
		Me.DAT_DP.Name = "DAT_DP"
		Me.DAT_DP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_DP.Size = New System.Drawing.Size(81, 22)
		Me.DAT_DP.TabIndex = 4
		Me.DAT_DP.Text = " "
		Me.TT.SetToolTip(Me.DAT_DP, "Type A Value Or Click '?' To Display A Calculation Screen")
		'
		'CMD_DFACT
		'
		Me.CMD_DFACT.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_DFACT.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_DFACT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_DFACT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_DFACT.Location = New System.Drawing.Point(121, 44)
		Me.CMD_DFACT.Name = "CMD_DFACT"
		Me.CMD_DFACT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_DFACT.Size = New System.Drawing.Size(13, 20)
		Me.CMD_DFACT.TabIndex = 3
		Me.CMD_DFACT.Text = "?"
		Me.TT.SetToolTip(Me.CMD_DFACT, "Click To Display A Calculation Screen")
		Me.CMD_DFACT.UseVisualStyleBackColor = False
		'
		'DAT_TP
		'
		Me.DAT_TP.AcceptsReturn = True
		Me.DAT_TP.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_TP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_TP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_TP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_TP.Location = New System.Drawing.Point(136, 92)
		Me.DAT_TP.MaxLength = 0
		Me.DAT_TP.Multiline = True
		Me.DAT_TP.Name = "DAT_TP"
		Me.DAT_TP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_TP.Size = New System.Drawing.Size(81, 22)
		Me.DAT_TP.TabIndex = 13
		Me.DAT_TP.Text = " "
		Me.TT.SetToolTip(Me.DAT_TP, "Type A Value")
		'
		'DAT_TDATE
		'
		Me.DAT_TDATE.AcceptsReturn = True
		Me.DAT_TDATE.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_TDATE.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_TDATE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_TDATE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_TDATE.Location = New System.Drawing.Point(136, 116)
		Me.DAT_TDATE.MaxLength = 0
		Me.DAT_TDATE.Multiline = True
		Me.DAT_TDATE.Name = "DAT_TDATE"
		Me.DAT_TDATE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_TDATE.Size = New System.Drawing.Size(81, 22)
		Me.DAT_TDATE.TabIndex = 17
		Me.DAT_TDATE.Text = " "
		Me.TT.SetToolTip(Me.DAT_TDATE, "Enter A Date - MM/DD/YYYY, Or Double-Click To Set To Today's Date")
		'
		'DAT_IDATE
		'
		Me.DAT_IDATE.AcceptsReturn = True
		Me.DAT_IDATE.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_IDATE.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_IDATE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_IDATE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_IDATE.Location = New System.Drawing.Point(136, 140)
		Me.DAT_IDATE.MaxLength = 0
		Me.DAT_IDATE.Multiline = True
		Me.DAT_IDATE.Name = "DAT_IDATE"
		Me.DAT_IDATE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_IDATE.Size = New System.Drawing.Size(81, 22)
		Me.DAT_IDATE.TabIndex = 19
		Me.DAT_IDATE.Text = " "
		Me.TT.SetToolTip(Me.DAT_IDATE, "Enter A Date - MM/DD/YYYY, Or Double-Click To Set To Today's Date")
		'
		'LST_MTRL
		'
		Me.LST_MTRL.BackColor = System.Drawing.SystemColors.Window
		Me.LST_MTRL.Cursor = System.Windows.Forms.Cursors.Default
		Me.LST_MTRL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.LST_MTRL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LST_MTRL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LST_MTRL.Location = New System.Drawing.Point(524, 20)
		Me.LST_MTRL.Name = "LST_MTRL"
		Me.LST_MTRL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LST_MTRL.Size = New System.Drawing.Size(270, 22)
		Me.LST_MTRL.Sorted = True
		Me.LST_MTRL.TabIndex = 22
		Me.TT.SetToolTip(Me.LST_MTRL, "Select An Item From The List")
		'
		'LST_FAC
		'
		Me.LST_FAC.BackColor = System.Drawing.SystemColors.Window
		Me.LST_FAC.Cursor = System.Windows.Forms.Cursors.Default
		Me.LST_FAC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.LST_FAC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LST_FAC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LST_FAC.Location = New System.Drawing.Point(136, 20)
		Me.LST_FAC.Name = "LST_FAC"
		Me.LST_FAC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LST_FAC.Size = New System.Drawing.Size(256, 22)
		Me.LST_FAC.Sorted = True
		Me.LST_FAC.TabIndex = 1
		Me.TT.SetToolTip(Me.LST_FAC, "Select An Item From The List")
		'
		'DAT_MAXIOP
		'
		Me.DAT_MAXIOP.AcceptsReturn = True
		Me.DAT_MAXIOP.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_MAXIOP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_MAXIOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_MAXIOP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_MAXIOP.Location = New System.Drawing.Point(616, 68)
		Me.DAT_MAXIOP.MaxLength = 0
		Me.DAT_MAXIOP.Multiline = True
		Me.DAT_MAXIOP.Name = "DAT_MAXIOP"
		Me.DAT_MAXIOP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_MAXIOP.Size = New System.Drawing.Size(81, 22)
		Me.DAT_MAXIOP.TabIndex = 27
		Me.DAT_MAXIOP.Text = " "
		Me.TT.SetToolTip(Me.DAT_MAXIOP, "Type A Value")
		'
		'DAT_LST_OD
		'
		Me.DAT_LST_OD.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_LST_OD.Cursor = System.Windows.Forms.Cursors.Default
		Me.DAT_LST_OD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_LST_OD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_LST_OD.Location = New System.Drawing.Point(524, 44)
		Me.DAT_LST_OD.Name = "DAT_LST_OD"
		Me.DAT_LST_OD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_LST_OD.Size = New System.Drawing.Size(173, 22)
		Me.DAT_LST_OD.TabIndex = 24
		Me.DAT_LST_OD.Text = "Combo1"
		Me.TT.SetToolTip(Me.DAT_LST_OD, "Type A Value Or Select An Item From The List")
		Me.DAT_LST_OD.Visible = False
		'
		'UNIT_LST_PUS1
		'
		Me.UNIT_LST_PUS1.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_PUS1.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_PUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_PUS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_PUS1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_PUS1.Location = New System.Drawing.Point(220, 44)
		Me.UNIT_LST_PUS1.Name = "UNIT_LST_PUS1"
		Me.UNIT_LST_PUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_PUS1.Size = New System.Drawing.Size(94, 22)
		Me.UNIT_LST_PUS1.Sorted = True
		Me.UNIT_LST_PUS1.TabIndex = 5
		Me.TT.SetToolTip(Me.UNIT_LST_PUS1, "Dimensional Units - Select A Unit From The List")
		'
		'UNIT_LST_DUS
		'
		Me.UNIT_LST_DUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_DUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_DUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_DUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_DUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_DUS.Location = New System.Drawing.Point(700, 44)
		Me.UNIT_LST_DUS.Name = "UNIT_LST_DUS"
		Me.UNIT_LST_DUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_DUS.Size = New System.Drawing.Size(94, 22)
		Me.UNIT_LST_DUS.TabIndex = 25
		Me.TT.SetToolTip(Me.UNIT_LST_DUS, "Dimensional Units - Select A Unit From The List")
		Me.UNIT_LST_DUS.Visible = False
		'
		'DAT_MSP
		'
		Me.DAT_MSP.AcceptsReturn = True
		Me.DAT_MSP.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_MSP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_MSP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_MSP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_MSP.Location = New System.Drawing.Point(616, 140)
		Me.DAT_MSP.MaxLength = 0
		Me.DAT_MSP.Multiline = True
		Me.DAT_MSP.Name = "DAT_MSP"
		Me.DAT_MSP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_MSP.Size = New System.Drawing.Size(81, 22)
		Me.DAT_MSP.TabIndex = 36
		Me.DAT_MSP.Text = " "
		Me.TT.SetToolTip(Me.DAT_MSP, "Type A Value")
		Me.DAT_MSP.Visible = False
		'
		'DAT_HOP
		'
		Me.DAT_HOP.AcceptsReturn = True
		Me.DAT_HOP.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_HOP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_HOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_HOP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_HOP.Location = New System.Drawing.Point(616, 92)
		Me.DAT_HOP.MaxLength = 0
		Me.DAT_HOP.Multiline = True
		Me.DAT_HOP.Name = "DAT_HOP"
		Me.DAT_HOP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_HOP.Size = New System.Drawing.Size(81, 22)
		Me.DAT_HOP.TabIndex = 30
		Me.DAT_HOP.Text = " "
		Me.TT.SetToolTip(Me.DAT_HOP, "Type A Value")
		Me.DAT_HOP.Visible = False
		'
		'CK_OVERRIDE
		'
		Me.CK_OVERRIDE.BackColor = System.Drawing.SystemColors.Control
		Me.CK_OVERRIDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CK_OVERRIDE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CK_OVERRIDE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CK_OVERRIDE.Location = New System.Drawing.Point(688, 20)
		Me.CK_OVERRIDE.Name = "CK_OVERRIDE"
		Me.CK_OVERRIDE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CK_OVERRIDE.Size = New System.Drawing.Size(89, 21)
		Me.CK_OVERRIDE.TabIndex = 34
		Me.CK_OVERRIDE.Text = "Override"
		Me.TT.SetToolTip(Me.CK_OVERRIDE, "Select To Allow Manual Value Entry")
		Me.CK_OVERRIDE.UseVisualStyleBackColor = False
		'
		'FRM_4
		'
		Me.FRM_4.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_4.Controls.Add(Me.CK_OVERRIDE)
		Me.FRM_4.Controls.Add(Me.DAT_BASIS)
		Me.FRM_4.Controls.Add(Me.DAT_ADJF)
		Me.FRM_4.Controls.Add(Me.DAT_MAOP)
		Me.FRM_4.Controls.Add(Me.UNIT_LST_PUS6)
		Me.FRM_4.Controls.Add(Me.LBL_BASIS)
		Me.FRM_4.Controls.Add(Me.LBL_ADJF)
		Me.FRM_4.Controls.Add(Me.LBL_MAOP)
		Me.FRM_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_4.Location = New System.Drawing.Point(8, 364)
		Me.FRM_4.Name = "FRM_4"
		Me.FRM_4.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_4.Size = New System.Drawing.Size(813, 85)
		Me.FRM_4.TabIndex = 3
		Me.FRM_4.TabStop = False
		Me.FRM_4.Tag = "4"
		Me.FRM_4.Text = "Calculated Values..."
		'
		'LBL_BASIS
		'
		Me.LBL_BASIS.AutoSize = True
		Me.LBL_BASIS.BackColor = System.Drawing.Color.Transparent
		Me.LBL_BASIS.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_BASIS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_BASIS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_BASIS.Location = New System.Drawing.Point(16, 48)
		Me.LBL_BASIS.Name = "LBL_BASIS"
		Me.LBL_BASIS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_BASIS.Size = New System.Drawing.Size(37, 14)
		Me.LBL_BASIS.TabIndex = 5
		Me.LBL_BASIS.Text = "Basis:"
		'
		'LBL_ADJF
		'
		Me.LBL_ADJF.AutoSize = True
		Me.LBL_ADJF.BackColor = System.Drawing.Color.Transparent
		Me.LBL_ADJF.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_ADJF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_ADJF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_ADJF.Location = New System.Drawing.Point(476, 24)
		Me.LBL_ADJF.Name = "LBL_ADJF"
		Me.LBL_ADJF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_ADJF.Size = New System.Drawing.Size(98, 14)
		Me.LBL_ADJF.TabIndex = 3
		Me.LBL_ADJF.Text = "Adjustment Factor:"
		'
		'LBL_MAOP
		'
		Me.LBL_MAOP.AutoSize = True
		Me.LBL_MAOP.BackColor = System.Drawing.Color.Transparent
		Me.LBL_MAOP.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_MAOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_MAOP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_MAOP.Location = New System.Drawing.Point(16, 24)
		Me.LBL_MAOP.Name = "LBL_MAOP"
		Me.LBL_MAOP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_MAOP.Size = New System.Drawing.Size(201, 14)
		Me.LBL_MAOP.TabIndex = 0
		Me.LBL_MAOP.Text = "Maximum Allowable Operating Pressure:"
		'
		'FRM_1
		'
		Me.FRM_1.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_1.Controls.Add(Me.LST_METHOD)
		Me.FRM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_1.Location = New System.Drawing.Point(8, 4)
		Me.FRM_1.Name = "FRM_1"
		Me.FRM_1.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_1.Size = New System.Drawing.Size(813, 57)
		Me.FRM_1.TabIndex = 0
		Me.FRM_1.TabStop = False
		Me.FRM_1.Tag = "0"
		Me.FRM_1.Text = "Calculation Method..."
		'
		'FRM_3
		'
		Me.FRM_3.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_3.Controls.Add(Me.CK_LST_OTHER)
		Me.FRM_3.Controls.Add(Me.LST_CLASS)
		Me.FRM_3.Controls.Add(Me.LBL_OTHER)
		Me.FRM_3.Controls.Add(Me.LBL_CLASS)
		Me.FRM_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_3.Location = New System.Drawing.Point(8, 248)
		Me.FRM_3.Name = "FRM_3"
		Me.FRM_3.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_3.Size = New System.Drawing.Size(813, 113)
		Me.FRM_3.TabIndex = 2
		Me.FRM_3.TabStop = False
		Me.FRM_3.Tag = "1"
		Me.FRM_3.Text = "Limiting Conditions..."
		'
		'LBL_OTHER
		'
		Me.LBL_OTHER.AutoSize = True
		Me.LBL_OTHER.BackColor = System.Drawing.Color.Transparent
		Me.LBL_OTHER.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_OTHER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_OTHER.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_OTHER.Location = New System.Drawing.Point(16, 44)
		Me.LBL_OTHER.Name = "LBL_OTHER"
		Me.LBL_OTHER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_OTHER.Size = New System.Drawing.Size(37, 14)
		Me.LBL_OTHER.TabIndex = 2
		Me.LBL_OTHER.Text = "Other:"
		'
		'LBL_CLASS
		'
		Me.LBL_CLASS.AutoSize = True
		Me.LBL_CLASS.BackColor = System.Drawing.Color.Transparent
		Me.LBL_CLASS.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_CLASS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_CLASS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_CLASS.Location = New System.Drawing.Point(16, 24)
		Me.LBL_CLASS.Name = "LBL_CLASS"
		Me.LBL_CLASS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_CLASS.Size = New System.Drawing.Size(81, 14)
		Me.LBL_CLASS.TabIndex = 0
		Me.LBL_CLASS.Text = "Class Location:"
		'
		'FRM_2
		'
		Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_2.Controls.Add(Me.UNITS_HOP)
		Me.FRM_2.Controls.Add(Me.DAT_HOP)
		Me.FRM_2.Controls.Add(Me.LBL_HOP)
		Me.FRM_2.Controls.Add(Me.UNITS_MSP)
		Me.FRM_2.Controls.Add(Me.DAT_MSP)
		Me.FRM_2.Controls.Add(Me.LBL_MSP)
		Me.FRM_2.Controls.Add(Me.LBL_OD)
		Me.FRM_2.Controls.Add(Me.LBL_MSAOP)
		Me.FRM_2.Controls.Add(Me.DAT_MSAOP)
		Me.FRM_2.Controls.Add(Me.UNIT_LST_PUS3)
		Me.FRM_2.Controls.Add(Me.CMD_SHOW_SEL)
		Me.FRM_2.Controls.Add(Me.CK_UNK_YTP)
		Me.FRM_2.Controls.Add(Me.DAT_YTP)
		Me.FRM_2.Controls.Add(Me.UNIT_LST_PUS2)
		Me.FRM_2.Controls.Add(Me.UNIT_LST_PUS4)
		Me.FRM_2.Controls.Add(Me.UNIT_LST_PUS5)
		Me.FRM_2.Controls.Add(Me.CK_UNK_ID)
		Me.FRM_2.Controls.Add(Me.CK_UNK_TP)
		Me.FRM_2.Controls.Add(Me.CK_UNK_DP)
		Me.FRM_2.Controls.Add(Me.DAT_DP)
		Me.FRM_2.Controls.Add(Me.CMD_DFACT)
		Me.FRM_2.Controls.Add(Me.DAT_TP)
		Me.FRM_2.Controls.Add(Me.DAT_TDATE)
		Me.FRM_2.Controls.Add(Me.DAT_IDATE)
		Me.FRM_2.Controls.Add(Me.LST_MTRL)
		Me.FRM_2.Controls.Add(Me.LST_FAC)
		Me.FRM_2.Controls.Add(Me.DAT_MAXIOP)
		Me.FRM_2.Controls.Add(Me.DAT_LST_OD)
		Me.FRM_2.Controls.Add(Me.UNIT_LST_PUS1)
		Me.FRM_2.Controls.Add(Me.UNIT_LST_DUS)
		Me.FRM_2.Controls.Add(Me.LBL_YTP)
		Me.FRM_2.Controls.Add(Me.LBL_IDATE)
		Me.FRM_2.Controls.Add(Me.LBL_DP)
		Me.FRM_2.Controls.Add(Me.LBL_TDATE)
		Me.FRM_2.Controls.Add(Me.LBL_TP)
		Me.FRM_2.Controls.Add(Me.LBL_MAXIOP)
		Me.FRM_2.Controls.Add(Me.LBL_MTRL)
		Me.FRM_2.Controls.Add(Me.LBL_FAC)
		Me.FRM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_2.Location = New System.Drawing.Point(8, 64)
		Me.FRM_2.Name = "FRM_2"
		Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_2.Size = New System.Drawing.Size(813, 181)
		Me.FRM_2.TabIndex = 1
		Me.FRM_2.TabStop = False
		Me.FRM_2.Tag = "2"
		Me.FRM_2.Text = "Pipe Data..."
		'
		'UNITS_HOP
		'
		Me.UNITS_HOP.AutoSize = True
		Me.UNITS_HOP.BackColor = System.Drawing.Color.Transparent
		Me.UNITS_HOP.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNITS_HOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNITS_HOP.ForeColor = System.Drawing.Color.Black
		Me.UNITS_HOP.Location = New System.Drawing.Point(704, 96)
		Me.UNITS_HOP.Name = "UNITS_HOP"
		Me.UNITS_HOP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNITS_HOP.Size = New System.Drawing.Size(31, 14)
		Me.UNITS_HOP.TabIndex = 31
		Me.UNITS_HOP.Text = "Units"
		Me.UNITS_HOP.Visible = False
		'
		'LBL_HOP
		'
		Me.LBL_HOP.AutoSize = True
		Me.LBL_HOP.BackColor = System.Drawing.Color.Transparent
		Me.LBL_HOP.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_HOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_HOP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_HOP.Location = New System.Drawing.Point(408, 96)
		Me.LBL_HOP.Name = "LBL_HOP"
		Me.LBL_HOP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_HOP.Size = New System.Drawing.Size(176, 14)
		Me.LBL_HOP.TabIndex = 29
		Me.LBL_HOP.Text = "Highest Actual Operating Pressure:"
		Me.LBL_HOP.Visible = False
		'
		'UNITS_MSP
		'
		Me.UNITS_MSP.AutoSize = True
		Me.UNITS_MSP.BackColor = System.Drawing.Color.Transparent
		Me.UNITS_MSP.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNITS_MSP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNITS_MSP.ForeColor = System.Drawing.Color.Black
		Me.UNITS_MSP.Location = New System.Drawing.Point(704, 144)
		Me.UNITS_MSP.Name = "UNITS_MSP"
		Me.UNITS_MSP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNITS_MSP.Size = New System.Drawing.Size(31, 14)
		Me.UNITS_MSP.TabIndex = 37
		Me.UNITS_MSP.Text = "Units"
		Me.UNITS_MSP.Visible = False
		'
		'LBL_MSP
		'
		Me.LBL_MSP.AutoSize = True
		Me.LBL_MSP.BackColor = System.Drawing.Color.Transparent
		Me.LBL_MSP.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_MSP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_MSP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_MSP.Location = New System.Drawing.Point(408, 144)
		Me.LBL_MSP.Name = "LBL_MSP"
		Me.LBL_MSP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_MSP.Size = New System.Drawing.Size(127, 14)
		Me.LBL_MSP.TabIndex = 35
		Me.LBL_MSP.Text = "Maximum Safe Pressure:"
		Me.LBL_MSP.Visible = False
		'
		'LBL_OD
		'
		Me.LBL_OD.AutoSize = True
		Me.LBL_OD.BackColor = System.Drawing.Color.Transparent
		Me.LBL_OD.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_OD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_OD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_OD.Location = New System.Drawing.Point(408, 48)
		Me.LBL_OD.Name = "LBL_OD"
		Me.LBL_OD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_OD.Size = New System.Drawing.Size(92, 14)
		Me.LBL_OD.TabIndex = 23
		Me.LBL_OD.Text = "Outside Diameter:"
		Me.LBL_OD.Visible = False
		'
		'LBL_MSAOP
		'
		Me.LBL_MSAOP.AutoSize = True
		Me.LBL_MSAOP.BackColor = System.Drawing.Color.Transparent
		Me.LBL_MSAOP.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_MSAOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_MSAOP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_MSAOP.Location = New System.Drawing.Point(408, 120)
		Me.LBL_MSAOP.Name = "LBL_MSAOP"
		Me.LBL_MSAOP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_MSAOP.Size = New System.Drawing.Size(203, 14)
		Me.LBL_MSAOP.TabIndex = 32
		Me.LBL_MSAOP.Text = "Max Safe Appliance Operating Pressure:"
		'
		'LBL_YTP
		'
		Me.LBL_YTP.AutoSize = True
		Me.LBL_YTP.BackColor = System.Drawing.Color.Transparent
		Me.LBL_YTP.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_YTP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_YTP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_YTP.Location = New System.Drawing.Point(16, 72)
		Me.LBL_YTP.Name = "LBL_YTP"
		Me.LBL_YTP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_YTP.Size = New System.Drawing.Size(104, 14)
		Me.LBL_YTP.TabIndex = 7
		Me.LBL_YTP.Text = "Yield Test Pressure:"
		Me.LBL_YTP.Visible = False
		'
		'LBL_IDATE
		'
		Me.LBL_IDATE.AutoSize = True
		Me.LBL_IDATE.BackColor = System.Drawing.Color.Transparent
		Me.LBL_IDATE.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_IDATE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_IDATE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_IDATE.Location = New System.Drawing.Point(16, 144)
		Me.LBL_IDATE.Name = "LBL_IDATE"
		Me.LBL_IDATE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_IDATE.Size = New System.Drawing.Size(85, 14)
		Me.LBL_IDATE.TabIndex = 18
		Me.LBL_IDATE.Text = "Installation Date:"
		'
		'LBL_DP
		'
		Me.LBL_DP.AutoSize = True
		Me.LBL_DP.BackColor = System.Drawing.Color.Transparent
		Me.LBL_DP.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_DP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_DP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_DP.Location = New System.Drawing.Point(16, 48)
		Me.LBL_DP.Name = "LBL_DP"
		Me.LBL_DP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_DP.Size = New System.Drawing.Size(90, 14)
		Me.LBL_DP.TabIndex = 2
		Me.LBL_DP.Text = "Design Pressure:"
		'
		'LBL_TDATE
		'
		Me.LBL_TDATE.AutoSize = True
		Me.LBL_TDATE.BackColor = System.Drawing.Color.Transparent
		Me.LBL_TDATE.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_TDATE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_TDATE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_TDATE.Location = New System.Drawing.Point(16, 120)
		Me.LBL_TDATE.Name = "LBL_TDATE"
		Me.LBL_TDATE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_TDATE.Size = New System.Drawing.Size(55, 14)
		Me.LBL_TDATE.TabIndex = 16
		Me.LBL_TDATE.Text = "Test Date:"
		'
		'LBL_TP
		'
		Me.LBL_TP.AutoSize = True
		Me.LBL_TP.BackColor = System.Drawing.Color.Transparent
		Me.LBL_TP.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_TP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_TP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_TP.Location = New System.Drawing.Point(16, 96)
		Me.LBL_TP.Name = "LBL_TP"
		Me.LBL_TP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_TP.Size = New System.Drawing.Size(77, 14)
		Me.LBL_TP.TabIndex = 12
		Me.LBL_TP.Text = "Test Pressure:"
		Me.LBL_TP.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'LBL_MAXIOP
		'
		Me.LBL_MAXIOP.AutoSize = True
		Me.LBL_MAXIOP.BackColor = System.Drawing.Color.Transparent
		Me.LBL_MAXIOP.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_MAXIOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_MAXIOP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_MAXIOP.Location = New System.Drawing.Point(408, 72)
		Me.LBL_MAXIOP.Name = "LBL_MAXIOP"
		Me.LBL_MAXIOP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_MAXIOP.Size = New System.Drawing.Size(195, 14)
		Me.LBL_MAXIOP.TabIndex = 26
		Me.LBL_MAXIOP.Text = "Maximum Intended Operating Pressure:"
		'
		'LBL_MTRL
		'
		Me.LBL_MTRL.AutoSize = True
		Me.LBL_MTRL.BackColor = System.Drawing.Color.Transparent
		Me.LBL_MTRL.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_MTRL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_MTRL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_MTRL.Location = New System.Drawing.Point(408, 24)
		Me.LBL_MTRL.Name = "LBL_MTRL"
		Me.LBL_MTRL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_MTRL.Size = New System.Drawing.Size(70, 14)
		Me.LBL_MTRL.TabIndex = 21
		Me.LBL_MTRL.Text = "Pipe Material:"
		'
		'LBL_FAC
		'
		Me.LBL_FAC.AutoSize = True
		Me.LBL_FAC.BackColor = System.Drawing.Color.Transparent
		Me.LBL_FAC.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_FAC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_FAC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_FAC.Location = New System.Drawing.Point(16, 24)
		Me.LBL_FAC.Name = "LBL_FAC"
		Me.LBL_FAC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_FAC.Size = New System.Drawing.Size(69, 14)
		Me.LBL_FAC.TabIndex = 0
		Me.LBL_FAC.Text = "Facility Type:"
		'
		'CMD_CON_MEN
		'
		Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
		Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CON_MEN.Location = New System.Drawing.Point(796, 484)
		Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
		Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
		Me.CMD_CON_MEN.TabIndex = 38
		Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
		Me.CMD_CON_MEN.UseVisualStyleBackColor = False
		'
		'CON_MEN
		'
		Me.CON_MEN.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_OPEN_DUP})
		Me.CON_MEN.Name = "CON_MEN"
		Me.CON_MEN.Size = New System.Drawing.Size(220, 48)
		'
		'MENU_OPEN_DUP
		'
		Me.MENU_OPEN_DUP.Name = "MENU_OPEN_DUP"
		Me.MENU_OPEN_DUP.Size = New System.Drawing.Size(219, 22)
		Me.MENU_OPEN_DUP.Text = "Open Duplicate Calculation"
		'
		'CalcMAOP
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(829, 528)
		Me.Controls.Add(Me.CMD_CON_MEN)
		Me.Controls.Add(Me.CMD_HELP)
		Me.Controls.Add(Me.FRM_4)
		Me.Controls.Add(Me.CMD_CLEAR)
		Me.Controls.Add(Me.FRM_1)
		Me.Controls.Add(Me.CMD_CANCEL)
		Me.Controls.Add(Me.CMD_NOTE)
		Me.Controls.Add(Me.CMD_OPEN)
		Me.Controls.Add(Me.FRM_3)
		Me.Controls.Add(Me.CMD_CLOSE)
		Me.Controls.Add(Me.CMD_SAVE)
		Me.Controls.Add(Me.CMD_PRINT)
		Me.Controls.Add(Me.CMD_CALC)
		Me.Controls.Add(Me.FRM_2)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(6, 99)
		Me.MaximizeBox = False
		Me.Name = "CalcMAOP"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Text = "Maximum (Allowable) Operating Pressure..."
		Me.FRM_4.ResumeLayout(False)
		Me.FRM_4.PerformLayout()
		Me.FRM_1.ResumeLayout(False)
		Me.FRM_3.ResumeLayout(False)
		Me.FRM_3.PerformLayout()
		Me.FRM_2.ResumeLayout(False)
		Me.FRM_2.PerformLayout()
		Me.CON_MEN.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
End Class
