<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcUltraSonic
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
	Public WithEvents CMD_BASE As System.Windows.Forms.Button
	Public WithEvents CMD_HELP As System.Windows.Forms.Button
	Public WithEvents LST_METHOD As System.Windows.Forms.ComboBox
	Public WithEvents FRM_METHOD As System.Windows.Forms.GroupBox
	Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents CMD_NOTE As System.Windows.Forms.Button
	Public WithEvents CMD_OPEN As System.Windows.Forms.Button
	Public WithEvents DAT_LST_METER As System.Windows.Forms.ComboBox
	Public WithEvents CMD_SEL_METER As System.Windows.Forms.Button
	Public WithEvents CMD_METER_INFO As System.Windows.Forms.Button
	Public WithEvents DAT_VEL As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_VELUS As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_DUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_ZB As System.Windows.Forms.TextBox
	Public WithEvents DAT_ZF As System.Windows.Forms.TextBox
	Public WithEvents CMD_PIPE_INFO As System.Windows.Forms.Button
	Public WithEvents CMD_SEL_PIPE As System.Windows.Forms.Button
	Public WithEvents DAT_P As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_QUS As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_TUS As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_ZUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_TF As System.Windows.Forms.TextBox
	Public WithEvents DAT_Z As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_LST_D As System.Windows.Forms.ComboBox
	Public WithEvents DAT_Q As System.Windows.Forms.TextBox
	Public WithEvents LBL_METER As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_VEL As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_Q As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_P As System.Windows.Forms.Label
	Public WithEvents LBL_ZB As System.Windows.Forms.Label
	Public WithEvents LBL_ZF As System.Windows.Forms.Label
	Public WithEvents LBL_TF As System.Windows.Forms.Label
	Public WithEvents LBL_Z As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_D As System.Windows.Forms.Label
	Public WithEvents FRM_METER As System.Windows.Forms.GroupBox
	Public WithEvents CMD_CALC As System.Windows.Forms.Button
	Public WithEvents CMD_PRINT As System.Windows.Forms.Button
	Public WithEvents CMD_SAVE As System.Windows.Forms.Button
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcUltraSonic))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_BASE = New System.Windows.Forms.Button()
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.LST_METHOD = New System.Windows.Forms.ComboBox()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.DAT_LST_METER = New System.Windows.Forms.ComboBox()
        Me.CMD_SEL_METER = New System.Windows.Forms.Button()
        Me.CMD_METER_INFO = New System.Windows.Forms.Button()
        Me.DAT_VEL = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_VELUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_DUS = New System.Windows.Forms.ComboBox()
        Me.DAT_ZB = New System.Windows.Forms.TextBox()
        Me.DAT_ZF = New System.Windows.Forms.TextBox()
        Me.CMD_PIPE_INFO = New System.Windows.Forms.Button()
        Me.CMD_SEL_PIPE = New System.Windows.Forms.Button()
        Me.DAT_P = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_QUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
        Me.DAT_TF = New System.Windows.Forms.TextBox()
        Me.DAT_Z = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
        Me.DAT_LST_D = New System.Windows.Forms.ComboBox()
        Me.DAT_Q = New System.Windows.Forms.TextBox()
        Me.CALC_LBL_VEL = New System.Windows.Forms.Label()
        Me.CALC_LBL_Q = New System.Windows.Forms.Label()
        Me.CALC_LBL_P = New System.Windows.Forms.Label()
        Me.CALC_LBL_D = New System.Windows.Forms.Label()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CK_ACT = New System.Windows.Forms.CheckBox()
        Me.FRM_METHOD = New System.Windows.Forms.GroupBox()
        Me.FRM_METER = New System.Windows.Forms.GroupBox()
        Me.LBL_METER = New System.Windows.Forms.Label()
        Me.LBL_ZB = New System.Windows.Forms.Label()
        Me.LBL_ZF = New System.Windows.Forms.Label()
        Me.LBL_TF = New System.Windows.Forms.Label()
        Me.LBL_Z = New System.Windows.Forms.Label()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRM_METHOD.SuspendLayout()
        Me.FRM_METER.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_BASE
        '
        Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BASE.Location = New System.Drawing.Point(155, 228)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(143, 25)
        Me.CMD_BASE.TabIndex = 22
        Me.CMD_BASE.Text = "&Base Conditions"
        Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
        Me.CMD_BASE.UseVisualStyleBackColor = False
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(449, 228)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(143, 25)
        Me.CMD_HELP.TabIndex = 24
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
        Me.LST_METHOD.Size = New System.Drawing.Size(697, 22)
        Me.LST_METHOD.TabIndex = 0
        Me.TT.SetToolTip(Me.LST_METHOD, "Select An Item From The List")
        '
        'CMD_CLEAR
        '
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(302, 228)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(143, 25)
        Me.CMD_CLEAR.TabIndex = 23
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 256)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(143, 25)
        Me.CMD_CANCEL.TabIndex = 26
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
        Me.CMD_NOTE.Location = New System.Drawing.Point(596, 228)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(145, 25)
        Me.CMD_NOTE.TabIndex = 25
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
        Me.CMD_OPEN.Location = New System.Drawing.Point(155, 256)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(143, 25)
        Me.CMD_OPEN.TabIndex = 27
        Me.CMD_OPEN.Text = "&Open"
        Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
        Me.CMD_OPEN.UseVisualStyleBackColor = False
        '
        'DAT_LST_METER
        '
        Me.DAT_LST_METER.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_METER.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_METER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_METER.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_METER.Location = New System.Drawing.Point(132, 20)
        Me.DAT_LST_METER.Name = "DAT_LST_METER"
        Me.DAT_LST_METER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_METER.Size = New System.Drawing.Size(265, 22)
        Me.DAT_LST_METER.TabIndex = 3
        Me.DAT_LST_METER.Text = "DAT_LST"
        Me.TT.SetToolTip(Me.DAT_LST_METER, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection " &
        "Screen")
        '
        'CMD_SEL_METER
        '
        Me.CMD_SEL_METER.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_METER.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_METER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_METER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_METER.Location = New System.Drawing.Point(117, 20)
        Me.CMD_SEL_METER.Name = "CMD_SEL_METER"
        Me.CMD_SEL_METER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_METER.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_METER.TabIndex = 2
        Me.CMD_SEL_METER.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_METER, "Click To Display A Selection Screen")
        Me.CMD_SEL_METER.UseVisualStyleBackColor = False
        '
        'CMD_METER_INFO
        '
        Me.CMD_METER_INFO.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_METER_INFO.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_METER_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_METER_INFO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_METER_INFO.Location = New System.Drawing.Point(400, 20)
        Me.CMD_METER_INFO.Name = "CMD_METER_INFO"
        Me.CMD_METER_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_METER_INFO.Size = New System.Drawing.Size(13, 20)
        Me.CMD_METER_INFO.TabIndex = 4
        Me.CMD_METER_INFO.Text = "i"
        Me.TT.SetToolTip(Me.CMD_METER_INFO, "Click To Display The Device Data")
        Me.CMD_METER_INFO.UseVisualStyleBackColor = False
        '
        'DAT_VEL
        '
        Me.DAT_VEL.AcceptsReturn = True
        Me.DAT_VEL.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_VEL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VEL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VEL.Location = New System.Drawing.Point(132, 116)
        Me.DAT_VEL.MaxLength = 0
        Me.DAT_VEL.Multiline = True
        Me.DAT_VEL.Name = "DAT_VEL"
        Me.DAT_VEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VEL.Size = New System.Drawing.Size(173, 22)
        Me.DAT_VEL.TabIndex = 18
        Me.DAT_VEL.Text = " "
        Me.TT.SetToolTip(Me.DAT_VEL, "Type A Value")
        '
        'UNIT_LST_VELUS
        '
        Me.UNIT_LST_VELUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VELUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VELUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VELUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VELUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VELUS.Location = New System.Drawing.Point(308, 116)
        Me.UNIT_LST_VELUS.Name = "UNIT_LST_VELUS"
        Me.UNIT_LST_VELUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VELUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_VELUS.TabIndex = 19
        Me.TT.SetToolTip(Me.UNIT_LST_VELUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_DUS
        '
        Me.UNIT_LST_DUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DUS.Location = New System.Drawing.Point(308, 44)
        Me.UNIT_LST_DUS.Name = "UNIT_LST_DUS"
        Me.UNIT_LST_DUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_DUS.Sorted = True
        Me.UNIT_LST_DUS.TabIndex = 8
        Me.TT.SetToolTip(Me.UNIT_LST_DUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_ZB
        '
        Me.DAT_ZB.AcceptsReturn = True
        Me.DAT_ZB.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_ZB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ZB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ZB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ZB.Location = New System.Drawing.Point(624, 72)
        Me.DAT_ZB.MaxLength = 0
        Me.DAT_ZB.Multiline = True
        Me.DAT_ZB.Name = "DAT_ZB"
        Me.DAT_ZB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ZB.Size = New System.Drawing.Size(89, 22)
        Me.DAT_ZB.TabIndex = 27
        Me.TT.SetToolTip(Me.DAT_ZB, "Type A Value")
        Me.DAT_ZB.Visible = False
        '
        'DAT_ZF
        '
        Me.DAT_ZF.AcceptsReturn = True
        Me.DAT_ZF.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_ZF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ZF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ZF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ZF.Location = New System.Drawing.Point(624, 96)
        Me.DAT_ZF.MaxLength = 0
        Me.DAT_ZF.Multiline = True
        Me.DAT_ZF.Name = "DAT_ZF"
        Me.DAT_ZF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ZF.Size = New System.Drawing.Size(89, 22)
        Me.DAT_ZF.TabIndex = 29
        Me.TT.SetToolTip(Me.DAT_ZF, "Type A Value")
        Me.DAT_ZF.Visible = False
        '
        'CMD_PIPE_INFO
        '
        Me.CMD_PIPE_INFO.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PIPE_INFO.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PIPE_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PIPE_INFO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PIPE_INFO.Location = New System.Drawing.Point(400, 44)
        Me.CMD_PIPE_INFO.Name = "CMD_PIPE_INFO"
        Me.CMD_PIPE_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PIPE_INFO.Size = New System.Drawing.Size(13, 20)
        Me.CMD_PIPE_INFO.TabIndex = 9
        Me.CMD_PIPE_INFO.Text = "i"
        Me.TT.SetToolTip(Me.CMD_PIPE_INFO, "Click To Display The Device Data")
        Me.CMD_PIPE_INFO.UseVisualStyleBackColor = False
        '
        'CMD_SEL_PIPE
        '
        Me.CMD_SEL_PIPE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_PIPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_PIPE.Location = New System.Drawing.Point(117, 44)
        Me.CMD_SEL_PIPE.Name = "CMD_SEL_PIPE"
        Me.CMD_SEL_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_PIPE.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_PIPE.TabIndex = 6
        Me.CMD_SEL_PIPE.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_PIPE, "Click To Display A Selection Screen")
        Me.CMD_SEL_PIPE.UseVisualStyleBackColor = False
        '
        'DAT_P
        '
        Me.DAT_P.AcceptsReturn = True
        Me.DAT_P.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_P.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_P.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_P.Location = New System.Drawing.Point(132, 68)
        Me.DAT_P.MaxLength = 0
        Me.DAT_P.Multiline = True
        Me.DAT_P.Name = "DAT_P"
        Me.DAT_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_P.Size = New System.Drawing.Size(173, 22)
        Me.DAT_P.TabIndex = 11
        Me.TT.SetToolTip(Me.DAT_P, "Type A Value")
        '
        'UNIT_LST_QUS
        '
        Me.UNIT_LST_QUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_QUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_QUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_QUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_QUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_QUS.Location = New System.Drawing.Point(244, 92)
        Me.UNIT_LST_QUS.Name = "UNIT_LST_QUS"
        Me.UNIT_LST_QUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_QUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_QUS.TabIndex = 15
        Me.TT.SetToolTip(Me.UNIT_LST_QUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_TUS
        '
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(624, 48)
        Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
        Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_TUS.TabIndex = 25
        Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_ZUS
        '
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(624, 24)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_ZUS.TabIndex = 22
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_TF
        '
        Me.DAT_TF.AcceptsReturn = True
        Me.DAT_TF.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TF.Location = New System.Drawing.Point(540, 48)
        Me.DAT_TF.MaxLength = 0
        Me.DAT_TF.Multiline = True
        Me.DAT_TF.Name = "DAT_TF"
        Me.DAT_TF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TF.Size = New System.Drawing.Size(81, 22)
        Me.DAT_TF.TabIndex = 24
        Me.TT.SetToolTip(Me.DAT_TF, "Type A Value")
        '
        'DAT_Z
        '
        Me.DAT_Z.AcceptsReturn = True
        Me.DAT_Z.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z.Location = New System.Drawing.Point(540, 24)
        Me.DAT_Z.MaxLength = 0
        Me.DAT_Z.Multiline = True
        Me.DAT_Z.Name = "DAT_Z"
        Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Z.TabIndex = 21
        Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(308, 68)
        Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
        Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS.Sorted = True
        Me.UNIT_LST_PUS.TabIndex = 12
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_LST_D
        '
        Me.DAT_LST_D.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_D.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_D.Location = New System.Drawing.Point(132, 44)
        Me.DAT_LST_D.Name = "DAT_LST_D"
        Me.DAT_LST_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_D.Size = New System.Drawing.Size(173, 22)
        Me.DAT_LST_D.TabIndex = 7
        Me.DAT_LST_D.Text = "DAT_LST"
        Me.TT.SetToolTip(Me.DAT_LST_D, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection " &
        "Screen")
        '
        'DAT_Q
        '
        Me.DAT_Q.AcceptsReturn = True
        Me.DAT_Q.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Q.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q.Location = New System.Drawing.Point(132, 92)
        Me.DAT_Q.MaxLength = 0
        Me.DAT_Q.Multiline = True
        Me.DAT_Q.Name = "DAT_Q"
        Me.DAT_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q.Size = New System.Drawing.Size(109, 22)
        Me.DAT_Q.TabIndex = 14
        Me.DAT_Q.Text = " "
        Me.TT.SetToolTip(Me.DAT_Q, "Type A Value")
        '
        'CALC_LBL_VEL
        '
        Me.CALC_LBL_VEL.AutoSize = True
        Me.CALC_LBL_VEL.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_VEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_VEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_VEL.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_VEL.Location = New System.Drawing.Point(16, 120)
        Me.CALC_LBL_VEL.Name = "CALC_LBL_VEL"
        Me.CALC_LBL_VEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_VEL.Size = New System.Drawing.Size(48, 14)
        Me.CALC_LBL_VEL.TabIndex = 17
        Me.CALC_LBL_VEL.Tag = "2"
        Me.CALC_LBL_VEL.Text = "Velocity:"
        Me.TT.SetToolTip(Me.CALC_LBL_VEL, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_Q
        '
        Me.CALC_LBL_Q.AutoSize = True
        Me.CALC_LBL_Q.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_Q.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_Q.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_Q.Location = New System.Drawing.Point(16, 96)
        Me.CALC_LBL_Q.Name = "CALC_LBL_Q"
        Me.CALC_LBL_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_Q.Size = New System.Drawing.Size(59, 14)
        Me.CALC_LBL_Q.TabIndex = 13
        Me.CALC_LBL_Q.Tag = "1"
        Me.CALC_LBL_Q.Text = "Flow Rate:"
        Me.TT.SetToolTip(Me.CALC_LBL_Q, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_P
        '
        Me.CALC_LBL_P.AutoSize = True
        Me.CALC_LBL_P.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_P.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_P.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_P.Location = New System.Drawing.Point(16, 72)
        Me.CALC_LBL_P.Name = "CALC_LBL_P"
        Me.CALC_LBL_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_P.Size = New System.Drawing.Size(84, 14)
        Me.CALC_LBL_P.TabIndex = 10
        Me.CALC_LBL_P.Tag = "0"
        Me.CALC_LBL_P.Text = "Meter Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_P, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_D
        '
        Me.CALC_LBL_D.AutoSize = True
        Me.CALC_LBL_D.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_D.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_D.Location = New System.Drawing.Point(16, 48)
        Me.CALC_LBL_D.Name = "CALC_LBL_D"
        Me.CALC_LBL_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_D.Size = New System.Drawing.Size(83, 14)
        Me.CALC_LBL_D.TabIndex = 5
        Me.CALC_LBL_D.Tag = "3"
        Me.CALC_LBL_D.Text = "Inside Diameter:"
        Me.TT.SetToolTip(Me.CALC_LBL_D, "Click To Indicate As Calculated Item")
        '
        'CMD_CALC
        '
        Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 228)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(143, 25)
        Me.CMD_CALC.TabIndex = 21
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        '
        'CMD_PRINT
        '
        Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PRINT.Location = New System.Drawing.Point(449, 256)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(143, 25)
        Me.CMD_PRINT.TabIndex = 29
        Me.CMD_PRINT.Text = "&Print"
        Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print The Current Data & Results")
        Me.CMD_PRINT.UseVisualStyleBackColor = False
        '
        'CMD_SAVE
        '
        Me.CMD_SAVE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SAVE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SAVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SAVE.Location = New System.Drawing.Point(302, 256)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(143, 25)
        Me.CMD_SAVE.TabIndex = 28
        Me.CMD_SAVE.Text = "&Save"
        Me.TT.SetToolTip(Me.CMD_SAVE, "Click To Save The Current Data To A File")
        Me.CMD_SAVE.UseVisualStyleBackColor = False
        '
        'CMD_CLOSE
        '
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(596, 256)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(116, 25)
        Me.CMD_CLOSE.TabIndex = 30
        Me.CMD_CLOSE.Text = "&Close"
        Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        '
        'CK_ACT
        '
        Me.CK_ACT.BackColor = System.Drawing.SystemColors.Control
        Me.CK_ACT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_ACT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_ACT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_ACT.Location = New System.Drawing.Point(340, 92)
        Me.CK_ACT.Name = "CK_ACT"
        Me.CK_ACT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_ACT.Size = New System.Drawing.Size(69, 21)
        Me.CK_ACT.TabIndex = 16
        Me.CK_ACT.Text = "Actual"
        Me.TT.SetToolTip(Me.CK_ACT, "Select To Use The Actual Volumetric Flow Rate")
        Me.CK_ACT.UseVisualStyleBackColor = False
        '
        'FRM_METHOD
        '
        Me.FRM_METHOD.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_METHOD.Controls.Add(Me.LST_METHOD)
        Me.FRM_METHOD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_METHOD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_METHOD.Location = New System.Drawing.Point(8, 4)
        Me.FRM_METHOD.Name = "FRM_METHOD"
        Me.FRM_METHOD.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_METHOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_METHOD.Size = New System.Drawing.Size(733, 57)
        Me.FRM_METHOD.TabIndex = 0
        Me.FRM_METHOD.TabStop = False
        Me.FRM_METHOD.Tag = "1"
        Me.FRM_METHOD.Text = "Calculation Method..."
        '
        'FRM_METER
        '
        Me.FRM_METER.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_METER.Controls.Add(Me.CK_ACT)
        Me.FRM_METER.Controls.Add(Me.DAT_LST_METER)
        Me.FRM_METER.Controls.Add(Me.CMD_SEL_METER)
        Me.FRM_METER.Controls.Add(Me.CMD_METER_INFO)
        Me.FRM_METER.Controls.Add(Me.DAT_VEL)
        Me.FRM_METER.Controls.Add(Me.UNIT_LST_VELUS)
        Me.FRM_METER.Controls.Add(Me.UNIT_LST_DUS)
        Me.FRM_METER.Controls.Add(Me.DAT_ZB)
        Me.FRM_METER.Controls.Add(Me.DAT_ZF)
        Me.FRM_METER.Controls.Add(Me.CMD_PIPE_INFO)
        Me.FRM_METER.Controls.Add(Me.CMD_SEL_PIPE)
        Me.FRM_METER.Controls.Add(Me.DAT_P)
        Me.FRM_METER.Controls.Add(Me.UNIT_LST_QUS)
        Me.FRM_METER.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_METER.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_METER.Controls.Add(Me.DAT_TF)
        Me.FRM_METER.Controls.Add(Me.DAT_Z)
        Me.FRM_METER.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_METER.Controls.Add(Me.DAT_LST_D)
        Me.FRM_METER.Controls.Add(Me.DAT_Q)
        Me.FRM_METER.Controls.Add(Me.LBL_METER)
        Me.FRM_METER.Controls.Add(Me.CALC_LBL_VEL)
        Me.FRM_METER.Controls.Add(Me.CALC_LBL_Q)
        Me.FRM_METER.Controls.Add(Me.CALC_LBL_P)
        Me.FRM_METER.Controls.Add(Me.LBL_ZB)
        Me.FRM_METER.Controls.Add(Me.LBL_ZF)
        Me.FRM_METER.Controls.Add(Me.LBL_TF)
        Me.FRM_METER.Controls.Add(Me.LBL_Z)
        Me.FRM_METER.Controls.Add(Me.CALC_LBL_D)
        Me.FRM_METER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_METER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_METER.Location = New System.Drawing.Point(8, 64)
        Me.FRM_METER.Name = "FRM_METER"
        Me.FRM_METER.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_METER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_METER.Size = New System.Drawing.Size(733, 157)
        Me.FRM_METER.TabIndex = 1
        Me.FRM_METER.TabStop = False
        Me.FRM_METER.Tag = "0"
        Me.FRM_METER.Text = "Meter Data..."
        '
        'LBL_METER
        '
        Me.LBL_METER.AutoSize = True
        Me.LBL_METER.BackColor = System.Drawing.Color.Transparent
        Me.LBL_METER.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_METER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_METER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_METER.Location = New System.Drawing.Point(16, 24)
        Me.LBL_METER.Name = "LBL_METER"
        Me.LBL_METER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_METER.Size = New System.Drawing.Size(87, 14)
        Me.LBL_METER.TabIndex = 1
        Me.LBL_METER.Text = "Meter Size/Type:"
        '
        'LBL_ZB
        '
        Me.LBL_ZB.AutoSize = True
        Me.LBL_ZB.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ZB.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ZB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ZB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ZB.Location = New System.Drawing.Point(448, 76)
        Me.LBL_ZB.Name = "LBL_ZB"
        Me.LBL_ZB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ZB.Size = New System.Drawing.Size(152, 14)
        Me.LBL_ZB.TabIndex = 26
        Me.LBL_ZB.Text = "Compressibility Factor (Base):"
        Me.LBL_ZB.Visible = False
        '
        'LBL_ZF
        '
        Me.LBL_ZF.AutoSize = True
        Me.LBL_ZF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ZF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ZF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ZF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ZF.Location = New System.Drawing.Point(448, 100)
        Me.LBL_ZF.Name = "LBL_ZF"
        Me.LBL_ZF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ZF.Size = New System.Drawing.Size(165, 14)
        Me.LBL_ZF.TabIndex = 28
        Me.LBL_ZF.Text = "Compressibility Factor (Flowing):"
        Me.LBL_ZF.Visible = False
        '
        'LBL_TF
        '
        Me.LBL_TF.AutoSize = True
        Me.LBL_TF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TF.Location = New System.Drawing.Point(448, 52)
        Me.LBL_TF.Name = "LBL_TF"
        Me.LBL_TF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TF.Size = New System.Drawing.Size(76, 14)
        Me.LBL_TF.TabIndex = 23
        Me.LBL_TF.Text = "Flowing Temp:"
        '
        'LBL_Z
        '
        Me.LBL_Z.AutoSize = True
        Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z.Location = New System.Drawing.Point(448, 28)
        Me.LBL_Z.Name = "LBL_Z"
        Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
        Me.LBL_Z.TabIndex = 20
        Me.LBL_Z.Text = "Elevation:"
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(716, 256)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 31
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
        'CalcUltraSonic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(749, 299)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_BASE)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.FRM_METHOD)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.FRM_METER)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(22, 72)
        Me.MaximizeBox = False
        Me.Name = "CalcUltraSonic"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Ultrasonic Meter Values..."
        Me.FRM_METHOD.ResumeLayout(False)
        Me.FRM_METER.ResumeLayout(False)
        Me.FRM_METER.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents TT As System.Windows.Forms.ToolTip
    Public WithEvents CK_ACT As CheckBox
    Public WithEvents CMD_CON_MEN As Button
    Friend WithEvents CON_MEN As ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As ToolStripMenuItem
#End Region
End Class
