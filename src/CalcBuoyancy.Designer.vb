<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcBuoyancy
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
	Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents CMD_NOTE As System.Windows.Forms.Button
	Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents DAT_LST_SG As System.Windows.Forms.ComboBox
    Public WithEvents LBL_SG As System.Windows.Forms.Label
    Public WithEvents FRM_2 As System.Windows.Forms.GroupBox
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
    Public WithEvents CMD_SEL_PIPE As System.Windows.Forms.Button
    Public WithEvents CMD_PIPE_INFO As System.Windows.Forms.Button
    Public WithEvents CMD_SEL_DEN As System.Windows.Forms.Button
    Public WithEvents DAT_DEN As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_DENUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_LST_OD As System.Windows.Forms.ComboBox
    Public WithEvents DAT_THICK As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_DUS As System.Windows.Forms.ComboBox
    Public WithEvents LBL_DEN As System.Windows.Forms.Label
    Public WithEvents UNITS_THICK As System.Windows.Forms.Label
    Public WithEvents LBL_OD As System.Windows.Forms.Label
    Public WithEvents LBL_THICK As System.Windows.Forms.Label
    Public WithEvents FRM_1 As System.Windows.Forms.GroupBox
    Public WithEvents UNIT_LST_WTUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_20B As System.Windows.Forms.TextBox
    Public WithEvents DAT_10B As System.Windows.Forms.TextBox
    Public WithEvents DAT_NOB As System.Windows.Forms.TextBox
    Public WithEvents DAT_NETB As System.Windows.Forms.TextBox
    Public WithEvents DAT_PWT As System.Windows.Forms.TextBox
    Public WithEvents LBL_ADD As System.Windows.Forms.Label
    Public WithEvents LBL_20B As System.Windows.Forms.Label
    Public WithEvents LBL_10B As System.Windows.Forms.Label
    Public WithEvents LBL_NOB As System.Windows.Forms.Label
    Public WithEvents LBL_NETB As System.Windows.Forms.Label
    Public WithEvents LBL_PWT As System.Windows.Forms.Label
    Public WithEvents FRM_3 As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcBuoyancy))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.DAT_LST_SG = New System.Windows.Forms.ComboBox()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.CMD_SEL_PIPE = New System.Windows.Forms.Button()
        Me.CMD_PIPE_INFO = New System.Windows.Forms.Button()
        Me.CMD_SEL_DEN = New System.Windows.Forms.Button()
        Me.DAT_DEN = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_DENUS = New System.Windows.Forms.ComboBox()
        Me.DAT_LST_OD = New System.Windows.Forms.ComboBox()
        Me.DAT_THICK = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_DUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_WTUS = New System.Windows.Forms.ComboBox()
        Me.DAT_20B = New System.Windows.Forms.TextBox()
        Me.DAT_10B = New System.Windows.Forms.TextBox()
        Me.DAT_NOB = New System.Windows.Forms.TextBox()
        Me.DAT_NETB = New System.Windows.Forms.TextBox()
        Me.DAT_PWT = New System.Windows.Forms.TextBox()
        Me.FRM_2 = New System.Windows.Forms.GroupBox()
        Me.LBL_SG = New System.Windows.Forms.Label()
        Me.FRM_1 = New System.Windows.Forms.GroupBox()
        Me.LBL_DEN = New System.Windows.Forms.Label()
        Me.UNITS_THICK = New System.Windows.Forms.Label()
        Me.LBL_OD = New System.Windows.Forms.Label()
        Me.LBL_THICK = New System.Windows.Forms.Label()
        Me.FRM_3 = New System.Windows.Forms.GroupBox()
        Me.LBL_ADD = New System.Windows.Forms.Label()
        Me.LBL_20B = New System.Windows.Forms.Label()
        Me.LBL_10B = New System.Windows.Forms.Label()
        Me.LBL_NOB = New System.Windows.Forms.Label()
        Me.LBL_NETB = New System.Windows.Forms.Label()
        Me.LBL_PWT = New System.Windows.Forms.Label()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRM_2.SuspendLayout()
        Me.FRM_1.SuspendLayout()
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
        Me.CMD_HELP.Location = New System.Drawing.Point(382, 280)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(183, 25)
        Me.CMD_HELP.TabIndex = 11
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
        Me.CMD_CLEAR.Location = New System.Drawing.Point(195, 280)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(183, 25)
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 308)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(146, 25)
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
        Me.CMD_NOTE.Location = New System.Drawing.Point(569, 280)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(184, 25)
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
        Me.CMD_OPEN.Location = New System.Drawing.Point(158, 308)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(146, 25)
        Me.CMD_OPEN.TabIndex = 14
        Me.CMD_OPEN.Text = "&Open"
        Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
        Me.CMD_OPEN.UseVisualStyleBackColor = False
        '
        'DAT_LST_SG
        '
        Me.DAT_LST_SG.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_SG.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_SG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_SG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_SG.Location = New System.Drawing.Point(316, 20)
        Me.DAT_LST_SG.Name = "DAT_LST_SG"
        Me.DAT_LST_SG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_SG.Size = New System.Drawing.Size(413, 22)
        Me.DAT_LST_SG.TabIndex = 1
        Me.DAT_LST_SG.Text = "DAT_LST"
        Me.TT.SetToolTip(Me.DAT_LST_SG, "Type A Value Or Select An Item From The List")
        '
        'CMD_CLOSE
        '
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(608, 308)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(116, 25)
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(308, 308)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(146, 25)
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(458, 308)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(146, 25)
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
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 280)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(183, 25)
        Me.CMD_CALC.TabIndex = 9
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        '
        'CMD_SEL_PIPE
        '
        Me.CMD_SEL_PIPE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_PIPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_PIPE.Location = New System.Drawing.Point(125, 20)
        Me.CMD_SEL_PIPE.Name = "CMD_SEL_PIPE"
        Me.CMD_SEL_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_PIPE.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_PIPE.TabIndex = 1
        Me.CMD_SEL_PIPE.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_PIPE, "Click To Display A Selection Screen")
        Me.CMD_SEL_PIPE.UseVisualStyleBackColor = False
        '
        'CMD_PIPE_INFO
        '
        Me.CMD_PIPE_INFO.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PIPE_INFO.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PIPE_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PIPE_INFO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PIPE_INFO.Location = New System.Drawing.Point(411, 20)
        Me.CMD_PIPE_INFO.Name = "CMD_PIPE_INFO"
        Me.CMD_PIPE_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PIPE_INFO.Size = New System.Drawing.Size(13, 20)
        Me.CMD_PIPE_INFO.TabIndex = 4
        Me.CMD_PIPE_INFO.Text = "i"
        Me.TT.SetToolTip(Me.CMD_PIPE_INFO, "Click To Display The Device Data")
        Me.CMD_PIPE_INFO.UseVisualStyleBackColor = False
        '
        'CMD_SEL_DEN
        '
        Me.CMD_SEL_DEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_DEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_DEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_DEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_DEN.Location = New System.Drawing.Point(544, 20)
        Me.CMD_SEL_DEN.Name = "CMD_SEL_DEN"
        Me.CMD_SEL_DEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_DEN.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_DEN.TabIndex = 9
        Me.CMD_SEL_DEN.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_DEN, "Click To Display A Selection Screen")
        Me.CMD_SEL_DEN.UseVisualStyleBackColor = False
        '
        'DAT_DEN
        '
        Me.DAT_DEN.AcceptsReturn = True
        Me.DAT_DEN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_DEN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DEN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DEN.Location = New System.Drawing.Point(560, 20)
        Me.DAT_DEN.MaxLength = 0
        Me.DAT_DEN.Multiline = True
        Me.DAT_DEN.Name = "DAT_DEN"
        Me.DAT_DEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DEN.Size = New System.Drawing.Size(73, 22)
        Me.DAT_DEN.TabIndex = 10
        Me.TT.SetToolTip(Me.DAT_DEN, "Type A Value Or Click '?' To Display A Selection Screen")
        '
        'UNIT_LST_DENUS
        '
        Me.UNIT_LST_DENUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DENUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DENUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DENUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DENUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DENUS.Location = New System.Drawing.Point(636, 20)
        Me.UNIT_LST_DENUS.Name = "UNIT_LST_DENUS"
        Me.UNIT_LST_DENUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DENUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_DENUS.TabIndex = 11
        Me.TT.SetToolTip(Me.UNIT_LST_DENUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_LST_OD
        '
        Me.DAT_LST_OD.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_OD.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_OD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_OD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_OD.Location = New System.Drawing.Point(140, 20)
        Me.DAT_LST_OD.Name = "DAT_LST_OD"
        Me.DAT_LST_OD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_OD.Size = New System.Drawing.Size(174, 22)
        Me.DAT_LST_OD.TabIndex = 2
        Me.DAT_LST_OD.Text = "LST"
        Me.TT.SetToolTip(Me.DAT_LST_OD, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection " &
        "Screen")
        '
        'DAT_THICK
        '
        Me.DAT_THICK.AcceptsReturn = True
        Me.DAT_THICK.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_THICK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_THICK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_THICK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_THICK.Location = New System.Drawing.Point(140, 44)
        Me.DAT_THICK.MaxLength = 0
        Me.DAT_THICK.Multiline = True
        Me.DAT_THICK.Name = "DAT_THICK"
        Me.DAT_THICK.ReadOnly = True
        Me.DAT_THICK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_THICK.Size = New System.Drawing.Size(174, 22)
        Me.DAT_THICK.TabIndex = 6
        Me.TT.SetToolTip(Me.DAT_THICK, "Type A Value")
        '
        'UNIT_LST_DUS
        '
        Me.UNIT_LST_DUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DUS.Location = New System.Drawing.Point(316, 20)
        Me.UNIT_LST_DUS.Name = "UNIT_LST_DUS"
        Me.UNIT_LST_DUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_DUS.TabIndex = 3
        Me.TT.SetToolTip(Me.UNIT_LST_DUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_WTUS
        '
        Me.UNIT_LST_WTUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_WTUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_WTUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_WTUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_WTUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_WTUS.Location = New System.Drawing.Point(300, 20)
        Me.UNIT_LST_WTUS.Name = "UNIT_LST_WTUS"
        Me.UNIT_LST_WTUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_WTUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_WTUS.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_WTUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_20B
        '
        Me.DAT_20B.AcceptsReturn = True
        Me.DAT_20B.BackColor = System.Drawing.Color.Yellow
        Me.DAT_20B.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_20B.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_20B.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_20B.Location = New System.Drawing.Point(532, 84)
        Me.DAT_20B.MaxLength = 0
        Me.DAT_20B.Multiline = True
        Me.DAT_20B.Name = "DAT_20B"
        Me.DAT_20B.ReadOnly = True
        Me.DAT_20B.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_20B.Size = New System.Drawing.Size(197, 22)
        Me.DAT_20B.TabIndex = 11
        Me.DAT_20B.TabStop = False
        Me.TT.SetToolTip(Me.DAT_20B, "Calculated Value")
        '
        'DAT_10B
        '
        Me.DAT_10B.AcceptsReturn = True
        Me.DAT_10B.BackColor = System.Drawing.Color.Yellow
        Me.DAT_10B.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_10B.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_10B.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_10B.Location = New System.Drawing.Point(280, 84)
        Me.DAT_10B.MaxLength = 0
        Me.DAT_10B.Multiline = True
        Me.DAT_10B.Name = "DAT_10B"
        Me.DAT_10B.ReadOnly = True
        Me.DAT_10B.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_10B.Size = New System.Drawing.Size(197, 22)
        Me.DAT_10B.TabIndex = 9
        Me.DAT_10B.TabStop = False
        Me.TT.SetToolTip(Me.DAT_10B, "Calculated Value")
        '
        'DAT_NOB
        '
        Me.DAT_NOB.AcceptsReturn = True
        Me.DAT_NOB.BackColor = System.Drawing.Color.Yellow
        Me.DAT_NOB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_NOB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_NOB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_NOB.Location = New System.Drawing.Point(24, 84)
        Me.DAT_NOB.MaxLength = 0
        Me.DAT_NOB.Multiline = True
        Me.DAT_NOB.Name = "DAT_NOB"
        Me.DAT_NOB.ReadOnly = True
        Me.DAT_NOB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_NOB.Size = New System.Drawing.Size(197, 22)
        Me.DAT_NOB.TabIndex = 7
        Me.DAT_NOB.TabStop = False
        Me.TT.SetToolTip(Me.DAT_NOB, "Calculated Value")
        '
        'DAT_NETB
        '
        Me.DAT_NETB.AcceptsReturn = True
        Me.DAT_NETB.BackColor = System.Drawing.Color.Yellow
        Me.DAT_NETB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_NETB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_NETB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_NETB.Location = New System.Drawing.Point(532, 20)
        Me.DAT_NETB.MaxLength = 0
        Me.DAT_NETB.Multiline = True
        Me.DAT_NETB.Name = "DAT_NETB"
        Me.DAT_NETB.ReadOnly = True
        Me.DAT_NETB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_NETB.Size = New System.Drawing.Size(197, 22)
        Me.DAT_NETB.TabIndex = 4
        Me.DAT_NETB.TabStop = False
        Me.TT.SetToolTip(Me.DAT_NETB, "Calculated Value")
        '
        'DAT_PWT
        '
        Me.DAT_PWT.AcceptsReturn = True
        Me.DAT_PWT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PWT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PWT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PWT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PWT.Location = New System.Drawing.Point(128, 20)
        Me.DAT_PWT.MaxLength = 0
        Me.DAT_PWT.Multiline = True
        Me.DAT_PWT.Name = "DAT_PWT"
        Me.DAT_PWT.ReadOnly = True
        Me.DAT_PWT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PWT.Size = New System.Drawing.Size(169, 22)
        Me.DAT_PWT.TabIndex = 1
        Me.DAT_PWT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_PWT, "Calculated Value")
        '
        'FRM_2
        '
        Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_2.Controls.Add(Me.DAT_LST_SG)
        Me.FRM_2.Controls.Add(Me.LBL_SG)
        Me.FRM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_2.Location = New System.Drawing.Point(8, 88)
        Me.FRM_2.Name = "FRM_2"
        Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_2.Size = New System.Drawing.Size(745, 57)
        Me.FRM_2.TabIndex = 1
        Me.FRM_2.TabStop = False
        Me.FRM_2.Tag = "1"
        Me.FRM_2.Text = "Fluid Data..."
        '
        'LBL_SG
        '
        Me.LBL_SG.AutoSize = True
        Me.LBL_SG.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SG.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SG.Location = New System.Drawing.Point(16, 25)
        Me.LBL_SG.Name = "LBL_SG"
        Me.LBL_SG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SG.Size = New System.Drawing.Size(233, 14)
        Me.LBL_SG.TabIndex = 0
        Me.LBL_SG.Text = "Specific Gravity Of Fluid Surrounding The Pipe:"
        '
        'FRM_1
        '
        Me.FRM_1.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_1.Controls.Add(Me.CMD_SEL_PIPE)
        Me.FRM_1.Controls.Add(Me.CMD_PIPE_INFO)
        Me.FRM_1.Controls.Add(Me.CMD_SEL_DEN)
        Me.FRM_1.Controls.Add(Me.DAT_DEN)
        Me.FRM_1.Controls.Add(Me.UNIT_LST_DENUS)
        Me.FRM_1.Controls.Add(Me.DAT_LST_OD)
        Me.FRM_1.Controls.Add(Me.DAT_THICK)
        Me.FRM_1.Controls.Add(Me.UNIT_LST_DUS)
        Me.FRM_1.Controls.Add(Me.LBL_DEN)
        Me.FRM_1.Controls.Add(Me.UNITS_THICK)
        Me.FRM_1.Controls.Add(Me.LBL_OD)
        Me.FRM_1.Controls.Add(Me.LBL_THICK)
        Me.FRM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_1.Location = New System.Drawing.Point(8, 4)
        Me.FRM_1.Name = "FRM_1"
        Me.FRM_1.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_1.Size = New System.Drawing.Size(745, 81)
        Me.FRM_1.TabIndex = 0
        Me.FRM_1.TabStop = False
        Me.FRM_1.Tag = "2"
        Me.FRM_1.Text = "Pipe Data..."
        '
        'LBL_DEN
        '
        Me.LBL_DEN.AutoSize = True
        Me.LBL_DEN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DEN.Location = New System.Drawing.Point(444, 24)
        Me.LBL_DEN.Name = "LBL_DEN"
        Me.LBL_DEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DEN.Size = New System.Drawing.Size(86, 14)
        Me.LBL_DEN.TabIndex = 8
        Me.LBL_DEN.Text = "Material Density:"
        '
        'UNITS_THICK
        '
        Me.UNITS_THICK.AutoSize = True
        Me.UNITS_THICK.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_THICK.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_THICK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_THICK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_THICK.Location = New System.Drawing.Point(320, 48)
        Me.UNITS_THICK.Name = "UNITS_THICK"
        Me.UNITS_THICK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_THICK.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_THICK.TabIndex = 7
        Me.UNITS_THICK.Text = "Units"
        '
        'LBL_OD
        '
        Me.LBL_OD.AutoSize = True
        Me.LBL_OD.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OD.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OD.Location = New System.Drawing.Point(16, 24)
        Me.LBL_OD.Name = "LBL_OD"
        Me.LBL_OD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OD.Size = New System.Drawing.Size(92, 14)
        Me.LBL_OD.TabIndex = 0
        Me.LBL_OD.Text = "Outside Diameter:"
        '
        'LBL_THICK
        '
        Me.LBL_THICK.AutoSize = True
        Me.LBL_THICK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_THICK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_THICK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_THICK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_THICK.Location = New System.Drawing.Point(16, 48)
        Me.LBL_THICK.Name = "LBL_THICK"
        Me.LBL_THICK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_THICK.Size = New System.Drawing.Size(82, 14)
        Me.LBL_THICK.TabIndex = 5
        Me.LBL_THICK.Text = "Wall Thickness:"
        '
        'FRM_3
        '
        Me.FRM_3.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_3.Controls.Add(Me.UNIT_LST_WTUS)
        Me.FRM_3.Controls.Add(Me.DAT_20B)
        Me.FRM_3.Controls.Add(Me.DAT_10B)
        Me.FRM_3.Controls.Add(Me.DAT_NOB)
        Me.FRM_3.Controls.Add(Me.DAT_NETB)
        Me.FRM_3.Controls.Add(Me.DAT_PWT)
        Me.FRM_3.Controls.Add(Me.LBL_ADD)
        Me.FRM_3.Controls.Add(Me.LBL_20B)
        Me.FRM_3.Controls.Add(Me.LBL_10B)
        Me.FRM_3.Controls.Add(Me.LBL_NOB)
        Me.FRM_3.Controls.Add(Me.LBL_NETB)
        Me.FRM_3.Controls.Add(Me.LBL_PWT)
        Me.FRM_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_3.Location = New System.Drawing.Point(8, 152)
        Me.FRM_3.Name = "FRM_3"
        Me.FRM_3.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_3.Size = New System.Drawing.Size(745, 121)
        Me.FRM_3.TabIndex = 2
        Me.FRM_3.TabStop = False
        Me.FRM_3.Tag = "4"
        Me.FRM_3.Text = "Calculated Values..."
        '
        'LBL_ADD
        '
        Me.LBL_ADD.AutoSize = True
        Me.LBL_ADD.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ADD.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ADD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ADD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ADD.Location = New System.Drawing.Point(16, 52)
        Me.LBL_ADD.Name = "LBL_ADD"
        Me.LBL_ADD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ADD.Size = New System.Drawing.Size(242, 14)
        Me.LBL_ADD.TabIndex = 5
        Me.LBL_ADD.Text = "Additonal Weight Required To Offset Buoyancy..."
        '
        'LBL_20B
        '
        Me.LBL_20B.AutoSize = True
        Me.LBL_20B.BackColor = System.Drawing.Color.Transparent
        Me.LBL_20B.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_20B.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_20B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_20B.Location = New System.Drawing.Point(532, 68)
        Me.LBL_20B.Name = "LBL_20B"
        Me.LBL_20B.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_20B.Size = New System.Drawing.Size(77, 14)
        Me.LBL_20B.TabIndex = 10
        Me.LBL_20B.Text = "20% Negative:"
        '
        'LBL_10B
        '
        Me.LBL_10B.AutoSize = True
        Me.LBL_10B.BackColor = System.Drawing.Color.Transparent
        Me.LBL_10B.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_10B.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_10B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_10B.Location = New System.Drawing.Point(280, 68)
        Me.LBL_10B.Name = "LBL_10B"
        Me.LBL_10B.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_10B.Size = New System.Drawing.Size(77, 14)
        Me.LBL_10B.TabIndex = 8
        Me.LBL_10B.Text = "10% Negative:"
        '
        'LBL_NOB
        '
        Me.LBL_NOB.AutoSize = True
        Me.LBL_NOB.BackColor = System.Drawing.Color.Transparent
        Me.LBL_NOB.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_NOB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_NOB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_NOB.Location = New System.Drawing.Point(24, 68)
        Me.LBL_NOB.Name = "LBL_NOB"
        Me.LBL_NOB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_NOB.Size = New System.Drawing.Size(75, 14)
        Me.LBL_NOB.TabIndex = 6
        Me.LBL_NOB.Text = "No Buoyancy:"
        '
        'LBL_NETB
        '
        Me.LBL_NETB.AutoSize = True
        Me.LBL_NETB.BackColor = System.Drawing.Color.Transparent
        Me.LBL_NETB.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_NETB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_NETB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_NETB.Location = New System.Drawing.Point(444, 24)
        Me.LBL_NETB.Name = "LBL_NETB"
        Me.LBL_NETB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_NETB.Size = New System.Drawing.Size(78, 14)
        Me.LBL_NETB.TabIndex = 3
        Me.LBL_NETB.Text = "Net Buoyancy:"
        '
        'LBL_PWT
        '
        Me.LBL_PWT.AutoSize = True
        Me.LBL_PWT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PWT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PWT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PWT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PWT.Location = New System.Drawing.Point(16, 24)
        Me.LBL_PWT.Name = "LBL_PWT"
        Me.LBL_PWT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PWT.Size = New System.Drawing.Size(93, 14)
        Me.LBL_PWT.TabIndex = 0
        Me.LBL_PWT.Text = "Pipe Weight In Air:"
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(728, 308)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 18
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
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
        'CalcBuoyancy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(762, 352)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.FRM_2)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Controls.Add(Me.FRM_1)
        Me.Controls.Add(Me.FRM_3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(6, 99)
        Me.MaximizeBox = False
        Me.Name = "CalcBuoyancy"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Buoyancy..."
        Me.FRM_2.ResumeLayout(False)
        Me.FRM_2.PerformLayout()
        Me.FRM_1.ResumeLayout(False)
        Me.FRM_1.PerformLayout()
        Me.FRM_3.ResumeLayout(False)
        Me.FRM_3.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents CMD_CON_MEN As Button
    Friend WithEvents CON_MEN As ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As ToolStripMenuItem
#End Region
End Class
