<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcPipePerm
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		MdiParent = LantaNia
		LantaNia.Show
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
	Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents UNIT_LST_TIMEUS1 As System.Windows.Forms.ComboBox
	Public WithEvents DAT_VOL As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_VOLUS As System.Windows.Forms.ComboBox
	Public WithEvents LBL_VOL As System.Windows.Forms.Label
	Public WithEvents LBL_PER1 As System.Windows.Forms.Label
	Public WithEvents FRM_CALC As System.Windows.Forms.GroupBox
	Public WithEvents CMD_SEL As System.Windows.Forms.Button
	Public WithEvents UNIT_LST_PERMUS As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_P As System.Windows.Forms.TextBox
	Public WithEvents DAT_PERM As System.Windows.Forms.TextBox
	Public WithEvents CMD_CLR As System.Windows.Forms.Button
	Public WithEvents CMD_INS As System.Windows.Forms.Button
	Public WithEvents CMD_DEL As System.Windows.Forms.Button
	Public WithEvents CMD_ADD As System.Windows.Forms.Button
	Public WithEvents COMP_SEG As System.Windows.Forms.ListBox
	Public WithEvents LBL_PERM As System.Windows.Forms.Label
	Public WithEvents LBL_P As System.Windows.Forms.Label
	Public WithEvents CMD_NOTE As System.Windows.Forms.Button
	Public WithEvents CMD_OPEN As System.Windows.Forms.Button
	Public WithEvents CMD_CALC As System.Windows.Forms.Button
	Public WithEvents CMD_PRINT As System.Windows.Forms.Button
	Public WithEvents CMD_SAVE As System.Windows.Forms.Button
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcPipePerm))
		Me.TT = New System.Windows.Forms.ToolTip(Me.components)
		Me.CMD_HELP = New System.Windows.Forms.Button()
		Me.CMD_CLEAR = New System.Windows.Forms.Button()
		Me.CMD_CANCEL = New System.Windows.Forms.Button()
		Me.UNIT_LST_TIMEUS1 = New System.Windows.Forms.ComboBox()
		Me.DAT_VOL = New System.Windows.Forms.TextBox()
		Me.UNIT_LST_VOLUS = New System.Windows.Forms.ComboBox()
		Me.CMD_SEL = New System.Windows.Forms.Button()
		Me.UNIT_LST_PERMUS = New System.Windows.Forms.ComboBox()
		Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
		Me.DAT_P = New System.Windows.Forms.TextBox()
		Me.DAT_PERM = New System.Windows.Forms.TextBox()
		Me.CMD_CLR = New System.Windows.Forms.Button()
		Me.CMD_INS = New System.Windows.Forms.Button()
		Me.CMD_DEL = New System.Windows.Forms.Button()
		Me.CMD_ADD = New System.Windows.Forms.Button()
		Me.COMP_SEG = New System.Windows.Forms.ListBox()
		Me.CMD_NOTE = New System.Windows.Forms.Button()
		Me.CMD_OPEN = New System.Windows.Forms.Button()
		Me.CMD_CALC = New System.Windows.Forms.Button()
		Me.CMD_PRINT = New System.Windows.Forms.Button()
		Me.CMD_SAVE = New System.Windows.Forms.Button()
		Me.CMD_CLOSE = New System.Windows.Forms.Button()
		Me.CMD_BASE = New System.Windows.Forms.Button()
		Me.CMD_CON_MEN = New System.Windows.Forms.Button()
		Me.FRM_CALC = New System.Windows.Forms.GroupBox()
		Me.LBL_VOL = New System.Windows.Forms.Label()
		Me.LBL_PER1 = New System.Windows.Forms.Label()
		Me.LBL_PERM = New System.Windows.Forms.Label()
		Me.LBL_P = New System.Windows.Forms.Label()
		Me.FRM_SEGMENT = New System.Windows.Forms.GroupBox()
		Me.FRM_COND = New System.Windows.Forms.GroupBox()
		Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
		Me.FRM_CALC.SuspendLayout()
		Me.FRM_SEGMENT.SuspendLayout()
		Me.FRM_COND.SuspendLayout()
		Me.CON_MEN.SuspendLayout()
		Me.SuspendLayout()
		'
		'CMD_HELP
		'
		Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_HELP.Location = New System.Drawing.Point(410, 248)
		Me.CMD_HELP.Name = "CMD_HELP"
		Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_HELP.Size = New System.Drawing.Size(130, 25)
		Me.CMD_HELP.TabIndex = 5
		Me.CMD_HELP.Text = "&Help"
		Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
		Me.CMD_HELP.UseVisualStyleBackColor = False
		'
		'CMD_CLEAR
		'
		Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLEAR.Location = New System.Drawing.Point(276, 248)
		Me.CMD_CLEAR.Name = "CMD_CLEAR"
		Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLEAR.Size = New System.Drawing.Size(130, 25)
		Me.CMD_CLEAR.TabIndex = 4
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
		Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 276)
		Me.CMD_CANCEL.Name = "CMD_CANCEL"
		Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CANCEL.Size = New System.Drawing.Size(130, 25)
		Me.CMD_CANCEL.TabIndex = 7
		Me.CMD_CANCEL.Text = "Ca&ncel"
		Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
		Me.CMD_CANCEL.UseVisualStyleBackColor = False
		'
		'UNIT_LST_TIMEUS1
		'
		Me.UNIT_LST_TIMEUS1.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_TIMEUS1.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_TIMEUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_TIMEUS1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_TIMEUS1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_TIMEUS1.Location = New System.Drawing.Point(478, 20)
		Me.UNIT_LST_TIMEUS1.Name = "UNIT_LST_TIMEUS1"
		Me.UNIT_LST_TIMEUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_TIMEUS1.Size = New System.Drawing.Size(93, 22)
		Me.UNIT_LST_TIMEUS1.TabIndex = 4
		Me.TT.SetToolTip(Me.UNIT_LST_TIMEUS1, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_VOL
		'
		Me.DAT_VOL.AcceptsReturn = True
		Me.DAT_VOL.BackColor = System.Drawing.Color.Yellow
		Me.DAT_VOL.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_VOL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_VOL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_VOL.Location = New System.Drawing.Point(212, 20)
		Me.DAT_VOL.MaxLength = 0
		Me.DAT_VOL.Multiline = True
		Me.DAT_VOL.Name = "DAT_VOL"
		Me.DAT_VOL.ReadOnly = True
		Me.DAT_VOL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_VOL.Size = New System.Drawing.Size(137, 22)
		Me.DAT_VOL.TabIndex = 1
		Me.DAT_VOL.TabStop = False
		Me.TT.SetToolTip(Me.DAT_VOL, "Calculated Value")
		'
		'UNIT_LST_VOLUS
		'
		Me.UNIT_LST_VOLUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_VOLUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_VOLUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_VOLUS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_VOLUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_VOLUS.Location = New System.Drawing.Point(352, 20)
		Me.UNIT_LST_VOLUS.Name = "UNIT_LST_VOLUS"
		Me.UNIT_LST_VOLUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_VOLUS.Size = New System.Drawing.Size(93, 22)
		Me.UNIT_LST_VOLUS.TabIndex = 2
		Me.TT.SetToolTip(Me.UNIT_LST_VOLUS, "Dimensional Units - Select A Unit From The List")
		'
		'CMD_SEL
		'
		Me.CMD_SEL.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SEL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_SEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SEL.Location = New System.Drawing.Point(93, 44)
		Me.CMD_SEL.Name = "CMD_SEL"
		Me.CMD_SEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SEL.Size = New System.Drawing.Size(13, 20)
		Me.CMD_SEL.TabIndex = 12
		Me.CMD_SEL.Text = "?"
		Me.TT.SetToolTip(Me.CMD_SEL, "Click To Display A Selection Screen")
		Me.CMD_SEL.UseVisualStyleBackColor = False
		'
		'UNIT_LST_PERMUS
		'
		Me.UNIT_LST_PERMUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_PERMUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_PERMUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_PERMUS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_PERMUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_PERMUS.Location = New System.Drawing.Point(192, 44)
		Me.UNIT_LST_PERMUS.Name = "UNIT_LST_PERMUS"
		Me.UNIT_LST_PERMUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_PERMUS.Size = New System.Drawing.Size(159, 22)
		Me.UNIT_LST_PERMUS.TabIndex = 14
		Me.TT.SetToolTip(Me.UNIT_LST_PERMUS, "Dimensional Units - Select A Unit From The List")
		'
		'UNIT_LST_PUS
		'
		Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_PUS.Location = New System.Drawing.Point(192, 20)
		Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
		Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_PUS.Size = New System.Drawing.Size(159, 22)
		Me.UNIT_LST_PUS.Sorted = True
		Me.UNIT_LST_PUS.TabIndex = 10
		Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_P
		'
		Me.DAT_P.AcceptsReturn = True
		Me.DAT_P.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_P.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_P.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_P.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_P.Location = New System.Drawing.Point(108, 20)
		Me.DAT_P.MaxLength = 0
		Me.DAT_P.Multiline = True
		Me.DAT_P.Name = "DAT_P"
		Me.DAT_P.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_P.Size = New System.Drawing.Size(81, 22)
		Me.DAT_P.TabIndex = 9
		Me.TT.SetToolTip(Me.DAT_P, "Type A Value")
		'
		'DAT_PERM
		'
		Me.DAT_PERM.AcceptsReturn = True
		Me.DAT_PERM.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_PERM.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_PERM.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_PERM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_PERM.Location = New System.Drawing.Point(108, 44)
		Me.DAT_PERM.MaxLength = 0
		Me.DAT_PERM.Multiline = True
		Me.DAT_PERM.Name = "DAT_PERM"
		Me.DAT_PERM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_PERM.Size = New System.Drawing.Size(81, 22)
		Me.DAT_PERM.TabIndex = 13
		Me.TT.SetToolTip(Me.DAT_PERM, "Type A Value Or Click '?' To Display A Selection Screen")
		'
		'CMD_CLR
		'
		Me.CMD_CLR.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLR.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLR.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLR.Location = New System.Drawing.Point(147, 129)
		Me.CMD_CLR.Name = "CMD_CLR"
		Me.CMD_CLR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLR.Size = New System.Drawing.Size(126, 25)
		Me.CMD_CLR.TabIndex = 6
		Me.CMD_CLR.Text = "Clear"
		Me.TT.SetToolTip(Me.CMD_CLR, "Click To Clear The List")
		Me.CMD_CLR.UseVisualStyleBackColor = False
		'
		'CMD_INS
		'
		Me.CMD_INS.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_INS.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_INS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_INS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_INS.Location = New System.Drawing.Point(16, 129)
		Me.CMD_INS.Name = "CMD_INS"
		Me.CMD_INS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_INS.Size = New System.Drawing.Size(127, 25)
		Me.CMD_INS.TabIndex = 5
		Me.CMD_INS.Text = "Insert"
		Me.TT.SetToolTip(Me.CMD_INS, "Click To Insert An Item To The List")
		Me.CMD_INS.UseVisualStyleBackColor = False
		'
		'CMD_DEL
		'
		Me.CMD_DEL.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_DEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_DEL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_DEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_DEL.Location = New System.Drawing.Point(147, 101)
		Me.CMD_DEL.Name = "CMD_DEL"
		Me.CMD_DEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_DEL.Size = New System.Drawing.Size(126, 25)
		Me.CMD_DEL.TabIndex = 4
		Me.CMD_DEL.Text = "Delete"
		Me.TT.SetToolTip(Me.CMD_DEL, "Click To Delete The Selected Item From The List")
		Me.CMD_DEL.UseVisualStyleBackColor = False
		'
		'CMD_ADD
		'
		Me.CMD_ADD.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_ADD.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_ADD.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_ADD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_ADD.Location = New System.Drawing.Point(16, 101)
		Me.CMD_ADD.Name = "CMD_ADD"
		Me.CMD_ADD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_ADD.Size = New System.Drawing.Size(127, 25)
		Me.CMD_ADD.TabIndex = 3
		Me.CMD_ADD.Text = "Add"
		Me.TT.SetToolTip(Me.CMD_ADD, "Click To Add An Item To The List")
		Me.CMD_ADD.UseVisualStyleBackColor = False
		'
		'COMP_SEG
		'
		Me.COMP_SEG.BackColor = System.Drawing.SystemColors.Window
		Me.COMP_SEG.Cursor = System.Windows.Forms.Cursors.Default
		Me.COMP_SEG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.COMP_SEG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.COMP_SEG.ItemHeight = 14
		Me.COMP_SEG.Location = New System.Drawing.Point(16, 20)
		Me.COMP_SEG.Name = "COMP_SEG"
		Me.COMP_SEG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.COMP_SEG.Size = New System.Drawing.Size(257, 74)
		Me.COMP_SEG.TabIndex = 2
		Me.TT.SetToolTip(Me.COMP_SEG, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
		'
		'CMD_NOTE
		'
		Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_NOTE.Location = New System.Drawing.Point(544, 248)
		Me.CMD_NOTE.Name = "CMD_NOTE"
		Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_NOTE.Size = New System.Drawing.Size(129, 25)
		Me.CMD_NOTE.TabIndex = 6
		Me.CMD_NOTE.Text = "No&tes"
		Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
		Me.CMD_NOTE.UseVisualStyleBackColor = False
		'
		'CMD_OPEN
		'
		Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_OPEN.Location = New System.Drawing.Point(142, 276)
		Me.CMD_OPEN.Name = "CMD_OPEN"
		Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_OPEN.Size = New System.Drawing.Size(130, 25)
		Me.CMD_OPEN.TabIndex = 8
		Me.CMD_OPEN.Text = "&Open"
		Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
		Me.CMD_OPEN.UseVisualStyleBackColor = False
		'
		'CMD_CALC
		'
		Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CALC.Location = New System.Drawing.Point(8, 248)
		Me.CMD_CALC.Name = "CMD_CALC"
		Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CALC.Size = New System.Drawing.Size(130, 25)
		Me.CMD_CALC.TabIndex = 2
		Me.CMD_CALC.Text = "Ca&lculate"
		Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
		Me.CMD_CALC.UseVisualStyleBackColor = False
		'
		'CMD_PRINT
		'
		Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_PRINT.Location = New System.Drawing.Point(410, 276)
		Me.CMD_PRINT.Name = "CMD_PRINT"
		Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_PRINT.Size = New System.Drawing.Size(130, 25)
		Me.CMD_PRINT.TabIndex = 10
		Me.CMD_PRINT.Text = "&Print"
		Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print The Current Data & Results")
		Me.CMD_PRINT.UseVisualStyleBackColor = False
		'
		'CMD_SAVE
		'
		Me.CMD_SAVE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SAVE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SAVE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_SAVE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SAVE.Location = New System.Drawing.Point(276, 276)
		Me.CMD_SAVE.Name = "CMD_SAVE"
		Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SAVE.Size = New System.Drawing.Size(130, 25)
		Me.CMD_SAVE.TabIndex = 9
		Me.CMD_SAVE.Text = "&Save"
		Me.TT.SetToolTip(Me.CMD_SAVE, "Click To Save The Current Data To A File")
		Me.CMD_SAVE.UseVisualStyleBackColor = False
		'
		'CMD_CLOSE
		'
		Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLOSE.Location = New System.Drawing.Point(544, 276)
		Me.CMD_CLOSE.Name = "CMD_CLOSE"
		Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLOSE.Size = New System.Drawing.Size(100, 25)
		Me.CMD_CLOSE.TabIndex = 11
		Me.CMD_CLOSE.Text = "&Close"
		Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
		Me.CMD_CLOSE.UseVisualStyleBackColor = False
		'
		'CMD_BASE
		'
		Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_BASE.Location = New System.Drawing.Point(142, 248)
		Me.CMD_BASE.Name = "CMD_BASE"
		Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_BASE.Size = New System.Drawing.Size(130, 25)
		Me.CMD_BASE.TabIndex = 3
		Me.CMD_BASE.Text = "&Base Conditions"
		Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
		Me.CMD_BASE.UseVisualStyleBackColor = False
		'
		'CMD_CON_MEN
		'
		Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
		Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CON_MEN.Location = New System.Drawing.Point(648, 276)
		Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
		Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
		Me.CMD_CON_MEN.TabIndex = 12
		Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
		Me.CMD_CON_MEN.UseVisualStyleBackColor = False
		'
		'FRM_CALC
		'
		Me.FRM_CALC.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_CALC.Controls.Add(Me.UNIT_LST_TIMEUS1)
		Me.FRM_CALC.Controls.Add(Me.DAT_VOL)
		Me.FRM_CALC.Controls.Add(Me.UNIT_LST_VOLUS)
		Me.FRM_CALC.Controls.Add(Me.LBL_VOL)
		Me.FRM_CALC.Controls.Add(Me.LBL_PER1)
		Me.FRM_CALC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_CALC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_CALC.Location = New System.Drawing.Point(8, 180)
		Me.FRM_CALC.Name = "FRM_CALC"
		Me.FRM_CALC.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_CALC.Size = New System.Drawing.Size(665, 62)
		Me.FRM_CALC.TabIndex = 1
		Me.FRM_CALC.TabStop = False
		Me.FRM_CALC.Tag = "1"
		Me.FRM_CALC.Text = "Calculated Values..."
		'
		'LBL_VOL
		'
		Me.LBL_VOL.AutoSize = True
		Me.LBL_VOL.BackColor = System.Drawing.Color.Transparent
		Me.LBL_VOL.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_VOL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_VOL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_VOL.Location = New System.Drawing.Point(16, 24)
		Me.LBL_VOL.Name = "LBL_VOL"
		Me.LBL_VOL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_VOL.Size = New System.Drawing.Size(117, 14)
		Me.LBL_VOL.TabIndex = 0
		Me.LBL_VOL.Text = "Total Lost Gas Volume:"
		'
		'LBL_PER1
		'
		Me.LBL_PER1.AutoSize = True
		Me.LBL_PER1.BackColor = System.Drawing.Color.Transparent
		Me.LBL_PER1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_PER1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_PER1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_PER1.Location = New System.Drawing.Point(452, 24)
		Me.LBL_PER1.Name = "LBL_PER1"
		Me.LBL_PER1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_PER1.Size = New System.Drawing.Size(23, 14)
		Me.LBL_PER1.TabIndex = 3
		Me.LBL_PER1.Text = "per"
		'
		'LBL_PERM
		'
		Me.LBL_PERM.AutoSize = True
		Me.LBL_PERM.BackColor = System.Drawing.Color.Transparent
		Me.LBL_PERM.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_PERM.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_PERM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_PERM.Location = New System.Drawing.Point(16, 48)
		Me.LBL_PERM.Name = "LBL_PERM"
		Me.LBL_PERM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_PERM.Size = New System.Drawing.Size(67, 14)
		Me.LBL_PERM.TabIndex = 11
		Me.LBL_PERM.Text = "Permeability:"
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
		Me.LBL_P.Size = New System.Drawing.Size(54, 14)
		Me.LBL_P.TabIndex = 8
		Me.LBL_P.Text = "Pressure:"
		'
		'FRM_SEGMENT
		'
		Me.FRM_SEGMENT.Controls.Add(Me.CMD_CLR)
		Me.FRM_SEGMENT.Controls.Add(Me.CMD_INS)
		Me.FRM_SEGMENT.Controls.Add(Me.CMD_DEL)
		Me.FRM_SEGMENT.Controls.Add(Me.CMD_ADD)
		Me.FRM_SEGMENT.Controls.Add(Me.COMP_SEG)
		Me.FRM_SEGMENT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_SEGMENT.Location = New System.Drawing.Point(8, 4)
		Me.FRM_SEGMENT.Name = "FRM_SEGMENT"
		Me.FRM_SEGMENT.Size = New System.Drawing.Size(289, 173)
		Me.FRM_SEGMENT.TabIndex = 12
		Me.FRM_SEGMENT.TabStop = False
		Me.FRM_SEGMENT.Text = "Pipe Segments..."
		'
		'FRM_COND
		'
		Me.FRM_COND.Controls.Add(Me.CMD_SEL)
		Me.FRM_COND.Controls.Add(Me.UNIT_LST_PERMUS)
		Me.FRM_COND.Controls.Add(Me.UNIT_LST_PUS)
		Me.FRM_COND.Controls.Add(Me.DAT_P)
		Me.FRM_COND.Controls.Add(Me.DAT_PERM)
		Me.FRM_COND.Controls.Add(Me.LBL_PERM)
		Me.FRM_COND.Controls.Add(Me.LBL_P)
		Me.FRM_COND.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_COND.Location = New System.Drawing.Point(306, 4)
		Me.FRM_COND.Name = "FRM_COND"
		Me.FRM_COND.Size = New System.Drawing.Size(367, 173)
		Me.FRM_COND.TabIndex = 13
		Me.FRM_COND.TabStop = False
		Me.FRM_COND.Text = "Conditions..."
		'
		'CON_MEN
		'
		Me.CON_MEN.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_OPEN_DUP})
		Me.CON_MEN.Name = "CON_MEN"
		Me.CON_MEN.Size = New System.Drawing.Size(220, 26)
		'
		'MENU_OPEN_DUP
		'
		Me.MENU_OPEN_DUP.Name = "MENU_OPEN_DUP"
		Me.MENU_OPEN_DUP.Size = New System.Drawing.Size(219, 22)
		Me.MENU_OPEN_DUP.Text = "Open Duplicate Calculation"
		'
		'CalcPipePerm
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(682, 318)
		Me.Controls.Add(Me.CMD_CON_MEN)
		Me.Controls.Add(Me.FRM_COND)
		Me.Controls.Add(Me.FRM_SEGMENT)
		Me.Controls.Add(Me.CMD_BASE)
		Me.Controls.Add(Me.CMD_HELP)
		Me.Controls.Add(Me.CMD_CLEAR)
		Me.Controls.Add(Me.CMD_CANCEL)
		Me.Controls.Add(Me.FRM_CALC)
		Me.Controls.Add(Me.CMD_NOTE)
		Me.Controls.Add(Me.CMD_OPEN)
		Me.Controls.Add(Me.CMD_CALC)
		Me.Controls.Add(Me.CMD_PRINT)
		Me.Controls.Add(Me.CMD_SAVE)
		Me.Controls.Add(Me.CMD_CLOSE)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(20, 88)
		Me.MaximizeBox = False
		Me.Name = "CalcPipePerm"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Text = "Pipe Permeation..."
		Me.FRM_CALC.ResumeLayout(False)
		Me.FRM_CALC.PerformLayout()
		Me.FRM_SEGMENT.ResumeLayout(False)
		Me.FRM_COND.ResumeLayout(False)
		Me.FRM_COND.PerformLayout()
		Me.CON_MEN.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents CMD_BASE As System.Windows.Forms.Button
	Friend WithEvents FRM_SEGMENT As System.Windows.Forms.GroupBox
	Friend WithEvents FRM_COND As System.Windows.Forms.GroupBox
	Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
	Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
