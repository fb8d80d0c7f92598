<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class CalcZFactor
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = LantaNia
		LantaNia.Show()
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
	Public WithEvents CMD_BCOND As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents CMD_NOTE As System.Windows.Forms.Button
	Public WithEvents UNIT_LST_DUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_RHO As System.Windows.Forms.TextBox
	Public WithEvents DAT_RHOBASE As System.Windows.Forms.TextBox
	Public WithEvents DAT_FPV As System.Windows.Forms.TextBox
	Public WithEvents DAT_ZF As System.Windows.Forms.TextBox
	Public WithEvents DAT_ZB As System.Windows.Forms.TextBox
	Public WithEvents UNITS_D As System.Windows.Forms.Label
	Public WithEvents LBL_ZF As System.Windows.Forms.Label
	Public WithEvents LBL_US_ZBASE As System.Windows.Forms.Label
	Public WithEvents LBL_US As System.Windows.Forms.Label
	Public WithEvents LBL_US_ZF As System.Windows.Forms.Label
	Public WithEvents LBL_D_SPEC As System.Windows.Forms.Label
	Public WithEvents LBL_D_BASE As System.Windows.Forms.Label
	Public WithEvents LBL_SZF As System.Windows.Forms.Label
	Public WithEvents LBL_ZBASE As System.Windows.Forms.Label
	Public WithEvents FRM_3 As System.Windows.Forms.GroupBox
	Public WithEvents CMD_OPEN As System.Windows.Forms.Button
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
	Public WithEvents CMD_SAVE As System.Windows.Forms.Button
	Public WithEvents CMD_PRINT As System.Windows.Forms.Button
	Public WithEvents CMD_CALC As System.Windows.Forms.Button
	Public WithEvents DAT_Z As System.Windows.Forms.TextBox
	Public WithEvents DAT_TAVE As System.Windows.Forms.TextBox
	Public WithEvents DAT_PAVE As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_TUS As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_ZUS As System.Windows.Forms.ComboBox
	Public WithEvents LBL_PAVE As System.Windows.Forms.Label
	Public WithEvents LBL_Z As System.Windows.Forms.Label
	Public WithEvents LBL_TAVE As System.Windows.Forms.Label
	Public WithEvents FRM_2 As System.Windows.Forms.GroupBox
	Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcZFactor))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button
        Me.LST_METHOD = New System.Windows.Forms.ComboBox
        Me.CMD_BCOND = New System.Windows.Forms.Button
        Me.CMD_CANCEL = New System.Windows.Forms.Button
        Me.CMD_NOTE = New System.Windows.Forms.Button
        Me.UNIT_LST_DUS = New System.Windows.Forms.ComboBox
        Me.DAT_RHO = New System.Windows.Forms.TextBox
        Me.DAT_RHOBASE = New System.Windows.Forms.TextBox
        Me.DAT_FPV = New System.Windows.Forms.TextBox
        Me.DAT_ZF = New System.Windows.Forms.TextBox
        Me.DAT_ZB = New System.Windows.Forms.TextBox
        Me.CMD_OPEN = New System.Windows.Forms.Button
        Me.CMD_CLOSE = New System.Windows.Forms.Button
        Me.CMD_SAVE = New System.Windows.Forms.Button
        Me.CMD_PRINT = New System.Windows.Forms.Button
        Me.CMD_CALC = New System.Windows.Forms.Button
        Me.DAT_Z = New System.Windows.Forms.TextBox
        Me.DAT_TAVE = New System.Windows.Forms.TextBox
        Me.DAT_PAVE = New System.Windows.Forms.TextBox
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox
        Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox
        Me.CMD_CLEAR = New System.Windows.Forms.Button
        Me.CMD_CON_MEN = New System.Windows.Forms.Button
        Me.FRM_1 = New System.Windows.Forms.GroupBox
        Me.FRM_3 = New System.Windows.Forms.GroupBox
        Me.UNITS_D = New System.Windows.Forms.Label
        Me.LBL_ZF = New System.Windows.Forms.Label
        Me.LBL_US_ZBASE = New System.Windows.Forms.Label
        Me.LBL_US = New System.Windows.Forms.Label
        Me.LBL_US_ZF = New System.Windows.Forms.Label
        Me.LBL_D_SPEC = New System.Windows.Forms.Label
        Me.LBL_D_BASE = New System.Windows.Forms.Label
        Me.LBL_SZF = New System.Windows.Forms.Label
        Me.LBL_ZBASE = New System.Windows.Forms.Label
        Me.FRM_2 = New System.Windows.Forms.GroupBox
        Me.LBL_PAVE = New System.Windows.Forms.Label
        Me.LBL_Z = New System.Windows.Forms.Label
        Me.LBL_TAVE = New System.Windows.Forms.Label
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_CALC_TABLE = New System.Windows.Forms.ToolStripMenuItem
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem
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
        Me.CMD_HELP.Location = New System.Drawing.Point(347, 304)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(109, 25)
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
        Me.LST_METHOD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_METHOD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_METHOD.Location = New System.Drawing.Point(16, 24)
        Me.LST_METHOD.Name = "LST_METHOD"
        Me.LST_METHOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_METHOD.Size = New System.Drawing.Size(533, 22)
        Me.LST_METHOD.Sorted = True
        Me.LST_METHOD.TabIndex = 0
        Me.TT.SetToolTip(Me.LST_METHOD, "Select An Item From The List")
        '
        'CMD_BCOND
        '
        Me.CMD_BCOND.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BCOND.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BCOND.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BCOND.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BCOND.Location = New System.Drawing.Point(121, 304)
        Me.CMD_BCOND.Name = "CMD_BCOND"
        Me.CMD_BCOND.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BCOND.Size = New System.Drawing.Size(109, 25)
        Me.CMD_BCOND.TabIndex = 4
        Me.CMD_BCOND.Text = "&Base Conditions"
        Me.TT.SetToolTip(Me.CMD_BCOND, "Click To Display The Base Conditions")
        Me.CMD_BCOND.UseVisualStyleBackColor = False
        '
        'CMD_CANCEL
        '
        Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 332)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(109, 25)
        Me.CMD_CANCEL.TabIndex = 8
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
        Me.CMD_NOTE.Location = New System.Drawing.Point(460, 304)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(109, 25)
        Me.CMD_NOTE.TabIndex = 7
        Me.CMD_NOTE.Text = "No&tes"
        Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
        Me.CMD_NOTE.UseVisualStyleBackColor = False
        '
        'UNIT_LST_DUS
        '
        Me.UNIT_LST_DUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DUS.Location = New System.Drawing.Point(372, 92)
        Me.UNIT_LST_DUS.Name = "UNIT_LST_DUS"
        Me.UNIT_LST_DUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_DUS.TabIndex = 11
        Me.TT.SetToolTip(Me.UNIT_LST_DUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_RHO
        '
        Me.DAT_RHO.AcceptsReturn = True
        Me.DAT_RHO.BackColor = System.Drawing.Color.Yellow
        Me.DAT_RHO.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_RHO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_RHO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_RHO.Location = New System.Drawing.Point(280, 116)
        Me.DAT_RHO.MaxLength = 0
        Me.DAT_RHO.Multiline = True
        Me.DAT_RHO.Name = "DAT_RHO"
        Me.DAT_RHO.ReadOnly = True
        Me.DAT_RHO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_RHO.Size = New System.Drawing.Size(89, 22)
        Me.DAT_RHO.TabIndex = 13
        Me.DAT_RHO.TabStop = False
        Me.TT.SetToolTip(Me.DAT_RHO, "Calculated Value")
        '
        'DAT_RHOBASE
        '
        Me.DAT_RHOBASE.AcceptsReturn = True
        Me.DAT_RHOBASE.BackColor = System.Drawing.Color.Yellow
        Me.DAT_RHOBASE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_RHOBASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_RHOBASE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_RHOBASE.Location = New System.Drawing.Point(280, 92)
        Me.DAT_RHOBASE.MaxLength = 0
        Me.DAT_RHOBASE.Multiline = True
        Me.DAT_RHOBASE.Name = "DAT_RHOBASE"
        Me.DAT_RHOBASE.ReadOnly = True
        Me.DAT_RHOBASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_RHOBASE.Size = New System.Drawing.Size(89, 22)
        Me.DAT_RHOBASE.TabIndex = 10
        Me.DAT_RHOBASE.TabStop = False
        Me.TT.SetToolTip(Me.DAT_RHOBASE, "Calculated Value")
        '
        'DAT_FPV
        '
        Me.DAT_FPV.AcceptsReturn = True
        Me.DAT_FPV.BackColor = System.Drawing.Color.Yellow
        Me.DAT_FPV.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_FPV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_FPV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_FPV.Location = New System.Drawing.Point(280, 68)
        Me.DAT_FPV.MaxLength = 0
        Me.DAT_FPV.Multiline = True
        Me.DAT_FPV.Name = "DAT_FPV"
        Me.DAT_FPV.ReadOnly = True
        Me.DAT_FPV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_FPV.Size = New System.Drawing.Size(89, 22)
        Me.DAT_FPV.TabIndex = 7
        Me.DAT_FPV.TabStop = False
        Me.TT.SetToolTip(Me.DAT_FPV, "Calculated Value")
        '
        'DAT_ZF
        '
        Me.DAT_ZF.AcceptsReturn = True
        Me.DAT_ZF.BackColor = System.Drawing.Color.Yellow
        Me.DAT_ZF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ZF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ZF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ZF.Location = New System.Drawing.Point(280, 44)
        Me.DAT_ZF.MaxLength = 0
        Me.DAT_ZF.Multiline = True
        Me.DAT_ZF.Name = "DAT_ZF"
        Me.DAT_ZF.ReadOnly = True
        Me.DAT_ZF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ZF.Size = New System.Drawing.Size(89, 22)
        Me.DAT_ZF.TabIndex = 4
        Me.DAT_ZF.TabStop = False
        Me.TT.SetToolTip(Me.DAT_ZF, "Calculated Value")
        '
        'DAT_ZB
        '
        Me.DAT_ZB.AcceptsReturn = True
        Me.DAT_ZB.BackColor = System.Drawing.Color.Yellow
        Me.DAT_ZB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ZB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ZB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ZB.Location = New System.Drawing.Point(280, 20)
        Me.DAT_ZB.MaxLength = 0
        Me.DAT_ZB.Multiline = True
        Me.DAT_ZB.Name = "DAT_ZB"
        Me.DAT_ZB.ReadOnly = True
        Me.DAT_ZB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ZB.Size = New System.Drawing.Size(89, 22)
        Me.DAT_ZB.TabIndex = 1
        Me.DAT_ZB.TabStop = False
        Me.TT.SetToolTip(Me.DAT_ZB, "Calculated Value")
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(121, 332)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(109, 25)
        Me.CMD_OPEN.TabIndex = 9
        Me.CMD_OPEN.Text = "&Open"
        Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
        Me.CMD_OPEN.UseVisualStyleBackColor = False
        '
        'CMD_CLOSE
        '
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(460, 332)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(80, 25)
        Me.CMD_CLOSE.TabIndex = 12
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(234, 332)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(109, 25)
        Me.CMD_SAVE.TabIndex = 10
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(347, 332)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(109, 25)
        Me.CMD_PRINT.TabIndex = 11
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
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 304)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(109, 25)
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
        Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z.Location = New System.Drawing.Point(376, 20)
        Me.DAT_Z.MaxLength = 0
        Me.DAT_Z.Multiline = True
        Me.DAT_Z.Name = "DAT_Z"
        Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Z.TabIndex = 7
        Me.DAT_Z.Text = " "
        Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
        '
        'DAT_TAVE
        '
        Me.DAT_TAVE.AcceptsReturn = True
        Me.DAT_TAVE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TAVE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TAVE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TAVE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TAVE.Location = New System.Drawing.Point(135, 44)
        Me.DAT_TAVE.MaxLength = 0
        Me.DAT_TAVE.Multiline = True
        Me.DAT_TAVE.Name = "DAT_TAVE"
        Me.DAT_TAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TAVE.Size = New System.Drawing.Size(81, 22)
        Me.DAT_TAVE.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_TAVE, "Type A Value")
        '
        'DAT_PAVE
        '
        Me.DAT_PAVE.AcceptsReturn = True
        Me.DAT_PAVE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PAVE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PAVE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PAVE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PAVE.Location = New System.Drawing.Point(135, 20)
        Me.DAT_PAVE.MaxLength = 0
        Me.DAT_PAVE.Multiline = True
        Me.DAT_PAVE.Name = "DAT_PAVE"
        Me.DAT_PAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PAVE.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PAVE.TabIndex = 1
        Me.TT.SetToolTip(Me.DAT_PAVE, "Type A Value")
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(219, 20)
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
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(219, 44)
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
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(460, 20)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_ZUS.TabIndex = 8
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
        '
        'CMD_CLEAR
        '
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(234, 304)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(109, 25)
        Me.CMD_CLEAR.TabIndex = 5
        Me.CMD_CLEAR.Text = "Clea&r"
        Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
        Me.CMD_CLEAR.UseVisualStyleBackColor = False
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(544, 332)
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
        Me.FRM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_1.Location = New System.Drawing.Point(8, 4)
        Me.FRM_1.Name = "FRM_1"
        Me.FRM_1.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_1.Size = New System.Drawing.Size(561, 61)
        Me.FRM_1.TabIndex = 0
        Me.FRM_1.TabStop = False
        Me.FRM_1.Tag = "1"
        Me.FRM_1.Text = "Calculation Method..."
        '
        'FRM_3
        '
        Me.FRM_3.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_3.Controls.Add(Me.UNIT_LST_DUS)
        Me.FRM_3.Controls.Add(Me.DAT_RHO)
        Me.FRM_3.Controls.Add(Me.DAT_RHOBASE)
        Me.FRM_3.Controls.Add(Me.DAT_FPV)
        Me.FRM_3.Controls.Add(Me.DAT_ZF)
        Me.FRM_3.Controls.Add(Me.DAT_ZB)
        Me.FRM_3.Controls.Add(Me.UNITS_D)
        Me.FRM_3.Controls.Add(Me.LBL_ZF)
        Me.FRM_3.Controls.Add(Me.LBL_US_ZBASE)
        Me.FRM_3.Controls.Add(Me.LBL_US)
        Me.FRM_3.Controls.Add(Me.LBL_US_ZF)
        Me.FRM_3.Controls.Add(Me.LBL_D_SPEC)
        Me.FRM_3.Controls.Add(Me.LBL_D_BASE)
        Me.FRM_3.Controls.Add(Me.LBL_SZF)
        Me.FRM_3.Controls.Add(Me.LBL_ZBASE)
        Me.FRM_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_3.Location = New System.Drawing.Point(8, 148)
        Me.FRM_3.Name = "FRM_3"
        Me.FRM_3.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_3.Size = New System.Drawing.Size(561, 149)
        Me.FRM_3.TabIndex = 2
        Me.FRM_3.TabStop = False
        Me.FRM_3.Tag = "0"
        Me.FRM_3.Text = "Calculated Values..."
        '
        'UNITS_D
        '
        Me.UNITS_D.AutoSize = True
        Me.UNITS_D.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_D.Location = New System.Drawing.Point(376, 120)
        Me.UNITS_D.Name = "UNITS_D"
        Me.UNITS_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_D.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_D.TabIndex = 14
        Me.UNITS_D.Text = "Units"
        '
        'LBL_ZF
        '
        Me.LBL_ZF.AutoSize = True
        Me.LBL_ZF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ZF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ZF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ZF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ZF.Location = New System.Drawing.Point(16, 48)
        Me.LBL_ZF.Name = "LBL_ZF"
        Me.LBL_ZF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ZF.Size = New System.Drawing.Size(230, 14)
        Me.LBL_ZF.TabIndex = 3
        Me.LBL_ZF.Text = "Compressibility Factor At Specified Conditions:"
        '
        'LBL_US_ZBASE
        '
        Me.LBL_US_ZBASE.AutoSize = True
        Me.LBL_US_ZBASE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_US_ZBASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_US_ZBASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_US_ZBASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_US_ZBASE.Location = New System.Drawing.Point(376, 24)
        Me.LBL_US_ZBASE.Name = "LBL_US_ZBASE"
        Me.LBL_US_ZBASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_US_ZBASE.Size = New System.Drawing.Size(52, 14)
        Me.LBL_US_ZBASE.TabIndex = 2
        Me.LBL_US_ZBASE.Text = "( Zbase )"
        '
        'LBL_US
        '
        Me.LBL_US.AutoSize = True
        Me.LBL_US.BackColor = System.Drawing.Color.Transparent
        Me.LBL_US.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_US.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_US.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_US.Location = New System.Drawing.Point(376, 72)
        Me.LBL_US.Name = "LBL_US"
        Me.LBL_US.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_US.Size = New System.Drawing.Size(86, 14)
        Me.LBL_US.TabIndex = 8
        Me.LBL_US.Text = "( Zbase/Zf )^0.5"
        '
        'LBL_US_ZF
        '
        Me.LBL_US_ZF.AutoSize = True
        Me.LBL_US_ZF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_US_ZF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_US_ZF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_US_ZF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_US_ZF.Location = New System.Drawing.Point(376, 48)
        Me.LBL_US_ZF.Name = "LBL_US_ZF"
        Me.LBL_US_ZF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_US_ZF.Size = New System.Drawing.Size(32, 14)
        Me.LBL_US_ZF.TabIndex = 5
        Me.LBL_US_ZF.Text = "( Zf )"
        '
        'LBL_D_SPEC
        '
        Me.LBL_D_SPEC.AutoSize = True
        Me.LBL_D_SPEC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_D_SPEC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_D_SPEC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_D_SPEC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_D_SPEC.Location = New System.Drawing.Point(16, 120)
        Me.LBL_D_SPEC.Name = "LBL_D_SPEC"
        Me.LBL_D_SPEC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_D_SPEC.Size = New System.Drawing.Size(160, 14)
        Me.LBL_D_SPEC.TabIndex = 12
        Me.LBL_D_SPEC.Text = "Density At Specified Conditions:"
        '
        'LBL_D_BASE
        '
        Me.LBL_D_BASE.AutoSize = True
        Me.LBL_D_BASE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_D_BASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_D_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_D_BASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_D_BASE.Location = New System.Drawing.Point(16, 96)
        Me.LBL_D_BASE.Name = "LBL_D_BASE"
        Me.LBL_D_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_D_BASE.Size = New System.Drawing.Size(140, 14)
        Me.LBL_D_BASE.TabIndex = 9
        Me.LBL_D_BASE.Text = "Density At Base Conditions:"
        '
        'LBL_SZF
        '
        Me.LBL_SZF.AutoSize = True
        Me.LBL_SZF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SZF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SZF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SZF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SZF.Location = New System.Drawing.Point(16, 72)
        Me.LBL_SZF.Name = "LBL_SZF"
        Me.LBL_SZF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SZF.Size = New System.Drawing.Size(144, 14)
        Me.LBL_SZF.TabIndex = 6
        Me.LBL_SZF.Text = "Supercompressibility Factor:"
        '
        'LBL_ZBASE
        '
        Me.LBL_ZBASE.AutoSize = True
        Me.LBL_ZBASE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ZBASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ZBASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ZBASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ZBASE.Location = New System.Drawing.Point(16, 24)
        Me.LBL_ZBASE.Name = "LBL_ZBASE"
        Me.LBL_ZBASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ZBASE.Size = New System.Drawing.Size(210, 14)
        Me.LBL_ZBASE.TabIndex = 0
        Me.LBL_ZBASE.Text = "Compressibility Factor At Base Conditions:"
        '
        'FRM_2
        '
        Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_2.Controls.Add(Me.DAT_Z)
        Me.FRM_2.Controls.Add(Me.DAT_TAVE)
        Me.FRM_2.Controls.Add(Me.DAT_PAVE)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_2.Controls.Add(Me.LBL_PAVE)
        Me.FRM_2.Controls.Add(Me.LBL_Z)
        Me.FRM_2.Controls.Add(Me.LBL_TAVE)
        Me.FRM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_2.Location = New System.Drawing.Point(8, 68)
        Me.FRM_2.Name = "FRM_2"
        Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_2.Size = New System.Drawing.Size(561, 77)
        Me.FRM_2.TabIndex = 1
        Me.FRM_2.TabStop = False
        Me.FRM_2.Tag = "2"
        Me.FRM_2.Text = "Conditions..."
        '
        'LBL_PAVE
        '
        Me.LBL_PAVE.AutoSize = True
        Me.LBL_PAVE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PAVE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PAVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PAVE.Location = New System.Drawing.Point(16, 24)
        Me.LBL_PAVE.Name = "LBL_PAVE"
        Me.LBL_PAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PAVE.Size = New System.Drawing.Size(99, 14)
        Me.LBL_PAVE.TabIndex = 0
        Me.LBL_PAVE.Text = "Average Pressure:"
        '
        'LBL_Z
        '
        Me.LBL_Z.AutoSize = True
        Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z.Location = New System.Drawing.Point(316, 24)
        Me.LBL_Z.Name = "LBL_Z"
        Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
        Me.LBL_Z.TabIndex = 6
        Me.LBL_Z.Text = "Elevation:"
        '
        'LBL_TAVE
        '
        Me.LBL_TAVE.AutoSize = True
        Me.LBL_TAVE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TAVE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TAVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TAVE.Location = New System.Drawing.Point(16, 48)
        Me.LBL_TAVE.Name = "LBL_TAVE"
        Me.LBL_TAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TAVE.Size = New System.Drawing.Size(115, 14)
        Me.LBL_TAVE.TabIndex = 3
        Me.LBL_TAVE.Text = "Average Temperature:"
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
        'CalcZFactor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(577, 375)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.FRM_1)
        Me.Controls.Add(Me.CMD_BCOND)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.FRM_3)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Controls.Add(Me.FRM_2)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(5, 100)
        Me.MaximizeBox = False
        Me.Name = "CalcZFactor"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Compressibility Factor..."
        Me.FRM_1.ResumeLayout(False)
        Me.FRM_3.ResumeLayout(False)
        Me.FRM_3.PerformLayout()
        Me.FRM_2.ResumeLayout(False)
        Me.FRM_2.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_CALC_TABLE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
#End Region 
End Class
