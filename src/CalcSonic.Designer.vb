<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcSonic
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = My.Forms.LantaNia
		My.Forms.LantaNia.Show()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public TT As System.Windows.Forms.ToolTip
	Public WithEvents CMD_HELP As System.Windows.Forms.Button
	Public WithEvents LST_METHOD As System.Windows.Forms.ComboBox
	Public WithEvents FRM_1 As System.Windows.Forms.GroupBox
	Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents CMD_NOTE As System.Windows.Forms.Button
	Public WithEvents DAT_OTHER As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_VELUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_SONIC As System.Windows.Forms.TextBox
	Public WithEvents LBL_OTHER As System.Windows.Forms.Label
	Public WithEvents LBL_SONIC As System.Windows.Forms.Label
	Public WithEvents FRM_3 As System.Windows.Forms.GroupBox
	Public WithEvents CMD_OPEN As System.Windows.Forms.Button
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
	Public WithEvents CMD_SAVE As System.Windows.Forms.Button
	Public WithEvents CMD_PRINT As System.Windows.Forms.Button
	Public WithEvents CMD_CALC As System.Windows.Forms.Button
	Public WithEvents DAT_Z As System.Windows.Forms.TextBox
	Public WithEvents DAT_T As System.Windows.Forms.TextBox
	Public WithEvents DAT_P As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_TUS As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_ZUS As System.Windows.Forms.ComboBox
	Public WithEvents LBL_P As System.Windows.Forms.Label
	Public WithEvents LBL_Z As System.Windows.Forms.Label
	Public WithEvents LBL_T As System.Windows.Forms.Label
	Public WithEvents FRM_2 As System.Windows.Forms.GroupBox
	Public WithEvents CMD_BASE As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcSonic))
		Me.TT = New System.Windows.Forms.ToolTip(components)
		Me.CMD_HELP = New System.Windows.Forms.Button()
		Me.LST_METHOD = New System.Windows.Forms.ComboBox()
		Me.CMD_CLEAR = New System.Windows.Forms.Button()
		Me.CMD_CANCEL = New System.Windows.Forms.Button()
		Me.CMD_NOTE = New System.Windows.Forms.Button()
		Me.DAT_OTHER = New System.Windows.Forms.TextBox()
		Me.UNIT_LST_VELUS = New System.Windows.Forms.ComboBox()
		Me.DAT_SONIC = New System.Windows.Forms.TextBox()
		Me.CMD_OPEN = New System.Windows.Forms.Button()
		Me.CMD_CLOSE = New System.Windows.Forms.Button()
		Me.CMD_SAVE = New System.Windows.Forms.Button()
		Me.CMD_PRINT = New System.Windows.Forms.Button()
		Me.CMD_CALC = New System.Windows.Forms.Button()
		Me.DAT_Z = New System.Windows.Forms.TextBox()
		Me.DAT_T = New System.Windows.Forms.TextBox()
		Me.DAT_P = New System.Windows.Forms.TextBox()
		Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
		Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox()
		Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
		Me.CMD_BASE = New System.Windows.Forms.Button()
		Me.DAT_ZF = New System.Windows.Forms.TextBox()
		Me.CMD_CON_MEN = New System.Windows.Forms.Button()
		Me.FRM_1 = New System.Windows.Forms.GroupBox()
		Me.FRM_3 = New System.Windows.Forms.GroupBox()
		Me.LBL_OTHER = New System.Windows.Forms.Label()
		Me.LBL_SONIC = New System.Windows.Forms.Label()
		Me.FRM_2 = New System.Windows.Forms.GroupBox()
		Me.LBL_ZF = New System.Windows.Forms.Label()
		Me.LBL_P = New System.Windows.Forms.Label()
		Me.LBL_Z = New System.Windows.Forms.Label()
		Me.LBL_T = New System.Windows.Forms.Label()
		Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.MENU_CALC_TABLE = New System.Windows.Forms.ToolStripMenuItem()
		Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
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
		Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_HELP.Location = New System.Drawing.Point(362, 316)
		Me.CMD_HELP.Name = "CMD_HELP"
		Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_HELP.Size = New System.Drawing.Size(114, 25)
		Me.CMD_HELP.TabIndex = 6
		Me.CMD_HELP.Text = "&Help"
		Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
		Me.CMD_HELP.UseVisualStyleBackColor = False
		'
		'LST_METHOD
		'
		Me.LST_METHOD.BackColor = System.Drawing.SystemColors.Window
		Me.LST_METHOD.Cursor = System.Windows.Forms.Cursors.Default
		Me.LST_METHOD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.LST_METHOD.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LST_METHOD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LST_METHOD.Location = New System.Drawing.Point(16, 20)
		Me.LST_METHOD.Name = "LST_METHOD"
		Me.LST_METHOD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LST_METHOD.Size = New System.Drawing.Size(560, 22)
		Me.LST_METHOD.Sorted = True
		Me.LST_METHOD.TabIndex = 0
		Me.TT.SetToolTip(Me.LST_METHOD, "Select An Item From The List")
		'
		'CMD_CLEAR
		'
		Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLEAR.Location = New System.Drawing.Point(244, 316)
		Me.CMD_CLEAR.Name = "CMD_CLEAR"
		Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLEAR.Size = New System.Drawing.Size(114, 25)
		Me.CMD_CLEAR.TabIndex = 5
		Me.CMD_CLEAR.Text = "Clea&r"
		Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
		Me.CMD_CLEAR.UseVisualStyleBackColor = False
		'
		'CMD_CANCEL
		'
		Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 344)
		Me.CMD_CANCEL.Name = "CMD_CANCEL"
		Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CANCEL.Size = New System.Drawing.Size(114, 25)
		Me.CMD_CANCEL.TabIndex = 8
		Me.CMD_CANCEL.Text = "Ca&ncel"
		Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
		Me.CMD_CANCEL.UseVisualStyleBackColor = False
		'
		'CMD_NOTE
		'
		Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_NOTE.Location = New System.Drawing.Point(480, 316)
		Me.CMD_NOTE.Name = "CMD_NOTE"
		Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_NOTE.Size = New System.Drawing.Size(116, 25)
		Me.CMD_NOTE.TabIndex = 7
		Me.CMD_NOTE.Text = "No&tes"
		Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
		Me.CMD_NOTE.UseVisualStyleBackColor = False
		'
		'DAT_OTHER
		'
		Me.DAT_OTHER.AcceptsReturn = True
		Me.DAT_OTHER.BackColor = System.Drawing.Color.Yellow
		Me.DAT_OTHER.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_OTHER.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_OTHER.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_OTHER.Location = New System.Drawing.Point(24, 64)
		Me.DAT_OTHER.MaxLength = 0
		Me.DAT_OTHER.Multiline = True
		Me.DAT_OTHER.Name = "DAT_OTHER"
		Me.DAT_OTHER.ReadOnly = True
		Me.DAT_OTHER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_OTHER.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.DAT_OTHER.Size = New System.Drawing.Size(540, 81)
		Me.DAT_OTHER.TabIndex = 4
		Me.DAT_OTHER.TabStop = False
		Me.TT.SetToolTip(Me.DAT_OTHER, "Calculation Details")
		'
		'UNIT_LST_VELUS
		'
		Me.UNIT_LST_VELUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_VELUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_VELUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_VELUS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_VELUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_VELUS.Location = New System.Drawing.Point(217, 20)
		Me.UNIT_LST_VELUS.Name = "UNIT_LST_VELUS"
		Me.UNIT_LST_VELUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_VELUS.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_VELUS.TabIndex = 10
		Me.TT.SetToolTip(Me.UNIT_LST_VELUS, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_SONIC
		'
		Me.DAT_SONIC.AcceptsReturn = True
		Me.DAT_SONIC.BackColor = System.Drawing.Color.Yellow
		Me.DAT_SONIC.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_SONIC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_SONIC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_SONIC.Location = New System.Drawing.Point(133, 20)
		Me.DAT_SONIC.MaxLength = 0
		Me.DAT_SONIC.Multiline = True
		Me.DAT_SONIC.Name = "DAT_SONIC"
		Me.DAT_SONIC.ReadOnly = True
		Me.DAT_SONIC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_SONIC.Size = New System.Drawing.Size(81, 22)
		Me.DAT_SONIC.TabIndex = 1
		Me.DAT_SONIC.TabStop = False
		Me.TT.SetToolTip(Me.DAT_SONIC, "Calculated Value")
		'
		'CMD_OPEN
		'
		Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_OPEN.Location = New System.Drawing.Point(126, 344)
		Me.CMD_OPEN.Name = "CMD_OPEN"
		Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_OPEN.Size = New System.Drawing.Size(114, 25)
		Me.CMD_OPEN.TabIndex = 9
		Me.CMD_OPEN.Text = "&Open"
		Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
		Me.CMD_OPEN.UseVisualStyleBackColor = False
		'
		'CMD_CLOSE
		'
		Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLOSE.Location = New System.Drawing.Point(480, 344)
		Me.CMD_CLOSE.Name = "CMD_CLOSE"
		Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLOSE.Size = New System.Drawing.Size(87, 25)
		Me.CMD_CLOSE.TabIndex = 12
		Me.CMD_CLOSE.Text = "&Close"
		Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
		Me.CMD_CLOSE.UseVisualStyleBackColor = False
		'
		'CMD_SAVE
		'
		Me.CMD_SAVE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SAVE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SAVE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_SAVE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SAVE.Location = New System.Drawing.Point(244, 344)
		Me.CMD_SAVE.Name = "CMD_SAVE"
		Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SAVE.Size = New System.Drawing.Size(114, 25)
		Me.CMD_SAVE.TabIndex = 10
		Me.CMD_SAVE.Text = "&Save"
		Me.TT.SetToolTip(Me.CMD_SAVE, "Click To Save The Current Data To A File")
		Me.CMD_SAVE.UseVisualStyleBackColor = False
		'
		'CMD_PRINT
		'
		Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_PRINT.Location = New System.Drawing.Point(362, 344)
		Me.CMD_PRINT.Name = "CMD_PRINT"
		Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_PRINT.Size = New System.Drawing.Size(114, 25)
		Me.CMD_PRINT.TabIndex = 11
		Me.CMD_PRINT.Text = "&Print"
		Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print The Current Data & Results")
		Me.CMD_PRINT.UseVisualStyleBackColor = False
		'
		'CMD_CALC
		'
		Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CALC.Location = New System.Drawing.Point(8, 316)
		Me.CMD_CALC.Name = "CMD_CALC"
		Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CALC.Size = New System.Drawing.Size(114, 25)
		Me.CMD_CALC.TabIndex = 3
		Me.CMD_CALC.Text = "Ca&lculate"
		Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
		Me.CMD_CALC.UseVisualStyleBackColor = False
		'
		'DAT_Z
		'
		Me.DAT_Z.AcceptsReturn = True
		Me.DAT_Z.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_Z.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_Z.Location = New System.Drawing.Point(403, 20)
		Me.DAT_Z.MaxLength = 0
		Me.DAT_Z.Multiline = True
		Me.DAT_Z.Name = "DAT_Z"
		Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_Z.Size = New System.Drawing.Size(81, 22)
		Me.DAT_Z.TabIndex = 7
		Me.DAT_Z.Text = " "
		Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
		'
		'DAT_T
		'
		Me.DAT_T.AcceptsReturn = True
		Me.DAT_T.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_T.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_T.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_T.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_T.Location = New System.Drawing.Point(133, 44)
		Me.DAT_T.MaxLength = 0
		Me.DAT_T.Multiline = True
		Me.DAT_T.Name = "DAT_T"
		Me.DAT_T.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_T.Size = New System.Drawing.Size(81, 22)
		Me.DAT_T.TabIndex = 4
		Me.TT.SetToolTip(Me.DAT_T, "Type A Value")
		'
		'DAT_P
		'
		Me.DAT_P.AcceptsReturn = True
		Me.DAT_P.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_P.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_P.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_P.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_P.Location = New System.Drawing.Point(133, 20)
		Me.DAT_P.MaxLength = 0
		Me.DAT_P.Multiline = True
		Me.DAT_P.Name = "DAT_P"
		Me.DAT_P.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_P.Size = New System.Drawing.Size(81, 22)
		Me.DAT_P.TabIndex = 1
		Me.TT.SetToolTip(Me.DAT_P, "Type A Value")
		'
		'UNIT_LST_PUS
		'
		Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_PUS.Location = New System.Drawing.Point(217, 20)
		Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
		Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_PUS.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_PUS.Sorted = True
		Me.UNIT_LST_PUS.TabIndex = 2
		Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
		'
		'UNIT_LST_TUS
		'
		Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_TUS.Location = New System.Drawing.Point(217, 44)
		Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
		Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_TUS.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_TUS.TabIndex = 5
		Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
		'
		'UNIT_LST_ZUS
		'
		Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(487, 20)
		Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
		Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_ZUS.TabIndex = 8
		Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
		'
		'CMD_BASE
		'
		Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_BASE.Location = New System.Drawing.Point(126, 316)
		Me.CMD_BASE.Name = "CMD_BASE"
		Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_BASE.Size = New System.Drawing.Size(114, 25)
		Me.CMD_BASE.TabIndex = 4
		Me.CMD_BASE.Text = "&Base Conditions"
		Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
		Me.CMD_BASE.UseVisualStyleBackColor = False
		'
		'DAT_ZF
		'
		Me.DAT_ZF.AcceptsReturn = True
		Me.DAT_ZF.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_ZF.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_ZF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_ZF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_ZF.Location = New System.Drawing.Point(403, 44)
		Me.DAT_ZF.MaxLength = 0
		Me.DAT_ZF.Multiline = True
		Me.DAT_ZF.Name = "DAT_ZF"
		Me.DAT_ZF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_ZF.Size = New System.Drawing.Size(81, 22)
		Me.DAT_ZF.TabIndex = 12
		Me.DAT_ZF.Text = " "
		Me.TT.SetToolTip(Me.DAT_ZF, "Type A Value")
		Me.DAT_ZF.Visible = False
		'
		'CMD_CON_MEN
		'
		Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
		Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CON_MEN.Location = New System.Drawing.Point(571, 344)
		Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
		Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
		Me.CMD_CON_MEN.TabIndex = 13
		Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
		Me.CMD_CON_MEN.UseVisualStyleBackColor = False
		'
		'FRM_1
		'
		Me.FRM_1.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_1.Controls.Add(Me.LST_METHOD)
		Me.FRM_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_1.Location = New System.Drawing.Point(8, 4)
		Me.FRM_1.Name = "FRM_1"
		Me.FRM_1.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_1.Size = New System.Drawing.Size(588, 57)
		Me.FRM_1.TabIndex = 0
		Me.FRM_1.TabStop = False
		Me.FRM_1.Tag = "0"
		Me.FRM_1.Text = "Calculation Method..."
		'
		'FRM_3
		'
		Me.FRM_3.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_3.Controls.Add(Me.DAT_OTHER)
		Me.FRM_3.Controls.Add(Me.UNIT_LST_VELUS)
		Me.FRM_3.Controls.Add(Me.DAT_SONIC)
		Me.FRM_3.Controls.Add(Me.LBL_OTHER)
		Me.FRM_3.Controls.Add(Me.LBL_SONIC)
		Me.FRM_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_3.Location = New System.Drawing.Point(8, 148)
		Me.FRM_3.Name = "FRM_3"
		Me.FRM_3.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_3.Size = New System.Drawing.Size(588, 161)
		Me.FRM_3.TabIndex = 2
		Me.FRM_3.TabStop = False
		Me.FRM_3.Tag = "2"
		Me.FRM_3.Text = "Calculated Values..."
		'
		'LBL_OTHER
		'
		Me.LBL_OTHER.AutoSize = True
		Me.LBL_OTHER.BackColor = System.Drawing.Color.Transparent
		Me.LBL_OTHER.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_OTHER.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_OTHER.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_OTHER.Location = New System.Drawing.Point(16, 48)
		Me.LBL_OTHER.Name = "LBL_OTHER"
		Me.LBL_OTHER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_OTHER.Size = New System.Drawing.Size(79, 14)
		Me.LBL_OTHER.TabIndex = 3
		Me.LBL_OTHER.Text = "Other Values..."
		'
		'LBL_SONIC
		'
		Me.LBL_SONIC.AutoSize = True
		Me.LBL_SONIC.BackColor = System.Drawing.Color.Transparent
		Me.LBL_SONIC.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_SONIC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_SONIC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_SONIC.Location = New System.Drawing.Point(16, 24)
		Me.LBL_SONIC.Name = "LBL_SONIC"
		Me.LBL_SONIC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_SONIC.Size = New System.Drawing.Size(78, 14)
		Me.LBL_SONIC.TabIndex = 9
		Me.LBL_SONIC.Text = "Sonic Velocity:"
		'
		'FRM_2
		'
		Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_2.Controls.Add(Me.DAT_ZF)
		Me.FRM_2.Controls.Add(Me.LBL_ZF)
		Me.FRM_2.Controls.Add(Me.DAT_Z)
		Me.FRM_2.Controls.Add(Me.DAT_T)
		Me.FRM_2.Controls.Add(Me.DAT_P)
		Me.FRM_2.Controls.Add(Me.UNIT_LST_PUS)
		Me.FRM_2.Controls.Add(Me.UNIT_LST_TUS)
		Me.FRM_2.Controls.Add(Me.UNIT_LST_ZUS)
		Me.FRM_2.Controls.Add(Me.LBL_P)
		Me.FRM_2.Controls.Add(Me.LBL_Z)
		Me.FRM_2.Controls.Add(Me.LBL_T)
		Me.FRM_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_2.Location = New System.Drawing.Point(8, 64)
		Me.FRM_2.Name = "FRM_2"
		Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_2.Size = New System.Drawing.Size(588, 81)
		Me.FRM_2.TabIndex = 1
		Me.FRM_2.TabStop = False
		Me.FRM_2.Tag = "1"
		Me.FRM_2.Text = "Conditions..."
		'
		'LBL_ZF
		'
		Me.LBL_ZF.AutoSize = True
		Me.LBL_ZF.BackColor = System.Drawing.Color.Transparent
		Me.LBL_ZF.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_ZF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_ZF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_ZF.Location = New System.Drawing.Point(315, 48)
		Me.LBL_ZF.Name = "LBL_ZF"
		Me.LBL_ZF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_ZF.Size = New System.Drawing.Size(82, 14)
		Me.LBL_ZF.TabIndex = 11
		Me.LBL_ZF.Text = "Compressibility:"
		Me.LBL_ZF.Visible = False
		'
		'LBL_P
		'
		Me.LBL_P.AutoSize = True
		Me.LBL_P.BackColor = System.Drawing.Color.Transparent
		Me.LBL_P.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_P.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_P.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_P.Location = New System.Drawing.Point(16, 24)
		Me.LBL_P.Name = "LBL_P"
		Me.LBL_P.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_P.Size = New System.Drawing.Size(99, 14)
		Me.LBL_P.TabIndex = 0
		Me.LBL_P.Text = "Average Pressure:"
		'
		'LBL_Z
		'
		Me.LBL_Z.AutoSize = True
		Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
		Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_Z.Location = New System.Drawing.Point(315, 24)
		Me.LBL_Z.Name = "LBL_Z"
		Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
		Me.LBL_Z.TabIndex = 6
		Me.LBL_Z.Text = "Elevation:"
		'
		'LBL_T
		'
		Me.LBL_T.AutoSize = True
		Me.LBL_T.BackColor = System.Drawing.Color.Transparent
		Me.LBL_T.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_T.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_T.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_T.Location = New System.Drawing.Point(16, 48)
		Me.LBL_T.Name = "LBL_T"
		Me.LBL_T.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_T.Size = New System.Drawing.Size(115, 14)
		Me.LBL_T.TabIndex = 3
		Me.LBL_T.Text = "Average Temperature:"
		'
		'CON_MEN
		'
		Me.CON_MEN.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_CALC_TABLE, Me.MENU_OPEN_DUP})
		Me.CON_MEN.Name = "CON_MEN"
		Me.CON_MEN.Size = New System.Drawing.Size(220, 48)
		'
		'MENU_CALC_TABLE
		'
		Me.MENU_CALC_TABLE.Name = "MENU_CALC_TABLE"
		Me.MENU_CALC_TABLE.Size = New System.Drawing.Size(219, 22)
		Me.MENU_CALC_TABLE.Text = "Calculate Table Of Results"
		'
		'MENU_OPEN_DUP
		'
		Me.MENU_OPEN_DUP.Name = "MENU_OPEN_DUP"
		Me.MENU_OPEN_DUP.Size = New System.Drawing.Size(219, 22)
		Me.MENU_OPEN_DUP.Text = "Open Duplicate Calculation"
		'
		'CalcSonic
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(604, 388)
		Me.Controls.Add(Me.CMD_CON_MEN)
		Me.Controls.Add(Me.CMD_HELP)
		Me.Controls.Add(Me.FRM_1)
		Me.Controls.Add(Me.CMD_CLEAR)
		Me.Controls.Add(Me.CMD_CANCEL)
		Me.Controls.Add(Me.CMD_NOTE)
		Me.Controls.Add(Me.FRM_3)
		Me.Controls.Add(Me.CMD_OPEN)
		Me.Controls.Add(Me.CMD_CLOSE)
		Me.Controls.Add(Me.CMD_SAVE)
		Me.Controls.Add(Me.CMD_PRINT)
		Me.Controls.Add(Me.CMD_CALC)
		Me.Controls.Add(Me.FRM_2)
		Me.Controls.Add(Me.CMD_BASE)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(5, 100)
		Me.MaximizeBox = False
		Me.Name = "CalcSonic"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Text = "Sonic Velocity..."
		Me.FRM_1.ResumeLayout(False)
		Me.FRM_3.ResumeLayout(False)
		Me.FRM_3.PerformLayout()
		Me.FRM_2.ResumeLayout(False)
		Me.FRM_2.PerformLayout()
		Me.CON_MEN.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents DAT_ZF As TextBox
	Public WithEvents LBL_ZF As Label
	Public WithEvents CMD_CON_MEN As Button
	Friend WithEvents CON_MEN As ContextMenuStrip
	Friend WithEvents MENU_CALC_TABLE As ToolStripMenuItem
    Friend WithEvents MENU_OPEN_DUP As ToolStripMenuItem
#End Region
End Class
