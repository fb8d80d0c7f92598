<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MatchMeter
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		MdiParent = My.Forms.LantaNia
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
	Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents DAT_MAXVEL As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_VELUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_UPPER As System.Windows.Forms.TextBox
    Public WithEvents DAT_LOWER As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_DPUS As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_ZUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_Z As System.Windows.Forms.TextBox
    Public WithEvents LST_TYPE As System.Windows.Forms.ComboBox
    Public WithEvents CMD_ALL As System.Windows.Forms.Button
    Public WithEvents DAT_DP As System.Windows.Forms.TextBox
    Public WithEvents LST_MANUF As System.Windows.Forms.ComboBox
    Public WithEvents CMD_MATCH As System.Windows.Forms.Button
    Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_MAXQ As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_QUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_P As System.Windows.Forms.TextBox
    Public WithEvents LBL_MAXVEL As System.Windows.Forms.Label
    Public WithEvents LBL_PCAP2 As System.Windows.Forms.Label
    Public WithEvents LBL_PCAP1 As System.Windows.Forms.Label
    Public WithEvents LBL_UPPER As System.Windows.Forms.Label
    Public WithEvents LBL_LOWER As System.Windows.Forms.Label
    Public WithEvents LBL_Z As System.Windows.Forms.Label
    Public WithEvents LBL_DP As System.Windows.Forms.Label
    Public WithEvents LBL_TYPE As System.Windows.Forms.Label
    Public WithEvents LBL_MANUF As System.Windows.Forms.Label
    Public WithEvents LBL_P As System.Windows.Forms.Label
    Public WithEvents LBL_MAXQ As System.Windows.Forms.Label
    Public WithEvents CMD_BASE As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MatchMeter))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.DAT_MAXVEL = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_VELUS = New System.Windows.Forms.ComboBox()
        Me.DAT_UPPER = New System.Windows.Forms.TextBox()
        Me.DAT_LOWER = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_DPUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
        Me.DAT_Z = New System.Windows.Forms.TextBox()
        Me.LST_TYPE = New System.Windows.Forms.ComboBox()
        Me.CMD_ALL = New System.Windows.Forms.Button()
        Me.DAT_DP = New System.Windows.Forms.TextBox()
        Me.LST_MANUF = New System.Windows.Forms.ComboBox()
        Me.CMD_MATCH = New System.Windows.Forms.Button()
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
        Me.DAT_MAXQ = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_QUS = New System.Windows.Forms.ComboBox()
        Me.DAT_P = New System.Windows.Forms.TextBox()
        Me.CMD_BASE = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.GRD = New System.Windows.Forms.DataGridView()
        Me.LBL_MAXVEL = New System.Windows.Forms.Label()
        Me.LBL_PCAP2 = New System.Windows.Forms.Label()
        Me.LBL_PCAP1 = New System.Windows.Forms.Label()
        Me.LBL_UPPER = New System.Windows.Forms.Label()
        Me.LBL_LOWER = New System.Windows.Forms.Label()
        Me.LBL_Z = New System.Windows.Forms.Label()
        Me.LBL_DP = New System.Windows.Forms.Label()
        Me.LBL_P = New System.Windows.Forms.Label()
        Me.LBL_MAXQ = New System.Windows.Forms.Label()
        Me.LBL_TYPE = New System.Windows.Forms.Label()
        Me.LBL_MANUF = New System.Windows.Forms.Label()
        Me.FRM_METER = New System.Windows.Forms.GroupBox()
        Me.FRM_OPDATA = New System.Windows.Forms.GroupBox()
        Me.FRM_GRD = New System.Windows.Forms.GroupBox()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.GRD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FRM_METER.SuspendLayout()
        Me.FRM_OPDATA.SuspendLayout()
        Me.FRM_GRD.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_SAVE
        '
        Me.CMD_SAVE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SAVE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SAVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SAVE.Location = New System.Drawing.Point(286, 468)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(135, 25)
        Me.CMD_SAVE.TabIndex = 9
        Me.CMD_SAVE.Text = "&Save"
        Me.TT.SetToolTip(Me.CMD_SAVE, "Click To Save The Current Data To A File")
        Me.CMD_SAVE.UseVisualStyleBackColor = False
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(147, 468)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(135, 25)
        Me.CMD_OPEN.TabIndex = 8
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
        Me.CMD_NOTE.Location = New System.Drawing.Point(530, 440)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(171, 25)
        Me.CMD_NOTE.TabIndex = 6
        Me.CMD_NOTE.Text = "No&tes"
        Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
        Me.CMD_NOTE.UseVisualStyleBackColor = False
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(356, 440)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(170, 25)
        Me.CMD_HELP.TabIndex = 5
        Me.CMD_HELP.Text = "&Help"
        Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
        Me.CMD_HELP.UseVisualStyleBackColor = False
        '
        'CMD_CANCEL
        '
        Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 468)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(135, 25)
        Me.CMD_CANCEL.TabIndex = 7
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'CMD_CLEAR
        '
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(182, 440)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(170, 25)
        Me.CMD_CLEAR.TabIndex = 4
        Me.CMD_CLEAR.Text = "Clea&r"
        Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
        Me.CMD_CLEAR.UseVisualStyleBackColor = False
        '
        'DAT_MAXVEL
        '
        Me.DAT_MAXVEL.AcceptsReturn = True
        Me.DAT_MAXVEL.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_MAXVEL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAXVEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAXVEL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAXVEL.Location = New System.Drawing.Point(164, 92)
        Me.DAT_MAXVEL.MaxLength = 0
        Me.DAT_MAXVEL.Multiline = True
        Me.DAT_MAXVEL.Name = "DAT_MAXVEL"
        Me.DAT_MAXVEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAXVEL.Size = New System.Drawing.Size(81, 22)
        Me.DAT_MAXVEL.TabIndex = 10
        Me.TT.SetToolTip(Me.DAT_MAXVEL, "Type A Value")
        '
        'UNIT_LST_VELUS
        '
        Me.UNIT_LST_VELUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VELUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VELUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VELUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VELUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VELUS.Location = New System.Drawing.Point(248, 92)
        Me.UNIT_LST_VELUS.Name = "UNIT_LST_VELUS"
        Me.UNIT_LST_VELUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VELUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_VELUS.Sorted = True
        Me.UNIT_LST_VELUS.TabIndex = 11
        Me.TT.SetToolTip(Me.UNIT_LST_VELUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_UPPER
        '
        Me.DAT_UPPER.AcceptsReturn = True
        Me.DAT_UPPER.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_UPPER.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_UPPER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_UPPER.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_UPPER.Location = New System.Drawing.Point(492, 68)
        Me.DAT_UPPER.MaxLength = 0
        Me.DAT_UPPER.Multiline = True
        Me.DAT_UPPER.Name = "DAT_UPPER"
        Me.DAT_UPPER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_UPPER.Size = New System.Drawing.Size(81, 22)
        Me.DAT_UPPER.TabIndex = 19
        Me.TT.SetToolTip(Me.DAT_UPPER, "Type A Value")
        '
        'DAT_LOWER
        '
        Me.DAT_LOWER.AcceptsReturn = True
        Me.DAT_LOWER.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LOWER.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_LOWER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LOWER.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LOWER.Location = New System.Drawing.Point(492, 44)
        Me.DAT_LOWER.MaxLength = 0
        Me.DAT_LOWER.Multiline = True
        Me.DAT_LOWER.Name = "DAT_LOWER"
        Me.DAT_LOWER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LOWER.Size = New System.Drawing.Size(81, 22)
        Me.DAT_LOWER.TabIndex = 16
        Me.TT.SetToolTip(Me.DAT_LOWER, "Type A Value")
        '
        'UNIT_LST_DPUS
        '
        Me.UNIT_LST_DPUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DPUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DPUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DPUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DPUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DPUS.Location = New System.Drawing.Point(248, 68)
        Me.UNIT_LST_DPUS.Name = "UNIT_LST_DPUS"
        Me.UNIT_LST_DPUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DPUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_DPUS.Sorted = True
        Me.UNIT_LST_DPUS.TabIndex = 8
        Me.TT.SetToolTip(Me.UNIT_LST_DPUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_ZUS
        '
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(576, 20)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_ZUS.TabIndex = 14
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_Z
        '
        Me.DAT_Z.AcceptsReturn = True
        Me.DAT_Z.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z.Location = New System.Drawing.Point(492, 20)
        Me.DAT_Z.MaxLength = 0
        Me.DAT_Z.Multiline = True
        Me.DAT_Z.Name = "DAT_Z"
        Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Z.TabIndex = 13
        Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
        '
        'LST_TYPE
        '
        Me.LST_TYPE.BackColor = System.Drawing.SystemColors.Window
        Me.LST_TYPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_TYPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_TYPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_TYPE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_TYPE.Location = New System.Drawing.Point(108, 20)
        Me.LST_TYPE.Name = "LST_TYPE"
        Me.LST_TYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_TYPE.Size = New System.Drawing.Size(565, 22)
        Me.LST_TYPE.TabIndex = 2
        Me.TT.SetToolTip(Me.LST_TYPE, "Select An Item From The List")
        '
        'CMD_ALL
        '
        Me.CMD_ALL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_ALL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ALL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ALL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ALL.Location = New System.Drawing.Point(349, 20)
        Me.CMD_ALL.Name = "CMD_ALL"
        Me.CMD_ALL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ALL.Size = New System.Drawing.Size(328, 25)
        Me.CMD_ALL.TabIndex = 1
        Me.CMD_ALL.Text = "List &All Meters"
        Me.TT.SetToolTip(Me.CMD_ALL, "Click To Display All Meters Associated With The Selected Type & Manufacturer")
        Me.CMD_ALL.UseVisualStyleBackColor = False
        '
        'DAT_DP
        '
        Me.DAT_DP.AcceptsReturn = True
        Me.DAT_DP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_DP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DP.Location = New System.Drawing.Point(164, 68)
        Me.DAT_DP.MaxLength = 0
        Me.DAT_DP.Multiline = True
        Me.DAT_DP.Name = "DAT_DP"
        Me.DAT_DP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DP.Size = New System.Drawing.Size(81, 22)
        Me.DAT_DP.TabIndex = 7
        Me.TT.SetToolTip(Me.DAT_DP, "Type A Value")
        '
        'LST_MANUF
        '
        Me.LST_MANUF.BackColor = System.Drawing.SystemColors.Window
        Me.LST_MANUF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_MANUF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_MANUF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_MANUF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_MANUF.Location = New System.Drawing.Point(108, 44)
        Me.LST_MANUF.Name = "LST_MANUF"
        Me.LST_MANUF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_MANUF.Size = New System.Drawing.Size(565, 22)
        Me.LST_MANUF.TabIndex = 4
        Me.TT.SetToolTip(Me.LST_MANUF, "Select An Item From The List")
        '
        'CMD_MATCH
        '
        Me.CMD_MATCH.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_MATCH.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_MATCH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_MATCH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_MATCH.Location = New System.Drawing.Point(16, 20)
        Me.CMD_MATCH.Name = "CMD_MATCH"
        Me.CMD_MATCH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_MATCH.Size = New System.Drawing.Size(329, 25)
        Me.CMD_MATCH.TabIndex = 0
        Me.CMD_MATCH.Text = "List &Matching Meters"
        Me.TT.SetToolTip(Me.CMD_MATCH, "Click To Display The Matching Meters")
        Me.CMD_MATCH.UseVisualStyleBackColor = False
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(248, 44)
        Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
        Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS.Sorted = True
        Me.UNIT_LST_PUS.TabIndex = 5
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_MAXQ
        '
        Me.DAT_MAXQ.AcceptsReturn = True
        Me.DAT_MAXQ.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_MAXQ.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAXQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAXQ.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAXQ.Location = New System.Drawing.Point(164, 20)
        Me.DAT_MAXQ.MaxLength = 0
        Me.DAT_MAXQ.Multiline = True
        Me.DAT_MAXQ.Name = "DAT_MAXQ"
        Me.DAT_MAXQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAXQ.Size = New System.Drawing.Size(81, 22)
        Me.DAT_MAXQ.TabIndex = 1
        Me.DAT_MAXQ.Text = " "
        Me.TT.SetToolTip(Me.DAT_MAXQ, "Type A Value")
        '
        'UNIT_LST_QUS
        '
        Me.UNIT_LST_QUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_QUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_QUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_QUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_QUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_QUS.Location = New System.Drawing.Point(248, 20)
        Me.UNIT_LST_QUS.Name = "UNIT_LST_QUS"
        Me.UNIT_LST_QUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_QUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_QUS.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_QUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_P
        '
        Me.DAT_P.AcceptsReturn = True
        Me.DAT_P.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_P.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_P.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_P.Location = New System.Drawing.Point(164, 44)
        Me.DAT_P.MaxLength = 0
        Me.DAT_P.Multiline = True
        Me.DAT_P.Name = "DAT_P"
        Me.DAT_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_P.Size = New System.Drawing.Size(81, 22)
        Me.DAT_P.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_P, "Type A Value")
        '
        'CMD_BASE
        '
        Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BASE.Location = New System.Drawing.Point(8, 440)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(170, 25)
        Me.CMD_BASE.TabIndex = 3
        Me.CMD_BASE.Text = "&Base Conditions"
        Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
        Me.CMD_BASE.UseVisualStyleBackColor = False
        '
        'CMD_PRINT
        '
        Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PRINT.Location = New System.Drawing.Point(425, 468)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(135, 25)
        Me.CMD_PRINT.TabIndex = 10
        Me.CMD_PRINT.Text = "&Print"
        Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print The Current Data & Results")
        Me.CMD_PRINT.UseVisualStyleBackColor = False
        '
        'CMD_CLOSE
        '
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(564, 468)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(108, 25)
        Me.CMD_CLOSE.TabIndex = 11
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
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(676, 468)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 12
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'GRD
        '
        Me.GRD.AllowUserToAddRows = False
        Me.GRD.AllowUserToDeleteRows = False
        Me.GRD.AllowUserToResizeRows = False
        Me.GRD.BackgroundColor = System.Drawing.SystemColors.Window
        Me.GRD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GRD.ColumnHeadersHeight = 22
        Me.GRD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GRD.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GRD.Location = New System.Drawing.Point(16, 56)
        Me.GRD.MultiSelect = False
        Me.GRD.Name = "GRD"
        Me.GRD.RowHeadersVisible = False
        Me.GRD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GRD.Size = New System.Drawing.Size(661, 143)
        Me.GRD.StandardTab = True
        Me.GRD.TabIndex = 2
        '
        'LBL_MAXVEL
        '
        Me.LBL_MAXVEL.AutoSize = True
        Me.LBL_MAXVEL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXVEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXVEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXVEL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_MAXVEL.Location = New System.Drawing.Point(16, 96)
        Me.LBL_MAXVEL.Name = "LBL_MAXVEL"
        Me.LBL_MAXVEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXVEL.Size = New System.Drawing.Size(95, 14)
        Me.LBL_MAXVEL.TabIndex = 9
        Me.LBL_MAXVEL.Text = "Maximum Velocity:"
        '
        'LBL_PCAP2
        '
        Me.LBL_PCAP2.AutoSize = True
        Me.LBL_PCAP2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PCAP2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PCAP2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PCAP2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PCAP2.Location = New System.Drawing.Point(580, 72)
        Me.LBL_PCAP2.Name = "LBL_PCAP2"
        Me.LBL_PCAP2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PCAP2.Size = New System.Drawing.Size(62, 14)
        Me.LBL_PCAP2.TabIndex = 20
        Me.LBL_PCAP2.Text = "% Capacity"
        '
        'LBL_PCAP1
        '
        Me.LBL_PCAP1.AutoSize = True
        Me.LBL_PCAP1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PCAP1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PCAP1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PCAP1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PCAP1.Location = New System.Drawing.Point(580, 48)
        Me.LBL_PCAP1.Name = "LBL_PCAP1"
        Me.LBL_PCAP1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PCAP1.Size = New System.Drawing.Size(62, 14)
        Me.LBL_PCAP1.TabIndex = 17
        Me.LBL_PCAP1.Text = "% Capacity"
        '
        'LBL_UPPER
        '
        Me.LBL_UPPER.AutoSize = True
        Me.LBL_UPPER.BackColor = System.Drawing.Color.Transparent
        Me.LBL_UPPER.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_UPPER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_UPPER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_UPPER.Location = New System.Drawing.Point(376, 72)
        Me.LBL_UPPER.Name = "LBL_UPPER"
        Me.LBL_UPPER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_UPPER.Size = New System.Drawing.Size(95, 14)
        Me.LBL_UPPER.TabIndex = 18
        Me.LBL_UPPER.Text = "Upper Match Limit:"
        '
        'LBL_LOWER
        '
        Me.LBL_LOWER.AutoSize = True
        Me.LBL_LOWER.BackColor = System.Drawing.Color.Transparent
        Me.LBL_LOWER.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LOWER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_LOWER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_LOWER.Location = New System.Drawing.Point(376, 48)
        Me.LBL_LOWER.Name = "LBL_LOWER"
        Me.LBL_LOWER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LOWER.Size = New System.Drawing.Size(98, 14)
        Me.LBL_LOWER.TabIndex = 15
        Me.LBL_LOWER.Text = "Lower Match Limit:"
        '
        'LBL_Z
        '
        Me.LBL_Z.AutoSize = True
        Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z.Location = New System.Drawing.Point(376, 24)
        Me.LBL_Z.Name = "LBL_Z"
        Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
        Me.LBL_Z.TabIndex = 12
        Me.LBL_Z.Text = "Elevation:"
        '
        'LBL_DP
        '
        Me.LBL_DP.AutoSize = True
        Me.LBL_DP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_DP.Location = New System.Drawing.Point(16, 72)
        Me.LBL_DP.Name = "LBL_DP"
        Me.LBL_DP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DP.Size = New System.Drawing.Size(109, 14)
        Me.LBL_DP.TabIndex = 6
        Me.LBL_DP.Text = "Differential Pressure:"
        '
        'LBL_P
        '
        Me.LBL_P.AutoSize = True
        Me.LBL_P.BackColor = System.Drawing.Color.Transparent
        Me.LBL_P.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_P.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_P.Location = New System.Drawing.Point(16, 48)
        Me.LBL_P.Name = "LBL_P"
        Me.LBL_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_P.Size = New System.Drawing.Size(84, 14)
        Me.LBL_P.TabIndex = 3
        Me.LBL_P.Text = "Meter Pressure:"
        '
        'LBL_MAXQ
        '
        Me.LBL_MAXQ.AutoSize = True
        Me.LBL_MAXQ.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXQ.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_MAXQ.Location = New System.Drawing.Point(16, 24)
        Me.LBL_MAXQ.Name = "LBL_MAXQ"
        Me.LBL_MAXQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXQ.Size = New System.Drawing.Size(106, 14)
        Me.LBL_MAXQ.TabIndex = 0
        Me.LBL_MAXQ.Text = "Maximum Flow Rate:"
        '
        'LBL_TYPE
        '
        Me.LBL_TYPE.AutoSize = True
        Me.LBL_TYPE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TYPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TYPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TYPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TYPE.Location = New System.Drawing.Point(16, 24)
        Me.LBL_TYPE.Name = "LBL_TYPE"
        Me.LBL_TYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TYPE.Size = New System.Drawing.Size(63, 14)
        Me.LBL_TYPE.TabIndex = 1
        Me.LBL_TYPE.Text = "Meter Type:"
        '
        'LBL_MANUF
        '
        Me.LBL_MANUF.AutoSize = True
        Me.LBL_MANUF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MANUF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MANUF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MANUF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MANUF.Location = New System.Drawing.Point(16, 48)
        Me.LBL_MANUF.Name = "LBL_MANUF"
        Me.LBL_MANUF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MANUF.Size = New System.Drawing.Size(75, 14)
        Me.LBL_MANUF.TabIndex = 3
        Me.LBL_MANUF.Text = "Manufacturer:"
        '
        'FRM_METER
        '
        Me.FRM_METER.Controls.Add(Me.LST_TYPE)
        Me.FRM_METER.Controls.Add(Me.LST_MANUF)
        Me.FRM_METER.Controls.Add(Me.LBL_TYPE)
        Me.FRM_METER.Controls.Add(Me.LBL_MANUF)
        Me.FRM_METER.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_METER.Location = New System.Drawing.Point(8, 4)
        Me.FRM_METER.Name = "FRM_METER"
        Me.FRM_METER.Size = New System.Drawing.Size(693, 81)
        Me.FRM_METER.TabIndex = 0
        Me.FRM_METER.TabStop = False
        Me.FRM_METER.Text = "Meter Data..."
        '
        'FRM_OPDATA
        '
        Me.FRM_OPDATA.Controls.Add(Me.DAT_MAXVEL)
        Me.FRM_OPDATA.Controls.Add(Me.UNIT_LST_VELUS)
        Me.FRM_OPDATA.Controls.Add(Me.DAT_UPPER)
        Me.FRM_OPDATA.Controls.Add(Me.DAT_LOWER)
        Me.FRM_OPDATA.Controls.Add(Me.UNIT_LST_DPUS)
        Me.FRM_OPDATA.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_OPDATA.Controls.Add(Me.DAT_Z)
        Me.FRM_OPDATA.Controls.Add(Me.DAT_DP)
        Me.FRM_OPDATA.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_OPDATA.Controls.Add(Me.DAT_MAXQ)
        Me.FRM_OPDATA.Controls.Add(Me.UNIT_LST_QUS)
        Me.FRM_OPDATA.Controls.Add(Me.DAT_P)
        Me.FRM_OPDATA.Controls.Add(Me.LBL_MAXVEL)
        Me.FRM_OPDATA.Controls.Add(Me.LBL_PCAP2)
        Me.FRM_OPDATA.Controls.Add(Me.LBL_PCAP1)
        Me.FRM_OPDATA.Controls.Add(Me.LBL_UPPER)
        Me.FRM_OPDATA.Controls.Add(Me.LBL_LOWER)
        Me.FRM_OPDATA.Controls.Add(Me.LBL_Z)
        Me.FRM_OPDATA.Controls.Add(Me.LBL_DP)
        Me.FRM_OPDATA.Controls.Add(Me.LBL_P)
        Me.FRM_OPDATA.Controls.Add(Me.LBL_MAXQ)
        Me.FRM_OPDATA.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_OPDATA.Location = New System.Drawing.Point(8, 88)
        Me.FRM_OPDATA.Name = "FRM_OPDATA"
        Me.FRM_OPDATA.Size = New System.Drawing.Size(693, 129)
        Me.FRM_OPDATA.TabIndex = 1
        Me.FRM_OPDATA.TabStop = False
        Me.FRM_OPDATA.Text = "Target Operating Data..."
        '
        'FRM_GRD
        '
        Me.FRM_GRD.Controls.Add(Me.GRD)
        Me.FRM_GRD.Controls.Add(Me.CMD_ALL)
        Me.FRM_GRD.Controls.Add(Me.CMD_MATCH)
        Me.FRM_GRD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_GRD.Location = New System.Drawing.Point(8, 220)
        Me.FRM_GRD.Name = "FRM_GRD"
        Me.FRM_GRD.Size = New System.Drawing.Size(693, 213)
        Me.FRM_GRD.TabIndex = 2
        Me.FRM_GRD.TabStop = False
        Me.FRM_GRD.Text = "Results..."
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
        'MatchMeter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(710, 511)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.FRM_GRD)
        Me.Controls.Add(Me.FRM_OPDATA)
        Me.Controls.Add(Me.FRM_METER)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_BASE)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(22, 72)
        Me.MaximizeBox = False
        Me.Name = "MatchMeter"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Meter MatchMaker Specifications..."
        CType(Me.GRD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FRM_METER.ResumeLayout(False)
        Me.FRM_METER.PerformLayout()
        Me.FRM_OPDATA.ResumeLayout(False)
        Me.FRM_OPDATA.PerformLayout()
        Me.FRM_GRD.ResumeLayout(False)
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GRD As DataGridView
    Friend WithEvents FRM_METER As GroupBox
    Friend WithEvents FRM_OPDATA As GroupBox
    Friend WithEvents FRM_GRD As GroupBox
    Public WithEvents CMD_CON_MEN As Button
    Friend WithEvents CON_MEN As ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As ToolStripMenuItem
#End Region
End Class
