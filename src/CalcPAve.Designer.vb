<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcPAve
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = LantaNia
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
	Public WithEvents LST_METHOD As System.Windows.Forms.ComboBox
	Public WithEvents FRM_1 As System.Windows.Forms.GroupBox
	Public WithEvents CMD_BASE As System.Windows.Forms.Button
	Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents CMD_NOTE As System.Windows.Forms.Button
	Public WithEvents CMD_OPEN As System.Windows.Forms.Button
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
	Public WithEvents CMD_SAVE As System.Windows.Forms.Button
	Public WithEvents CMD_PRINT As System.Windows.Forms.Button
	Public WithEvents CMD_CALC As System.Windows.Forms.Button
	Public WithEvents UNIT_LST_ZUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_Z2 As System.Windows.Forms.TextBox
	Public WithEvents DAT_P2 As System.Windows.Forms.TextBox
	Public WithEvents DAT_Z1 As System.Windows.Forms.TextBox
	Public WithEvents DAT_P1 As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_PUS1 As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_PUS2 As System.Windows.Forms.ComboBox
	Public WithEvents LBL_P2 As System.Windows.Forms.Label
	Public WithEvents LBL_P1 As System.Windows.Forms.Label
	Public WithEvents UNITS_Z As System.Windows.Forms.Label
	Public WithEvents LBL_Z1 As System.Windows.Forms.Label
	Public WithEvents LBL_Z2 As System.Windows.Forms.Label
	Public WithEvents FRM_2 As System.Windows.Forms.GroupBox
	Public WithEvents DAT_PATM As System.Windows.Forms.TextBox
	Public WithEvents DAT_PAVE2 As System.Windows.Forms.TextBox
	Public WithEvents DAT_PAVE1 As System.Windows.Forms.TextBox
	Public WithEvents LBL_PATM As System.Windows.Forms.Label
	Public WithEvents LBL_PAVE2 As System.Windows.Forms.Label
	Public WithEvents LBL_PAVE1 As System.Windows.Forms.Label
	Public WithEvents FRM_3 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcPAve))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.LST_METHOD = New System.Windows.Forms.ComboBox()
        Me.CMD_BASE = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
        Me.DAT_Z2 = New System.Windows.Forms.TextBox()
        Me.DAT_P2 = New System.Windows.Forms.TextBox()
        Me.DAT_Z1 = New System.Windows.Forms.TextBox()
        Me.DAT_P1 = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_PUS1 = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_PUS2 = New System.Windows.Forms.ComboBox()
        Me.DAT_PATM = New System.Windows.Forms.TextBox()
        Me.DAT_PAVE2 = New System.Windows.Forms.TextBox()
        Me.DAT_PAVE1 = New System.Windows.Forms.TextBox()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.FRM_1 = New System.Windows.Forms.GroupBox()
        Me.FRM_2 = New System.Windows.Forms.GroupBox()
        Me.LBL_P2 = New System.Windows.Forms.Label()
        Me.LBL_P1 = New System.Windows.Forms.Label()
        Me.UNITS_Z = New System.Windows.Forms.Label()
        Me.LBL_Z1 = New System.Windows.Forms.Label()
        Me.LBL_Z2 = New System.Windows.Forms.Label()
        Me.FRM_3 = New System.Windows.Forms.GroupBox()
        Me.LBL_PATM = New System.Windows.Forms.Label()
        Me.LBL_PAVE2 = New System.Windows.Forms.Label()
        Me.LBL_PAVE1 = New System.Windows.Forms.Label()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRM_1.SuspendLayout()
        Me.FRM_2.SuspendLayout()
        Me.FRM_3.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(341, 260)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(107, 25)
        Me.CMD_HELP.TabIndex = 11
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
        Me.LST_METHOD.Location = New System.Drawing.Point(16, 20)
        Me.LST_METHOD.Name = "LST_METHOD"
        Me.LST_METHOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_METHOD.Size = New System.Drawing.Size(521, 22)
        Me.LST_METHOD.TabIndex = 0
        Me.TT.SetToolTip(Me.LST_METHOD, "Select An Item From The List")
        '
        'CMD_BASE
        '
        Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BASE.Location = New System.Drawing.Point(119, 260)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(107, 25)
        Me.CMD_BASE.TabIndex = 9
        Me.CMD_BASE.Text = "&Base Conditions"
        Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
        Me.CMD_BASE.UseVisualStyleBackColor = False
        '
        'CMD_CLEAR
        '
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(230, 260)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(107, 25)
        Me.CMD_CLEAR.TabIndex = 10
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 288)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(107, 25)
        Me.CMD_CANCEL.TabIndex = 13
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
        Me.CMD_NOTE.Location = New System.Drawing.Point(452, 260)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(109, 25)
        Me.CMD_NOTE.TabIndex = 12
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
        Me.CMD_OPEN.Location = New System.Drawing.Point(119, 288)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(107, 25)
        Me.CMD_OPEN.TabIndex = 14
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(452, 288)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(80, 25)
        Me.CMD_CLOSE.TabIndex = 17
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(230, 288)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(107, 25)
        Me.CMD_SAVE.TabIndex = 15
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(341, 288)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(107, 25)
        Me.CMD_PRINT.TabIndex = 16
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
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 260)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(107, 25)
        Me.CMD_CALC.TabIndex = 8
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        '
        'UNIT_LST_ZUS
        '
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(172, 44)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_ZUS.TabIndex = 5
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_Z2
        '
        Me.DAT_Z2.AcceptsReturn = True
        Me.DAT_Z2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z2.Location = New System.Drawing.Point(364, 44)
        Me.DAT_Z2.MaxLength = 0
        Me.DAT_Z2.Multiline = True
        Me.DAT_Z2.Name = "DAT_Z2"
        Me.DAT_Z2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z2.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Z2.TabIndex = 10
        Me.DAT_Z2.Tag = ""
        Me.DAT_Z2.Text = " "
        Me.TT.SetToolTip(Me.DAT_Z2, "Type A Value")
        '
        'DAT_P2
        '
        Me.DAT_P2.AcceptsReturn = True
        Me.DAT_P2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_P2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_P2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_P2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_P2.Location = New System.Drawing.Point(364, 20)
        Me.DAT_P2.MaxLength = 0
        Me.DAT_P2.Multiline = True
        Me.DAT_P2.Name = "DAT_P2"
        Me.DAT_P2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_P2.Size = New System.Drawing.Size(81, 22)
        Me.DAT_P2.TabIndex = 7
        Me.DAT_P2.Tag = ""
        Me.DAT_P2.Text = " "
        Me.TT.SetToolTip(Me.DAT_P2, "Type A Value")
        '
        'DAT_Z1
        '
        Me.DAT_Z1.AcceptsReturn = True
        Me.DAT_Z1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z1.Location = New System.Drawing.Point(88, 44)
        Me.DAT_Z1.MaxLength = 0
        Me.DAT_Z1.Multiline = True
        Me.DAT_Z1.Name = "DAT_Z1"
        Me.DAT_Z1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z1.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Z1.TabIndex = 4
        Me.DAT_Z1.Tag = ""
        Me.TT.SetToolTip(Me.DAT_Z1, "Type A Value")
        '
        'DAT_P1
        '
        Me.DAT_P1.AcceptsReturn = True
        Me.DAT_P1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_P1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_P1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_P1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_P1.Location = New System.Drawing.Point(88, 20)
        Me.DAT_P1.MaxLength = 0
        Me.DAT_P1.Multiline = True
        Me.DAT_P1.Name = "DAT_P1"
        Me.DAT_P1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_P1.Size = New System.Drawing.Size(81, 22)
        Me.DAT_P1.TabIndex = 1
        Me.DAT_P1.Tag = ""
        Me.TT.SetToolTip(Me.DAT_P1, "Type A Value")
        '
        'UNIT_LST_PUS1
        '
        Me.UNIT_LST_PUS1.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS1.Location = New System.Drawing.Point(172, 20)
        Me.UNIT_LST_PUS1.Name = "UNIT_LST_PUS1"
        Me.UNIT_LST_PUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS1.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS1.Sorted = True
        Me.UNIT_LST_PUS1.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_PUS1, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_PUS2
        '
        Me.UNIT_LST_PUS2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS2.Location = New System.Drawing.Point(448, 20)
        Me.UNIT_LST_PUS2.Name = "UNIT_LST_PUS2"
        Me.UNIT_LST_PUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS2.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS2.Sorted = True
        Me.UNIT_LST_PUS2.TabIndex = 8
        Me.TT.SetToolTip(Me.UNIT_LST_PUS2, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_PATM
        '
        Me.DAT_PATM.AcceptsReturn = True
        Me.DAT_PATM.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PATM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PATM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PATM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PATM.Location = New System.Drawing.Point(196, 68)
        Me.DAT_PATM.MaxLength = 0
        Me.DAT_PATM.Multiline = True
        Me.DAT_PATM.Name = "DAT_PATM"
        Me.DAT_PATM.ReadOnly = True
        Me.DAT_PATM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PATM.Size = New System.Drawing.Size(249, 22)
        Me.DAT_PATM.TabIndex = 5
        Me.DAT_PATM.TabStop = False
        Me.DAT_PATM.Tag = ""
        Me.TT.SetToolTip(Me.DAT_PATM, "Calculated Value")
        '
        'DAT_PAVE2
        '
        Me.DAT_PAVE2.AcceptsReturn = True
        Me.DAT_PAVE2.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PAVE2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PAVE2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PAVE2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PAVE2.Location = New System.Drawing.Point(196, 44)
        Me.DAT_PAVE2.MaxLength = 0
        Me.DAT_PAVE2.Multiline = True
        Me.DAT_PAVE2.Name = "DAT_PAVE2"
        Me.DAT_PAVE2.ReadOnly = True
        Me.DAT_PAVE2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PAVE2.Size = New System.Drawing.Size(249, 22)
        Me.DAT_PAVE2.TabIndex = 3
        Me.DAT_PAVE2.TabStop = False
        Me.DAT_PAVE2.Tag = ""
        Me.TT.SetToolTip(Me.DAT_PAVE2, "Calculated Value")
        '
        'DAT_PAVE1
        '
        Me.DAT_PAVE1.AcceptsReturn = True
        Me.DAT_PAVE1.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PAVE1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PAVE1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PAVE1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PAVE1.Location = New System.Drawing.Point(196, 20)
        Me.DAT_PAVE1.MaxLength = 0
        Me.DAT_PAVE1.Multiline = True
        Me.DAT_PAVE1.Name = "DAT_PAVE1"
        Me.DAT_PAVE1.ReadOnly = True
        Me.DAT_PAVE1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PAVE1.Size = New System.Drawing.Size(249, 22)
        Me.DAT_PAVE1.TabIndex = 1
        Me.DAT_PAVE1.TabStop = False
        Me.DAT_PAVE1.Tag = ""
        Me.TT.SetToolTip(Me.DAT_PAVE1, "Calculated Value")
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(536, 288)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 18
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
        Me.FRM_1.Size = New System.Drawing.Size(553, 57)
        Me.FRM_1.TabIndex = 0
        Me.FRM_1.TabStop = False
        Me.FRM_1.Tag = "1"
        Me.FRM_1.Text = "Calculation Method..."
        '
        'FRM_2
        '
        Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_2.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_2.Controls.Add(Me.DAT_Z2)
        Me.FRM_2.Controls.Add(Me.DAT_P2)
        Me.FRM_2.Controls.Add(Me.DAT_Z1)
        Me.FRM_2.Controls.Add(Me.DAT_P1)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_PUS1)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_PUS2)
        Me.FRM_2.Controls.Add(Me.LBL_P2)
        Me.FRM_2.Controls.Add(Me.LBL_P1)
        Me.FRM_2.Controls.Add(Me.UNITS_Z)
        Me.FRM_2.Controls.Add(Me.LBL_Z1)
        Me.FRM_2.Controls.Add(Me.LBL_Z2)
        Me.FRM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_2.Location = New System.Drawing.Point(8, 64)
        Me.FRM_2.Name = "FRM_2"
        Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_2.Size = New System.Drawing.Size(553, 81)
        Me.FRM_2.TabIndex = 1
        Me.FRM_2.TabStop = False
        Me.FRM_2.Tag = "2"
        Me.FRM_2.Text = "Data Values..."
        '
        'LBL_P2
        '
        Me.LBL_P2.AutoSize = True
        Me.LBL_P2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_P2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_P2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_P2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_P2.Location = New System.Drawing.Point(292, 24)
        Me.LBL_P2.Name = "LBL_P2"
        Me.LBL_P2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_P2.Size = New System.Drawing.Size(63, 14)
        Me.LBL_P2.TabIndex = 6
        Me.LBL_P2.Text = "Pressure 2:"
        '
        'LBL_P1
        '
        Me.LBL_P1.AutoSize = True
        Me.LBL_P1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_P1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_P1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_P1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_P1.Location = New System.Drawing.Point(16, 24)
        Me.LBL_P1.Name = "LBL_P1"
        Me.LBL_P1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_P1.Size = New System.Drawing.Size(63, 14)
        Me.LBL_P1.TabIndex = 0
        Me.LBL_P1.Text = "Pressure 1:"
        '
        'UNITS_Z
        '
        Me.UNITS_Z.AutoSize = True
        Me.UNITS_Z.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_Z.Location = New System.Drawing.Point(452, 48)
        Me.UNITS_Z.Name = "UNITS_Z"
        Me.UNITS_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_Z.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_Z.TabIndex = 11
        Me.UNITS_Z.Text = "UNITS"
        '
        'LBL_Z1
        '
        Me.LBL_Z1.AutoSize = True
        Me.LBL_Z1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z1.Location = New System.Drawing.Point(16, 48)
        Me.LBL_Z1.Name = "LBL_Z1"
        Me.LBL_Z1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z1.Size = New System.Drawing.Size(62, 14)
        Me.LBL_Z1.TabIndex = 3
        Me.LBL_Z1.Text = "Elevation 1:"
        '
        'LBL_Z2
        '
        Me.LBL_Z2.AutoSize = True
        Me.LBL_Z2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z2.Location = New System.Drawing.Point(292, 48)
        Me.LBL_Z2.Name = "LBL_Z2"
        Me.LBL_Z2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z2.Size = New System.Drawing.Size(62, 14)
        Me.LBL_Z2.TabIndex = 9
        Me.LBL_Z2.Text = "Elevation 2:"
        '
        'FRM_3
        '
        Me.FRM_3.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_3.Controls.Add(Me.DAT_PATM)
        Me.FRM_3.Controls.Add(Me.DAT_PAVE2)
        Me.FRM_3.Controls.Add(Me.DAT_PAVE1)
        Me.FRM_3.Controls.Add(Me.LBL_PATM)
        Me.FRM_3.Controls.Add(Me.LBL_PAVE2)
        Me.FRM_3.Controls.Add(Me.LBL_PAVE1)
        Me.FRM_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_3.Location = New System.Drawing.Point(8, 148)
        Me.FRM_3.Name = "FRM_3"
        Me.FRM_3.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_3.Size = New System.Drawing.Size(553, 105)
        Me.FRM_3.TabIndex = 2
        Me.FRM_3.TabStop = False
        Me.FRM_3.Tag = "4"
        Me.FRM_3.Text = "Calculated Values..."
        '
        'LBL_PATM
        '
        Me.LBL_PATM.AutoSize = True
        Me.LBL_PATM.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PATM.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PATM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PATM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PATM.Location = New System.Drawing.Point(16, 72)
        Me.LBL_PATM.Name = "LBL_PATM"
        Me.LBL_PATM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PATM.Size = New System.Drawing.Size(162, 14)
        Me.LBL_PATM.TabIndex = 4
        Me.LBL_PATM.Text = "Average Atmospheric Pressure:"
        '
        'LBL_PAVE2
        '
        Me.LBL_PAVE2.AutoSize = True
        Me.LBL_PAVE2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PAVE2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PAVE2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PAVE2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PAVE2.Location = New System.Drawing.Point(16, 48)
        Me.LBL_PAVE2.Name = "LBL_PAVE2"
        Me.LBL_PAVE2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PAVE2.Size = New System.Drawing.Size(134, 14)
        Me.LBL_PAVE2.TabIndex = 2
        Me.LBL_PAVE2.Text = "Average Gauge Pressure:"
        '
        'LBL_PAVE1
        '
        Me.LBL_PAVE1.AutoSize = True
        Me.LBL_PAVE1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PAVE1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PAVE1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PAVE1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PAVE1.Location = New System.Drawing.Point(16, 24)
        Me.LBL_PAVE1.Name = "LBL_PAVE1"
        Me.LBL_PAVE1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PAVE1.Size = New System.Drawing.Size(144, 14)
        Me.LBL_PAVE1.TabIndex = 0
        Me.LBL_PAVE1.Text = "Average Absolute Pressure:"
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
        'CalcPAve
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(569, 332)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.FRM_1)
        Me.Controls.Add(Me.CMD_BASE)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Controls.Add(Me.FRM_2)
        Me.Controls.Add(Me.FRM_3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(6, 106)
        Me.MaximizeBox = False
        Me.Name = "CalcPAve"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Average Pressure..."
        Me.FRM_1.ResumeLayout(False)
        Me.FRM_2.ResumeLayout(False)
        Me.FRM_2.PerformLayout()
        Me.FRM_3.ResumeLayout(False)
        Me.FRM_3.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
