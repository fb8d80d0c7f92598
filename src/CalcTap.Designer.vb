<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcTap
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Dim app_inst As LantaNia = LantaNia
		Me.MdiParent = app_inst
		app_inst.Show()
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
	Public WithEvents CMD_SEL_PIPE As System.Windows.Forms.Button
	Public WithEvents CMD_INFO As System.Windows.Forms.Button
	Public WithEvents UNIT_LST_LUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_L As System.Windows.Forms.TextBox
	Public WithEvents LST_FLOWEQ As System.Windows.Forms.ComboBox
	Public WithEvents LST_SIZE As System.Windows.Forms.ComboBox
	Public WithEvents LBL_FLOWEQ As System.Windows.Forms.Label
	Public WithEvents LBL_L As System.Windows.Forms.Label
	Public WithEvents LBL_SIZE As System.Windows.Forms.Label
	Public WithEvents FRM_EQUIV As System.Windows.Forms.GroupBox
	Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents CMD_NOTE As System.Windows.Forms.Button
	Public WithEvents CMD_OPEN As System.Windows.Forms.Button
	Public WithEvents CMD_BASE As System.Windows.Forms.Button
	Public WithEvents UNIT_LST_VELUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_VEL As System.Windows.Forms.TextBox
	Public WithEvents DAT_FLOW As System.Windows.Forms.TextBox
	Public WithEvents LBL_FLOW As System.Windows.Forms.Label
	Public WithEvents LBL_VEL As System.Windows.Forms.Label
	Public WithEvents FRM_CALC As System.Windows.Forms.GroupBox
	Public WithEvents DAT_SHAPE As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_EUS As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_QUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_D As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_TUS As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_ZUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_T As System.Windows.Forms.TextBox
	Public WithEvents DAT_Z As System.Windows.Forms.TextBox
	Public WithEvents DAT_DP As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_DUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_Q As System.Windows.Forms.TextBox
	Public WithEvents DAT_P As System.Windows.Forms.TextBox
	Public WithEvents CALC_LBL_SHAPE As System.Windows.Forms.Label
	Public WithEvents UNITS_P As System.Windows.Forms.Label
	Public WithEvents LBL_T As System.Windows.Forms.Label
	Public WithEvents LBL_Z As System.Windows.Forms.Label
	Public WithEvents LBL_P As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_Q As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_DP As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_D As System.Windows.Forms.Label
	Public WithEvents FRM_DATA As System.Windows.Forms.GroupBox
	Public WithEvents CMD_CALC As System.Windows.Forms.Button
	Public WithEvents CMD_PRINT As System.Windows.Forms.Button
	Public WithEvents CMD_SAVE As System.Windows.Forms.Button
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    Public WithEvents CMD_CON_MEN As Button
    Friend WithEvents CON_MEN As ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As ToolStripMenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcTap))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_SEL_PIPE = New System.Windows.Forms.Button()
        Me.CMD_INFO = New System.Windows.Forms.Button()
        Me.UNIT_LST_LUS = New System.Windows.Forms.ComboBox()
        Me.DAT_L = New System.Windows.Forms.TextBox()
        Me.LST_FLOWEQ = New System.Windows.Forms.ComboBox()
        Me.LST_SIZE = New System.Windows.Forms.ComboBox()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_BASE = New System.Windows.Forms.Button()
        Me.UNIT_LST_VELUS = New System.Windows.Forms.ComboBox()
        Me.DAT_VEL = New System.Windows.Forms.TextBox()
        Me.DAT_FLOW = New System.Windows.Forms.TextBox()
        Me.DAT_SHAPE = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_EUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_QUS = New System.Windows.Forms.ComboBox()
        Me.DAT_D = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
        Me.DAT_T = New System.Windows.Forms.TextBox()
        Me.DAT_Z = New System.Windows.Forms.TextBox()
        Me.DAT_DP = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_DUS = New System.Windows.Forms.ComboBox()
        Me.DAT_Q = New System.Windows.Forms.TextBox()
        Me.DAT_P = New System.Windows.Forms.TextBox()
        Me.CALC_LBL_SHAPE = New System.Windows.Forms.Label()
        Me.CALC_LBL_Q = New System.Windows.Forms.Label()
        Me.CALC_LBL_DP = New System.Windows.Forms.Label()
        Me.CALC_LBL_D = New System.Windows.Forms.Label()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.FRM_EQUIV = New System.Windows.Forms.GroupBox()
        Me.LBL_FLOWEQ = New System.Windows.Forms.Label()
        Me.LBL_L = New System.Windows.Forms.Label()
        Me.LBL_SIZE = New System.Windows.Forms.Label()
        Me.FRM_CALC = New System.Windows.Forms.GroupBox()
        Me.LBL_FLOW = New System.Windows.Forms.Label()
        Me.LBL_VEL = New System.Windows.Forms.Label()
        Me.FRM_DATA = New System.Windows.Forms.GroupBox()
        Me.UNITS_P = New System.Windows.Forms.Label()
        Me.LBL_T = New System.Windows.Forms.Label()
        Me.LBL_Z = New System.Windows.Forms.Label()
        Me.LBL_P = New System.Windows.Forms.Label()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRM_EQUIV.SuspendLayout()
        Me.FRM_CALC.SuspendLayout()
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
        Me.CMD_HELP.Location = New System.Drawing.Point(377, 284)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(119, 25)
        Me.CMD_HELP.TabIndex = 22
        Me.CMD_HELP.Text = "&Help"
        Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
        Me.CMD_HELP.UseVisualStyleBackColor = False
        '
        'CMD_SEL_PIPE
        '
        Me.CMD_SEL_PIPE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_PIPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_PIPE.Location = New System.Drawing.Point(389, 20)
        Me.CMD_SEL_PIPE.Name = "CMD_SEL_PIPE"
        Me.CMD_SEL_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_PIPE.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_PIPE.TabIndex = 3
        Me.CMD_SEL_PIPE.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_PIPE, "Click To Display A Selection Screen")
        Me.CMD_SEL_PIPE.UseVisualStyleBackColor = False
        '
        'CMD_INFO
        '
        Me.CMD_INFO.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INFO.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INFO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INFO.Location = New System.Drawing.Point(579, 20)
        Me.CMD_INFO.Name = "CMD_INFO"
        Me.CMD_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INFO.Size = New System.Drawing.Size(13, 20)
        Me.CMD_INFO.TabIndex = 5
        Me.CMD_INFO.Text = "i"
        Me.TT.SetToolTip(Me.CMD_INFO, "Click To Display The Device Data")
        Me.CMD_INFO.UseVisualStyleBackColor = False
        '
        'UNIT_LST_LUS
        '
        Me.UNIT_LST_LUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_LUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_LUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_LUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_LUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_LUS.Location = New System.Drawing.Point(488, 44)
        Me.UNIT_LST_LUS.Name = "UNIT_LST_LUS"
        Me.UNIT_LST_LUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_LUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_LUS.TabIndex = 8
        Me.TT.SetToolTip(Me.UNIT_LST_LUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_L
        '
        Me.DAT_L.AcceptsReturn = True
        Me.DAT_L.BackColor = System.Drawing.Color.Yellow
        Me.DAT_L.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_L.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_L.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_L.Location = New System.Drawing.Point(404, 44)
        Me.DAT_L.MaxLength = 0
        Me.DAT_L.Multiline = True
        Me.DAT_L.Name = "DAT_L"
        Me.DAT_L.ReadOnly = True
        Me.DAT_L.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_L.Size = New System.Drawing.Size(81, 22)
        Me.DAT_L.TabIndex = 7
        Me.DAT_L.TabStop = False
        Me.TT.SetToolTip(Me.DAT_L, "Calculated Value")
        '
        'LST_FLOWEQ
        '
        Me.LST_FLOWEQ.BackColor = System.Drawing.SystemColors.Window
        Me.LST_FLOWEQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_FLOWEQ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_FLOWEQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_FLOWEQ.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_FLOWEQ.Location = New System.Drawing.Point(108, 20)
        Me.LST_FLOWEQ.Name = "LST_FLOWEQ"
        Me.LST_FLOWEQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_FLOWEQ.Size = New System.Drawing.Size(173, 22)
        Me.LST_FLOWEQ.TabIndex = 1
        Me.TT.SetToolTip(Me.LST_FLOWEQ, "Select An Item From The List")
        '
        'LST_SIZE
        '
        Me.LST_SIZE.BackColor = System.Drawing.SystemColors.Window
        Me.LST_SIZE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_SIZE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_SIZE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_SIZE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_SIZE.Location = New System.Drawing.Point(404, 20)
        Me.LST_SIZE.Name = "LST_SIZE"
        Me.LST_SIZE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_SIZE.Size = New System.Drawing.Size(173, 22)
        Me.LST_SIZE.TabIndex = 4
        Me.TT.SetToolTip(Me.LST_SIZE, "Select An Item From The List Or Click '?' To Display A Selection Screen")
        '
        'CMD_CLEAR
        '
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(254, 284)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(119, 25)
        Me.CMD_CLEAR.TabIndex = 21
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 312)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(119, 25)
        Me.CMD_CANCEL.TabIndex = 24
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
        Me.CMD_NOTE.Location = New System.Drawing.Point(500, 284)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(117, 25)
        Me.CMD_NOTE.TabIndex = 23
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
        Me.CMD_OPEN.Location = New System.Drawing.Point(131, 312)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(119, 25)
        Me.CMD_OPEN.TabIndex = 25
        Me.CMD_OPEN.Text = "&Open"
        Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
        Me.CMD_OPEN.UseVisualStyleBackColor = False
        '
        'CMD_BASE
        '
        Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BASE.Location = New System.Drawing.Point(131, 284)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(119, 25)
        Me.CMD_BASE.TabIndex = 20
        Me.CMD_BASE.Text = "&Base Conditions"
        Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
        Me.CMD_BASE.UseVisualStyleBackColor = False
        '
        'UNIT_LST_VELUS
        '
        Me.UNIT_LST_VELUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VELUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VELUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VELUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VELUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VELUS.Location = New System.Drawing.Point(488, 20)
        Me.UNIT_LST_VELUS.Name = "UNIT_LST_VELUS"
        Me.UNIT_LST_VELUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VELUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_VELUS.TabIndex = 4
        Me.TT.SetToolTip(Me.UNIT_LST_VELUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_VEL
        '
        Me.DAT_VEL.AcceptsReturn = True
        Me.DAT_VEL.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VEL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VEL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VEL.Location = New System.Drawing.Point(404, 20)
        Me.DAT_VEL.MaxLength = 0
        Me.DAT_VEL.Multiline = True
        Me.DAT_VEL.Name = "DAT_VEL"
        Me.DAT_VEL.ReadOnly = True
        Me.DAT_VEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VEL.Size = New System.Drawing.Size(81, 22)
        Me.DAT_VEL.TabIndex = 3
        Me.DAT_VEL.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VEL, "Calculated Value")
        '
        'DAT_FLOW
        '
        Me.DAT_FLOW.AcceptsReturn = True
        Me.DAT_FLOW.BackColor = System.Drawing.Color.Yellow
        Me.DAT_FLOW.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_FLOW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_FLOW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_FLOW.Location = New System.Drawing.Point(108, 20)
        Me.DAT_FLOW.MaxLength = 0
        Me.DAT_FLOW.Multiline = True
        Me.DAT_FLOW.Name = "DAT_FLOW"
        Me.DAT_FLOW.ReadOnly = True
        Me.DAT_FLOW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_FLOW.Size = New System.Drawing.Size(173, 22)
        Me.DAT_FLOW.TabIndex = 1
        Me.DAT_FLOW.TabStop = False
        Me.TT.SetToolTip(Me.DAT_FLOW, "Calculated Value")
        '
        'DAT_SHAPE
        '
        Me.DAT_SHAPE.AcceptsReturn = True
        Me.DAT_SHAPE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_SHAPE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SHAPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SHAPE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SHAPE.Location = New System.Drawing.Point(404, 68)
        Me.DAT_SHAPE.MaxLength = 0
        Me.DAT_SHAPE.Multiline = True
        Me.DAT_SHAPE.Name = "DAT_SHAPE"
        Me.DAT_SHAPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SHAPE.Size = New System.Drawing.Size(81, 22)
        Me.DAT_SHAPE.TabIndex = 20
        Me.TT.SetToolTip(Me.DAT_SHAPE, "Type A Value")
        '
        'UNIT_LST_EUS
        '
        Me.UNIT_LST_EUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_EUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_EUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_EUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_EUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_EUS.Location = New System.Drawing.Point(488, 68)
        Me.UNIT_LST_EUS.Name = "UNIT_LST_EUS"
        Me.UNIT_LST_EUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_EUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_EUS.TabIndex = 21
        Me.TT.SetToolTip(Me.UNIT_LST_EUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(192, 68)
        Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
        Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS.Sorted = True
        Me.UNIT_LST_PUS.TabIndex = 9
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_QUS
        '
        Me.UNIT_LST_QUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_QUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_QUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_QUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_QUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_QUS.Location = New System.Drawing.Point(192, 44)
        Me.UNIT_LST_QUS.Name = "UNIT_LST_QUS"
        Me.UNIT_LST_QUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_QUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_QUS.TabIndex = 6
        Me.TT.SetToolTip(Me.UNIT_LST_QUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_D
        '
        Me.DAT_D.AcceptsReturn = True
        Me.DAT_D.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_D.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_D.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_D.Location = New System.Drawing.Point(108, 20)
        Me.DAT_D.MaxLength = 0
        Me.DAT_D.Multiline = True
        Me.DAT_D.Name = "DAT_D"
        Me.DAT_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_D.Size = New System.Drawing.Size(81, 22)
        Me.DAT_D.TabIndex = 2
        Me.TT.SetToolTip(Me.DAT_D, "Type A Value")
        '
        'UNIT_LST_TUS
        '
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(488, 44)
        Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
        Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_TUS.TabIndex = 18
        Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_ZUS
        '
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(488, 20)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_ZUS.TabIndex = 15
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_T
        '
        Me.DAT_T.AcceptsReturn = True
        Me.DAT_T.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_T.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T.Location = New System.Drawing.Point(404, 44)
        Me.DAT_T.MaxLength = 0
        Me.DAT_T.Multiline = True
        Me.DAT_T.Name = "DAT_T"
        Me.DAT_T.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T.Size = New System.Drawing.Size(81, 22)
        Me.DAT_T.TabIndex = 17
        Me.TT.SetToolTip(Me.DAT_T, "Type A Value")
        '
        'DAT_Z
        '
        Me.DAT_Z.AcceptsReturn = True
        Me.DAT_Z.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z.Location = New System.Drawing.Point(404, 20)
        Me.DAT_Z.MaxLength = 0
        Me.DAT_Z.Multiline = True
        Me.DAT_Z.Name = "DAT_Z"
        Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Z.TabIndex = 14
        Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
        '
        'DAT_DP
        '
        Me.DAT_DP.AcceptsReturn = True
        Me.DAT_DP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_DP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DP.Location = New System.Drawing.Point(108, 92)
        Me.DAT_DP.MaxLength = 0
        Me.DAT_DP.Multiline = True
        Me.DAT_DP.Name = "DAT_DP"
        Me.DAT_DP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DP.Size = New System.Drawing.Size(81, 22)
        Me.DAT_DP.TabIndex = 11
        Me.TT.SetToolTip(Me.DAT_DP, "Type A Value")
        '
        'UNIT_LST_DUS
        '
        Me.UNIT_LST_DUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DUS.Location = New System.Drawing.Point(192, 20)
        Me.UNIT_LST_DUS.Name = "UNIT_LST_DUS"
        Me.UNIT_LST_DUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_DUS.TabIndex = 3
        Me.TT.SetToolTip(Me.UNIT_LST_DUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_Q
        '
        Me.DAT_Q.AcceptsReturn = True
        Me.DAT_Q.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Q.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q.Location = New System.Drawing.Point(108, 44)
        Me.DAT_Q.MaxLength = 0
        Me.DAT_Q.Multiline = True
        Me.DAT_Q.Name = "DAT_Q"
        Me.DAT_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Q.TabIndex = 5
        Me.TT.SetToolTip(Me.DAT_Q, "Type A Value")
        '
        'DAT_P
        '
        Me.DAT_P.AcceptsReturn = True
        Me.DAT_P.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_P.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_P.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_P.Location = New System.Drawing.Point(108, 68)
        Me.DAT_P.MaxLength = 0
        Me.DAT_P.Multiline = True
        Me.DAT_P.Name = "DAT_P"
        Me.DAT_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_P.Size = New System.Drawing.Size(81, 22)
        Me.DAT_P.TabIndex = 8
        Me.DAT_P.Text = " "
        Me.TT.SetToolTip(Me.DAT_P, "Type A Value")
        '
        'CALC_LBL_SHAPE
        '
        Me.CALC_LBL_SHAPE.AutoSize = True
        Me.CALC_LBL_SHAPE.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_SHAPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_SHAPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_SHAPE.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_SHAPE.Location = New System.Drawing.Point(308, 72)
        Me.CALC_LBL_SHAPE.Name = "CALC_LBL_SHAPE"
        Me.CALC_LBL_SHAPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_SHAPE.Size = New System.Drawing.Size(75, 14)
        Me.CALC_LBL_SHAPE.TabIndex = 19
        Me.CALC_LBL_SHAPE.Tag = "6"
        Me.CALC_LBL_SHAPE.Text = "Shape Factor:"
        Me.TT.SetToolTip(Me.CALC_LBL_SHAPE, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_Q
        '
        Me.CALC_LBL_Q.AutoSize = True
        Me.CALC_LBL_Q.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_Q.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_Q.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_Q.Location = New System.Drawing.Point(16, 48)
        Me.CALC_LBL_Q.Name = "CALC_LBL_Q"
        Me.CALC_LBL_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_Q.Size = New System.Drawing.Size(59, 14)
        Me.CALC_LBL_Q.TabIndex = 4
        Me.CALC_LBL_Q.Tag = "1"
        Me.CALC_LBL_Q.Text = "Flow Rate:"
        Me.TT.SetToolTip(Me.CALC_LBL_Q, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_DP
        '
        Me.CALC_LBL_DP.AutoSize = True
        Me.CALC_LBL_DP.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_DP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_DP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_DP.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_DP.Location = New System.Drawing.Point(16, 96)
        Me.CALC_LBL_DP.Name = "CALC_LBL_DP"
        Me.CALC_LBL_DP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_DP.Size = New System.Drawing.Size(80, 14)
        Me.CALC_LBL_DP.TabIndex = 10
        Me.CALC_LBL_DP.Tag = "3"
        Me.CALC_LBL_DP.Text = "Pressure Drop:"
        Me.TT.SetToolTip(Me.CALC_LBL_DP, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_D
        '
        Me.CALC_LBL_D.AutoSize = True
        Me.CALC_LBL_D.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_D.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_D.Location = New System.Drawing.Point(16, 24)
        Me.CALC_LBL_D.Name = "CALC_LBL_D"
        Me.CALC_LBL_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_D.Size = New System.Drawing.Size(72, 14)
        Me.CALC_LBL_D.TabIndex = 1
        Me.CALC_LBL_D.Tag = "0"
        Me.CALC_LBL_D.Text = "Tap Diameter:"
        Me.TT.SetToolTip(Me.CALC_LBL_D, "Click To Indicate As Calculated Item")
        '
        'CMD_CALC
        '
        Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 284)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(119, 25)
        Me.CMD_CALC.TabIndex = 19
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(377, 312)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(119, 25)
        Me.CMD_PRINT.TabIndex = 27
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(254, 312)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(119, 25)
        Me.CMD_SAVE.TabIndex = 26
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(500, 312)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(88, 25)
        Me.CMD_CLOSE.TabIndex = 28
        Me.CMD_CLOSE.Text = "&Close"
        Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(592, 312)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 29
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'FRM_EQUIV
        '
        Me.FRM_EQUIV.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_EQUIV.Controls.Add(Me.CMD_SEL_PIPE)
        Me.FRM_EQUIV.Controls.Add(Me.CMD_INFO)
        Me.FRM_EQUIV.Controls.Add(Me.UNIT_LST_LUS)
        Me.FRM_EQUIV.Controls.Add(Me.DAT_L)
        Me.FRM_EQUIV.Controls.Add(Me.LST_FLOWEQ)
        Me.FRM_EQUIV.Controls.Add(Me.LST_SIZE)
        Me.FRM_EQUIV.Controls.Add(Me.LBL_FLOWEQ)
        Me.FRM_EQUIV.Controls.Add(Me.LBL_L)
        Me.FRM_EQUIV.Controls.Add(Me.LBL_SIZE)
        Me.FRM_EQUIV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_EQUIV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_EQUIV.Location = New System.Drawing.Point(8, 196)
        Me.FRM_EQUIV.Name = "FRM_EQUIV"
        Me.FRM_EQUIV.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_EQUIV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_EQUIV.Size = New System.Drawing.Size(609, 81)
        Me.FRM_EQUIV.TabIndex = 2
        Me.FRM_EQUIV.TabStop = False
        Me.FRM_EQUIV.Text = "Equivalent Pipe..."
        '
        'LBL_FLOWEQ
        '
        Me.LBL_FLOWEQ.AutoSize = True
        Me.LBL_FLOWEQ.BackColor = System.Drawing.Color.Transparent
        Me.LBL_FLOWEQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_FLOWEQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_FLOWEQ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_FLOWEQ.Location = New System.Drawing.Point(16, 24)
        Me.LBL_FLOWEQ.Name = "LBL_FLOWEQ"
        Me.LBL_FLOWEQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_FLOWEQ.Size = New System.Drawing.Size(78, 14)
        Me.LBL_FLOWEQ.TabIndex = 0
        Me.LBL_FLOWEQ.Text = "Flow Equation:"
        '
        'LBL_L
        '
        Me.LBL_L.AutoSize = True
        Me.LBL_L.BackColor = System.Drawing.Color.Transparent
        Me.LBL_L.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_L.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_L.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_L.Location = New System.Drawing.Point(308, 48)
        Me.LBL_L.Name = "LBL_L"
        Me.LBL_L.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_L.Size = New System.Drawing.Size(66, 14)
        Me.LBL_L.TabIndex = 6
        Me.LBL_L.Text = "Pipe Length:"
        '
        'LBL_SIZE
        '
        Me.LBL_SIZE.AutoSize = True
        Me.LBL_SIZE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SIZE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SIZE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SIZE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SIZE.Location = New System.Drawing.Point(308, 24)
        Me.LBL_SIZE.Name = "LBL_SIZE"
        Me.LBL_SIZE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SIZE.Size = New System.Drawing.Size(54, 14)
        Me.LBL_SIZE.TabIndex = 2
        Me.LBL_SIZE.Text = "Pipe Size:"
        '
        'FRM_CALC
        '
        Me.FRM_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_CALC.Controls.Add(Me.UNIT_LST_VELUS)
        Me.FRM_CALC.Controls.Add(Me.DAT_VEL)
        Me.FRM_CALC.Controls.Add(Me.DAT_FLOW)
        Me.FRM_CALC.Controls.Add(Me.LBL_FLOW)
        Me.FRM_CALC.Controls.Add(Me.LBL_VEL)
        Me.FRM_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_CALC.Location = New System.Drawing.Point(8, 136)
        Me.FRM_CALC.Name = "FRM_CALC"
        Me.FRM_CALC.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_CALC.Size = New System.Drawing.Size(609, 57)
        Me.FRM_CALC.TabIndex = 1
        Me.FRM_CALC.TabStop = False
        Me.FRM_CALC.Text = "Calculated Values..."
        '
        'LBL_FLOW
        '
        Me.LBL_FLOW.AutoSize = True
        Me.LBL_FLOW.BackColor = System.Drawing.Color.Transparent
        Me.LBL_FLOW.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_FLOW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_FLOW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_FLOW.Location = New System.Drawing.Point(16, 24)
        Me.LBL_FLOW.Name = "LBL_FLOW"
        Me.LBL_FLOW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_FLOW.Size = New System.Drawing.Size(63, 14)
        Me.LBL_FLOW.TabIndex = 0
        Me.LBL_FLOW.Text = "Flow Mode:"
        '
        'LBL_VEL
        '
        Me.LBL_VEL.AutoSize = True
        Me.LBL_VEL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VEL.Location = New System.Drawing.Point(308, 24)
        Me.LBL_VEL.Name = "LBL_VEL"
        Me.LBL_VEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VEL.Size = New System.Drawing.Size(68, 14)
        Me.LBL_VEL.TabIndex = 2
        Me.LBL_VEL.Text = "Tap Velocity:"
        '
        'FRM_DATA
        '
        Me.FRM_DATA.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_DATA.Controls.Add(Me.DAT_SHAPE)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_EUS)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_QUS)
        Me.FRM_DATA.Controls.Add(Me.DAT_D)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_DATA.Controls.Add(Me.DAT_T)
        Me.FRM_DATA.Controls.Add(Me.DAT_Z)
        Me.FRM_DATA.Controls.Add(Me.DAT_DP)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_DUS)
        Me.FRM_DATA.Controls.Add(Me.DAT_Q)
        Me.FRM_DATA.Controls.Add(Me.DAT_P)
        Me.FRM_DATA.Controls.Add(Me.CALC_LBL_SHAPE)
        Me.FRM_DATA.Controls.Add(Me.UNITS_P)
        Me.FRM_DATA.Controls.Add(Me.LBL_T)
        Me.FRM_DATA.Controls.Add(Me.LBL_Z)
        Me.FRM_DATA.Controls.Add(Me.LBL_P)
        Me.FRM_DATA.Controls.Add(Me.CALC_LBL_Q)
        Me.FRM_DATA.Controls.Add(Me.CALC_LBL_DP)
        Me.FRM_DATA.Controls.Add(Me.CALC_LBL_D)
        Me.FRM_DATA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_DATA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_DATA.Location = New System.Drawing.Point(8, 4)
        Me.FRM_DATA.Name = "FRM_DATA"
        Me.FRM_DATA.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_DATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_DATA.Size = New System.Drawing.Size(609, 129)
        Me.FRM_DATA.TabIndex = 0
        Me.FRM_DATA.TabStop = False
        Me.FRM_DATA.Text = "Tap Data..."
        '
        'UNITS_P
        '
        Me.UNITS_P.AutoSize = True
        Me.UNITS_P.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_P.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_P.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_P.Location = New System.Drawing.Point(196, 96)
        Me.UNITS_P.Name = "UNITS_P"
        Me.UNITS_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_P.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_P.TabIndex = 12
        Me.UNITS_P.Text = "UNITS"
        '
        'LBL_T
        '
        Me.LBL_T.AutoSize = True
        Me.LBL_T.BackColor = System.Drawing.Color.Transparent
        Me.LBL_T.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_T.Location = New System.Drawing.Point(308, 48)
        Me.LBL_T.Name = "LBL_T"
        Me.LBL_T.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_T.Size = New System.Drawing.Size(76, 14)
        Me.LBL_T.TabIndex = 16
        Me.LBL_T.Text = "Flowing Temp:"
        '
        'LBL_Z
        '
        Me.LBL_Z.AutoSize = True
        Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z.Location = New System.Drawing.Point(308, 24)
        Me.LBL_Z.Name = "LBL_Z"
        Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
        Me.LBL_Z.TabIndex = 13
        Me.LBL_Z.Text = "Elevation:"
        '
        'LBL_P
        '
        Me.LBL_P.AutoSize = True
        Me.LBL_P.BackColor = System.Drawing.Color.Transparent
        Me.LBL_P.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_P.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_P.Location = New System.Drawing.Point(16, 72)
        Me.LBL_P.Name = "LBL_P"
        Me.LBL_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_P.Size = New System.Drawing.Size(77, 14)
        Me.LBL_P.TabIndex = 7
        Me.LBL_P.Text = "Line Pressure:"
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
        'CalcTap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(626, 356)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.FRM_EQUIV)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.CMD_BASE)
        Me.Controls.Add(Me.FRM_CALC)
        Me.Controls.Add(Me.FRM_DATA)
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
        Me.Name = "CalcTap"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Pipe Tap Values..."
        Me.FRM_EQUIV.ResumeLayout(False)
        Me.FRM_EQUIV.PerformLayout()
        Me.FRM_CALC.ResumeLayout(False)
        Me.FRM_CALC.PerformLayout()
        Me.FRM_DATA.ResumeLayout(False)
        Me.FRM_DATA.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
