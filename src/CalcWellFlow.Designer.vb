<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcWellFlow
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = My.Forms.LantaNia
		My.Forms.LantaNia.Show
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
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
	Public WithEvents CMD_SAVE As System.Windows.Forms.Button
	Public WithEvents CMD_PRINT As System.Windows.Forms.Button
	Public WithEvents CMD_BASE As System.Windows.Forms.Button
	Public WithEvents CMD_OPEN As System.Windows.Forms.Button
	Public WithEvents CMD_NOTE As System.Windows.Forms.Button
	Public WithEvents DAT_NUM As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_ZUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_Z As System.Windows.Forms.TextBox
	Public WithEvents DAT_EXP As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_EUS As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_Q As System.Windows.Forms.TextBox
	Public WithEvents DAT_PF As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_QUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_COEFF As System.Windows.Forms.TextBox
	Public WithEvents DAT_FACT As System.Windows.Forms.TextBox
	Public WithEvents DAT_PS As System.Windows.Forms.TextBox
	Public WithEvents LBL_NUM As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_EXP As System.Windows.Forms.Label
	Public WithEvents LBL_Z As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_FACT As System.Windows.Forms.Label
	Public WithEvents UNITS_P As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_PS As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_Q As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_PF As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_COEFF As System.Windows.Forms.Label
	Public WithEvents FRM_DATA As System.Windows.Forms.GroupBox
	Public WithEvents CMD_CALC As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources = New ComponentModel.ComponentResourceManager(GetType(CalcWellFlow))
		Me.TT = New System.Windows.Forms.ToolTip(components)
		Me.CMD_HELP = New System.Windows.Forms.Button
		Me.CMD_CLEAR = New System.Windows.Forms.Button
		Me.CMD_CANCEL = New System.Windows.Forms.Button
		Me.CMD_CLOSE = New System.Windows.Forms.Button
		Me.CMD_SAVE = New System.Windows.Forms.Button
		Me.CMD_PRINT = New System.Windows.Forms.Button
		Me.CMD_BASE = New System.Windows.Forms.Button
		Me.CMD_OPEN = New System.Windows.Forms.Button
		Me.CMD_NOTE = New System.Windows.Forms.Button
		Me.DAT_NUM = New System.Windows.Forms.TextBox
		Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox
		Me.DAT_Z = New System.Windows.Forms.TextBox
		Me.DAT_EXP = New System.Windows.Forms.TextBox
		Me.UNIT_LST_EUS = New System.Windows.Forms.ComboBox
		Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox
		Me.DAT_Q = New System.Windows.Forms.TextBox
		Me.DAT_PF = New System.Windows.Forms.TextBox
		Me.UNIT_LST_QUS = New System.Windows.Forms.ComboBox
		Me.DAT_COEFF = New System.Windows.Forms.TextBox
		Me.DAT_FACT = New System.Windows.Forms.TextBox
		Me.DAT_PS = New System.Windows.Forms.TextBox
		Me.CALC_LBL_EXP = New System.Windows.Forms.Label
		Me.CALC_LBL_FACT = New System.Windows.Forms.Label
		Me.CALC_LBL_PS = New System.Windows.Forms.Label
		Me.CALC_LBL_Q = New System.Windows.Forms.Label
		Me.CALC_LBL_PF = New System.Windows.Forms.Label
		Me.CALC_LBL_COEFF = New System.Windows.Forms.Label
		Me.CMD_CALC = New System.Windows.Forms.Button
		Me.CMD_CON_MEN = New System.Windows.Forms.Button
		Me.FRM_DATA = New System.Windows.Forms.GroupBox
		Me.LBL_NUM = New System.Windows.Forms.Label
		Me.LBL_Z = New System.Windows.Forms.Label
		Me.UNITS_P = New System.Windows.Forms.Label
		Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem
		Me.FRM_DATA.SuspendLayout()
		Me.CON_MEN.SuspendLayout()
		Me.SuspendLayout()
		'
		'CMD_HELP
		'
		Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_HELP.Location = New System.Drawing.Point(425, 144)
		Me.CMD_HELP.Name = "CMD_HELP"
		Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_HELP.Size = New System.Drawing.Size(135, 25)
		Me.CMD_HELP.TabIndex = 15
		Me.CMD_HELP.Text = "&Help"
		Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
		Me.CMD_HELP.UseVisualStyleBackColor = False
		'
		'CMD_CLEAR
		'
		Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLEAR.Location = New System.Drawing.Point(286, 144)
		Me.CMD_CLEAR.Name = "CMD_CLEAR"
		Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLEAR.Size = New System.Drawing.Size(135, 25)
		Me.CMD_CLEAR.TabIndex = 14
		Me.CMD_CLEAR.Text = "Clea&r"
		Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
		Me.CMD_CLEAR.UseVisualStyleBackColor = False
		'
		'CMD_CANCEL
		'
		Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 172)
		Me.CMD_CANCEL.Name = "CMD_CANCEL"
		Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CANCEL.Size = New System.Drawing.Size(135, 25)
		Me.CMD_CANCEL.TabIndex = 17
		Me.CMD_CANCEL.Text = "Ca&ncel"
		Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
		Me.CMD_CANCEL.UseVisualStyleBackColor = False
		'
		'CMD_CLOSE
		'
		Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLOSE.Location = New System.Drawing.Point(564, 172)
		Me.CMD_CLOSE.Name = "CMD_CLOSE"
		Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLOSE.Size = New System.Drawing.Size(104, 25)
		Me.CMD_CLOSE.TabIndex = 21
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
		Me.CMD_SAVE.Location = New System.Drawing.Point(286, 172)
		Me.CMD_SAVE.Name = "CMD_SAVE"
		Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SAVE.Size = New System.Drawing.Size(135, 25)
		Me.CMD_SAVE.TabIndex = 19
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
		Me.CMD_PRINT.Location = New System.Drawing.Point(425, 172)
		Me.CMD_PRINT.Name = "CMD_PRINT"
		Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_PRINT.Size = New System.Drawing.Size(135, 25)
		Me.CMD_PRINT.TabIndex = 20
		Me.CMD_PRINT.Text = "&Print"
		Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print The Current Data & Results")
		Me.CMD_PRINT.UseVisualStyleBackColor = False
		'
		'CMD_BASE
		'
		Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_BASE.Location = New System.Drawing.Point(147, 144)
		Me.CMD_BASE.Name = "CMD_BASE"
		Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_BASE.Size = New System.Drawing.Size(135, 25)
		Me.CMD_BASE.TabIndex = 13
		Me.CMD_BASE.Text = "&Base Conditions"
		Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
		Me.CMD_BASE.UseVisualStyleBackColor = False
		'
		'CMD_OPEN
		'
		Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_OPEN.Location = New System.Drawing.Point(147, 172)
		Me.CMD_OPEN.Name = "CMD_OPEN"
		Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_OPEN.Size = New System.Drawing.Size(135, 25)
		Me.CMD_OPEN.TabIndex = 18
		Me.CMD_OPEN.Text = "&Open"
		Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
		Me.CMD_OPEN.UseVisualStyleBackColor = False
		'
		'CMD_NOTE
		'
		Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_NOTE.Location = New System.Drawing.Point(564, 144)
		Me.CMD_NOTE.Name = "CMD_NOTE"
		Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_NOTE.Size = New System.Drawing.Size(133, 25)
		Me.CMD_NOTE.TabIndex = 16
		Me.CMD_NOTE.Text = "No&tes"
		Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
		Me.CMD_NOTE.UseVisualStyleBackColor = False
		'
		'DAT_NUM
		'
		Me.DAT_NUM.AcceptsReturn = True
		Me.DAT_NUM.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_NUM.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_NUM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_NUM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_NUM.Location = New System.Drawing.Point(496, 92)
		Me.DAT_NUM.MaxLength = 0
		Me.DAT_NUM.Multiline = True
		Me.DAT_NUM.Name = "DAT_NUM"
		Me.DAT_NUM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_NUM.Size = New System.Drawing.Size(81, 22)
		Me.DAT_NUM.TabIndex = 21
		Me.TT.SetToolTip(Me.DAT_NUM, "Type A Value")
		'
		'UNIT_LST_ZUS
		'
		Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(224, 92)
		Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
		Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(93, 22)
		Me.UNIT_LST_ZUS.TabIndex = 12
		Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_Z
		'
		Me.DAT_Z.AcceptsReturn = True
		Me.DAT_Z.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_Z.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_Z.Location = New System.Drawing.Point(140, 92)
		Me.DAT_Z.MaxLength = 0
		Me.DAT_Z.Multiline = True
		Me.DAT_Z.Name = "DAT_Z"
		Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_Z.Size = New System.Drawing.Size(81, 22)
		Me.DAT_Z.TabIndex = 11
		Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
		'
		'DAT_EXP
		'
		Me.DAT_EXP.AcceptsReturn = True
		Me.DAT_EXP.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_EXP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_EXP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_EXP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_EXP.Location = New System.Drawing.Point(496, 68)
		Me.DAT_EXP.MaxLength = 0
		Me.DAT_EXP.Multiline = True
		Me.DAT_EXP.Name = "DAT_EXP"
		Me.DAT_EXP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_EXP.Size = New System.Drawing.Size(81, 22)
		Me.DAT_EXP.TabIndex = 19
		Me.TT.SetToolTip(Me.DAT_EXP, "Type A Value")
		'
		'UNIT_LST_EUS
		'
		Me.UNIT_LST_EUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_EUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_EUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_EUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_EUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_EUS.Location = New System.Drawing.Point(580, 20)
		Me.UNIT_LST_EUS.Name = "UNIT_LST_EUS"
		Me.UNIT_LST_EUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_EUS.Size = New System.Drawing.Size(93, 22)
		Me.UNIT_LST_EUS.TabIndex = 15
		Me.TT.SetToolTip(Me.UNIT_LST_EUS, "Dimensional Units - Select A Unit From The List")
		'
		'UNIT_LST_PUS
		'
		Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_PUS.Location = New System.Drawing.Point(224, 44)
		Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
		Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_PUS.Size = New System.Drawing.Size(93, 22)
		Me.UNIT_LST_PUS.Sorted = True
		Me.UNIT_LST_PUS.TabIndex = 6
		Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_Q
		'
		Me.DAT_Q.AcceptsReturn = True
		Me.DAT_Q.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_Q.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_Q.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_Q.Location = New System.Drawing.Point(140, 20)
		Me.DAT_Q.MaxLength = 0
		Me.DAT_Q.Multiline = True
		Me.DAT_Q.Name = "DAT_Q"
		Me.DAT_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_Q.Size = New System.Drawing.Size(81, 22)
		Me.DAT_Q.TabIndex = 2
		Me.DAT_Q.Text = " "
		Me.TT.SetToolTip(Me.DAT_Q, "Type A Value")
		'
		'DAT_PF
		'
		Me.DAT_PF.AcceptsReturn = True
		Me.DAT_PF.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_PF.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_PF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_PF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_PF.Location = New System.Drawing.Point(140, 68)
		Me.DAT_PF.MaxLength = 0
		Me.DAT_PF.Multiline = True
		Me.DAT_PF.Name = "DAT_PF"
		Me.DAT_PF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_PF.Size = New System.Drawing.Size(81, 22)
		Me.DAT_PF.TabIndex = 8
		Me.TT.SetToolTip(Me.DAT_PF, "Type A Value")
		'
		'UNIT_LST_QUS
		'
		Me.UNIT_LST_QUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_QUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_QUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_QUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_QUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_QUS.Location = New System.Drawing.Point(224, 20)
		Me.UNIT_LST_QUS.Name = "UNIT_LST_QUS"
		Me.UNIT_LST_QUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_QUS.Size = New System.Drawing.Size(93, 22)
		Me.UNIT_LST_QUS.TabIndex = 3
		Me.TT.SetToolTip(Me.UNIT_LST_QUS, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_COEFF
		'
		Me.DAT_COEFF.AcceptsReturn = True
		Me.DAT_COEFF.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_COEFF.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_COEFF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_COEFF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_COEFF.Location = New System.Drawing.Point(496, 44)
		Me.DAT_COEFF.MaxLength = 0
		Me.DAT_COEFF.Multiline = True
		Me.DAT_COEFF.Name = "DAT_COEFF"
		Me.DAT_COEFF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_COEFF.Size = New System.Drawing.Size(81, 22)
		Me.DAT_COEFF.TabIndex = 17
		Me.TT.SetToolTip(Me.DAT_COEFF, "Type A Value")
		'
		'DAT_FACT
		'
		Me.DAT_FACT.AcceptsReturn = True
		Me.DAT_FACT.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_FACT.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_FACT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_FACT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_FACT.Location = New System.Drawing.Point(496, 20)
		Me.DAT_FACT.MaxLength = 0
		Me.DAT_FACT.Multiline = True
		Me.DAT_FACT.Name = "DAT_FACT"
		Me.DAT_FACT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_FACT.Size = New System.Drawing.Size(81, 22)
		Me.DAT_FACT.TabIndex = 14
		Me.TT.SetToolTip(Me.DAT_FACT, "Type A Value")
		'
		'DAT_PS
		'
		Me.DAT_PS.AcceptsReturn = True
		Me.DAT_PS.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_PS.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_PS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_PS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_PS.Location = New System.Drawing.Point(140, 44)
		Me.DAT_PS.MaxLength = 0
		Me.DAT_PS.Multiline = True
		Me.DAT_PS.Name = "DAT_PS"
		Me.DAT_PS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_PS.Size = New System.Drawing.Size(81, 22)
		Me.DAT_PS.TabIndex = 5
		Me.TT.SetToolTip(Me.DAT_PS, "Type A Value")
		'
		'CALC_LBL_EXP
		'
		Me.CALC_LBL_EXP.AutoSize = True
		Me.CALC_LBL_EXP.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_EXP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_EXP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_EXP.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_EXP.Location = New System.Drawing.Point(348, 72)
		Me.CALC_LBL_EXP.Name = "CALC_LBL_EXP"
		Me.CALC_LBL_EXP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_EXP.Size = New System.Drawing.Size(99, 14)
		Me.CALC_LBL_EXP.TabIndex = 18
		Me.CALC_LBL_EXP.Tag = "6"
		Me.CALC_LBL_EXP.Text = "Equation Exponent:"
		Me.TT.SetToolTip(Me.CALC_LBL_EXP, "Click To Indicate As Calculated Item")
		'
		'CALC_LBL_FACT
		'
		Me.CALC_LBL_FACT.AutoSize = True
		Me.CALC_LBL_FACT.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_FACT.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_FACT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_FACT.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_FACT.Location = New System.Drawing.Point(348, 24)
		Me.CALC_LBL_FACT.Name = "CALC_LBL_FACT"
		Me.CALC_LBL_FACT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_FACT.Size = New System.Drawing.Size(106, 14)
		Me.CALC_LBL_FACT.TabIndex = 13
		Me.CALC_LBL_FACT.Tag = "4"
		Me.CALC_LBL_FACT.Text = "Performance Factor:"
		Me.TT.SetToolTip(Me.CALC_LBL_FACT, "Click To Indicate As Calculated Item")
		'
		'CALC_LBL_PS
		'
		Me.CALC_LBL_PS.AutoSize = True
		Me.CALC_LBL_PS.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_PS.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_PS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_PS.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_PS.Location = New System.Drawing.Point(16, 48)
		Me.CALC_LBL_PS.Name = "CALC_LBL_PS"
		Me.CALC_LBL_PS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_PS.Size = New System.Drawing.Size(91, 14)
		Me.CALC_LBL_PS.TabIndex = 4
		Me.CALC_LBL_PS.Tag = "1"
		Me.CALC_LBL_PS.Text = "Shut-In Pressure:"
		Me.TT.SetToolTip(Me.CALC_LBL_PS, "Click To Indicate As Calculated Item")
		'
		'CALC_LBL_Q
		'
		Me.CALC_LBL_Q.AutoSize = True
		Me.CALC_LBL_Q.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_Q.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_Q.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_Q.Location = New System.Drawing.Point(16, 24)
		Me.CALC_LBL_Q.Name = "CALC_LBL_Q"
		Me.CALC_LBL_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_Q.Size = New System.Drawing.Size(59, 14)
		Me.CALC_LBL_Q.TabIndex = 1
		Me.CALC_LBL_Q.Tag = "0"
		Me.CALC_LBL_Q.Text = "Flow Rate:"
		Me.TT.SetToolTip(Me.CALC_LBL_Q, "Click To Indicate As Calculated Item")
		'
		'CALC_LBL_PF
		'
		Me.CALC_LBL_PF.AutoSize = True
		Me.CALC_LBL_PF.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_PF.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_PF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_PF.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_PF.Location = New System.Drawing.Point(16, 72)
		Me.CALC_LBL_PF.Name = "CALC_LBL_PF"
		Me.CALC_LBL_PF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_PF.Size = New System.Drawing.Size(95, 14)
		Me.CALC_LBL_PF.TabIndex = 7
		Me.CALC_LBL_PF.Tag = "2"
		Me.CALC_LBL_PF.Text = "Flowing Pressure:"
		Me.TT.SetToolTip(Me.CALC_LBL_PF, "Click To Indicate As Calculated Item")
		'
		'CALC_LBL_COEFF
		'
		Me.CALC_LBL_COEFF.AutoSize = True
		Me.CALC_LBL_COEFF.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_COEFF.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_COEFF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_COEFF.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_COEFF.Location = New System.Drawing.Point(348, 48)
		Me.CALC_LBL_COEFF.Name = "CALC_LBL_COEFF"
		Me.CALC_LBL_COEFF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_COEFF.Size = New System.Drawing.Size(127, 14)
		Me.CALC_LBL_COEFF.TabIndex = 16
		Me.CALC_LBL_COEFF.Tag = "5"
		Me.CALC_LBL_COEFF.Text = "Performance Coefficient:"
		Me.TT.SetToolTip(Me.CALC_LBL_COEFF, "Click To Indicate As Calculated Item")
		'
		'CMD_CALC
		'
		Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CALC.Location = New System.Drawing.Point(8, 144)
		Me.CMD_CALC.Name = "CMD_CALC"
		Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CALC.Size = New System.Drawing.Size(135, 25)
		Me.CMD_CALC.TabIndex = 12
		Me.CMD_CALC.Text = "Ca&lculate"
		Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
		Me.CMD_CALC.UseVisualStyleBackColor = False
		'
		'CMD_CON_MEN
		'
		Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
		Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CON_MEN.Location = New System.Drawing.Point(672, 172)
		Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
		Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
		Me.CMD_CON_MEN.TabIndex = 23
		Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
		Me.CMD_CON_MEN.UseVisualStyleBackColor = False
		'
		'FRM_DATA
		'
		Me.FRM_DATA.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_DATA.Controls.Add(Me.DAT_NUM)
		Me.FRM_DATA.Controls.Add(Me.UNIT_LST_ZUS)
		Me.FRM_DATA.Controls.Add(Me.DAT_Z)
		Me.FRM_DATA.Controls.Add(Me.DAT_EXP)
		Me.FRM_DATA.Controls.Add(Me.UNIT_LST_EUS)
		Me.FRM_DATA.Controls.Add(Me.UNIT_LST_PUS)
		Me.FRM_DATA.Controls.Add(Me.DAT_Q)
		Me.FRM_DATA.Controls.Add(Me.DAT_PF)
		Me.FRM_DATA.Controls.Add(Me.UNIT_LST_QUS)
		Me.FRM_DATA.Controls.Add(Me.DAT_COEFF)
		Me.FRM_DATA.Controls.Add(Me.DAT_FACT)
		Me.FRM_DATA.Controls.Add(Me.DAT_PS)
		Me.FRM_DATA.Controls.Add(Me.LBL_NUM)
		Me.FRM_DATA.Controls.Add(Me.CALC_LBL_EXP)
		Me.FRM_DATA.Controls.Add(Me.LBL_Z)
		Me.FRM_DATA.Controls.Add(Me.CALC_LBL_FACT)
		Me.FRM_DATA.Controls.Add(Me.UNITS_P)
		Me.FRM_DATA.Controls.Add(Me.CALC_LBL_PS)
		Me.FRM_DATA.Controls.Add(Me.CALC_LBL_Q)
		Me.FRM_DATA.Controls.Add(Me.CALC_LBL_PF)
		Me.FRM_DATA.Controls.Add(Me.CALC_LBL_COEFF)
		Me.FRM_DATA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_DATA.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_DATA.Location = New System.Drawing.Point(8, 4)
		Me.FRM_DATA.Name = "FRM_DATA"
		Me.FRM_DATA.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_DATA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_DATA.Size = New System.Drawing.Size(689, 133)
		Me.FRM_DATA.TabIndex = 0
		Me.FRM_DATA.TabStop = False
		Me.FRM_DATA.Text = "Operating Data..."
		'
		'LBL_NUM
		'
		Me.LBL_NUM.AutoSize = True
		Me.LBL_NUM.BackColor = System.Drawing.Color.Transparent
		Me.LBL_NUM.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_NUM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_NUM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_NUM.Location = New System.Drawing.Point(348, 96)
		Me.LBL_NUM.Name = "LBL_NUM"
		Me.LBL_NUM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_NUM.Size = New System.Drawing.Size(91, 14)
		Me.LBL_NUM.TabIndex = 20
		Me.LBL_NUM.Text = "Number Of Wells:"
		'
		'LBL_Z
		'
		Me.LBL_Z.AutoSize = True
		Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
		Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_Z.Location = New System.Drawing.Point(16, 96)
		Me.LBL_Z.Name = "LBL_Z"
		Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_Z.Size = New System.Drawing.Size(100, 14)
		Me.LBL_Z.TabIndex = 10
		Me.LBL_Z.Text = "Wellhead Elevation:"
		'
		'UNITS_P
		'
		Me.UNITS_P.AutoSize = True
		Me.UNITS_P.BackColor = System.Drawing.Color.Transparent
		Me.UNITS_P.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNITS_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNITS_P.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITS_P.Location = New System.Drawing.Point(228, 72)
		Me.UNITS_P.Name = "UNITS_P"
		Me.UNITS_P.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNITS_P.Size = New System.Drawing.Size(30, 14)
		Me.UNITS_P.TabIndex = 9
		Me.UNITS_P.Text = "units"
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
		'CalcWellFlow
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(706, 215)
		Me.Controls.Add(Me.CMD_CON_MEN)
		Me.Controls.Add(Me.CMD_HELP)
		Me.Controls.Add(Me.CMD_CLEAR)
		Me.Controls.Add(Me.CMD_CANCEL)
		Me.Controls.Add(Me.CMD_CLOSE)
		Me.Controls.Add(Me.CMD_SAVE)
		Me.Controls.Add(Me.CMD_PRINT)
		Me.Controls.Add(Me.CMD_BASE)
		Me.Controls.Add(Me.CMD_OPEN)
		Me.Controls.Add(Me.CMD_NOTE)
		Me.Controls.Add(Me.FRM_DATA)
		Me.Controls.Add(Me.CMD_CALC)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.Color.Black
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(22, 72)
		Me.MaximizeBox = False
		Me.Name = "CalcWellFlow"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Text = "Well Flow (Top Hole Curve)..."
		Me.FRM_DATA.ResumeLayout(False)
		Me.FRM_DATA.PerformLayout
		Me.CON_MEN.ResumeLayout(False)
		Me.ResumeLayout(False)

End Sub
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
#End Region 
End Class
