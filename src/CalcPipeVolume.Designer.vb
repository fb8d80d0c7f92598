<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcPipeVolume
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
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents DAT_PHYSVOL As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_LUS As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_DUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_FULLVOL As System.Windows.Forms.TextBox
    Public WithEvents DAT_EMPTYVOL As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_VOLUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_PIPE As System.Windows.Forms.TextBox
    Public WithEvents LBL_PHYSVOL As System.Windows.Forms.Label
    Public WithEvents UNITS_PHYSVOL As System.Windows.Forms.Label
    Public WithEvents UNITS_FULLVOL As System.Windows.Forms.Label
    Public WithEvents LBL_DUS As System.Windows.Forms.Label
    Public WithEvents LBL_LUS As System.Windows.Forms.Label
    Public WithEvents LBL_FULLVOL As System.Windows.Forms.Label
    Public WithEvents LBL_EMPTYVOL As System.Windows.Forms.Label
    Public WithEvents LBL_PIPE As System.Windows.Forms.Label
    Public WithEvents FRM_VOLUME As System.Windows.Forms.GroupBox
    Public WithEvents UNIT_LST_ZUS As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_P As System.Windows.Forms.TextBox
    Public WithEvents DAT_Z As System.Windows.Forms.TextBox
    Public WithEvents DAT_T As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_TUS As System.Windows.Forms.ComboBox
    Public WithEvents CMD_CLR As System.Windows.Forms.Button
    Public WithEvents CMD_INSERT As System.Windows.Forms.Button
    Public WithEvents CMD_DEL As System.Windows.Forms.Button
    Public WithEvents CMD_ADD As System.Windows.Forms.Button
    Public WithEvents COMP_SEG As System.Windows.Forms.ListBox
    Public WithEvents LBL_Z As System.Windows.Forms.Label
    Public WithEvents LBL_P As System.Windows.Forms.Label
    Public WithEvents LBL_T As System.Windows.Forms.Label
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents CMD_BASE As System.Windows.Forms.Button
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    Public WithEvents DAT_ZF As System.Windows.Forms.TextBox
    Public WithEvents DAT_ZB As System.Windows.Forms.TextBox
    Public WithEvents LBL_ZF As System.Windows.Forms.Label
    Public WithEvents LBL_ZB As System.Windows.Forms.Label
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FRM_PIPE As System.Windows.Forms.GroupBox
    Friend WithEvents FRM_COND As System.Windows.Forms.GroupBox
    Friend WithEvents FRM_EQL As System.Windows.Forms.GroupBox
    Public WithEvents DAT_WEIGHT As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_WTUS As System.Windows.Forms.ComboBox
    Public WithEvents LBL_WEIGHT As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcPipeVolume))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.DAT_PHYSVOL = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_LUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_DUS = New System.Windows.Forms.ComboBox()
        Me.DAT_FULLVOL = New System.Windows.Forms.TextBox()
        Me.DAT_EMPTYVOL = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_VOLUS = New System.Windows.Forms.ComboBox()
        Me.DAT_PIPE = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
        Me.DAT_P = New System.Windows.Forms.TextBox()
        Me.DAT_Z = New System.Windows.Forms.TextBox()
        Me.DAT_T = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox()
        Me.CMD_CLR = New System.Windows.Forms.Button()
        Me.CMD_INSERT = New System.Windows.Forms.Button()
        Me.CMD_DEL = New System.Windows.Forms.Button()
        Me.CMD_ADD = New System.Windows.Forms.Button()
        Me.COMP_SEG = New System.Windows.Forms.ListBox()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_BASE = New System.Windows.Forms.Button()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.DAT_ZF = New System.Windows.Forms.TextBox()
        Me.DAT_ZB = New System.Windows.Forms.TextBox()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.DAT_WEIGHT = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_WTUS = New System.Windows.Forms.ComboBox()
        Me.FRM_VOLUME = New System.Windows.Forms.GroupBox()
        Me.LBL_WEIGHT = New System.Windows.Forms.Label()
        Me.LBL_PHYSVOL = New System.Windows.Forms.Label()
        Me.UNITS_PHYSVOL = New System.Windows.Forms.Label()
        Me.UNITS_FULLVOL = New System.Windows.Forms.Label()
        Me.LBL_FULLVOL = New System.Windows.Forms.Label()
        Me.LBL_EMPTYVOL = New System.Windows.Forms.Label()
        Me.LBL_DUS = New System.Windows.Forms.Label()
        Me.LBL_LUS = New System.Windows.Forms.Label()
        Me.LBL_PIPE = New System.Windows.Forms.Label()
        Me.LBL_ZF = New System.Windows.Forms.Label()
        Me.LBL_ZB = New System.Windows.Forms.Label()
        Me.LBL_Z = New System.Windows.Forms.Label()
        Me.LBL_P = New System.Windows.Forms.Label()
        Me.LBL_T = New System.Windows.Forms.Label()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRM_PIPE = New System.Windows.Forms.GroupBox()
        Me.FRM_COND = New System.Windows.Forms.GroupBox()
        Me.FRM_EQL = New System.Windows.Forms.GroupBox()
        Me.FRM_VOLUME.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.FRM_PIPE.SuspendLayout()
        Me.FRM_COND.SuspendLayout()
        Me.FRM_EQL.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(368, 332)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(116, 25)
        Me.CMD_HELP.TabIndex = 17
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
        Me.CMD_CLEAR.Location = New System.Drawing.Point(248, 332)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(116, 25)
        Me.CMD_CLEAR.TabIndex = 16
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 360)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(116, 25)
        Me.CMD_CANCEL.TabIndex = 19
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'DAT_PHYSVOL
        '
        Me.DAT_PHYSVOL.AcceptsReturn = True
        Me.DAT_PHYSVOL.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PHYSVOL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PHYSVOL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PHYSVOL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PHYSVOL.Location = New System.Drawing.Point(426, 44)
        Me.DAT_PHYSVOL.MaxLength = 0
        Me.DAT_PHYSVOL.Multiline = True
        Me.DAT_PHYSVOL.Name = "DAT_PHYSVOL"
        Me.DAT_PHYSVOL.ReadOnly = True
        Me.DAT_PHYSVOL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PHYSVOL.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PHYSVOL.TabIndex = 8
        Me.DAT_PHYSVOL.TabStop = False
        Me.TT.SetToolTip(Me.DAT_PHYSVOL, "Calculated Value")
        '
        'UNIT_LST_LUS
        '
        Me.UNIT_LST_LUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_LUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_LUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_LUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_LUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_LUS.Location = New System.Drawing.Point(426, 20)
        Me.UNIT_LST_LUS.Name = "UNIT_LST_LUS"
        Me.UNIT_LST_LUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_LUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_LUS.TabIndex = 13
        Me.TT.SetToolTip(Me.UNIT_LST_LUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_DUS
        '
        Me.UNIT_LST_DUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DUS.Location = New System.Drawing.Point(136, 20)
        Me.UNIT_LST_DUS.Name = "UNIT_LST_DUS"
        Me.UNIT_LST_DUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_DUS.TabIndex = 11
        Me.TT.SetToolTip(Me.UNIT_LST_DUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_FULLVOL
        '
        Me.DAT_FULLVOL.AcceptsReturn = True
        Me.DAT_FULLVOL.BackColor = System.Drawing.Color.Yellow
        Me.DAT_FULLVOL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_FULLVOL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_FULLVOL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_FULLVOL.Location = New System.Drawing.Point(426, 20)
        Me.DAT_FULLVOL.MaxLength = 0
        Me.DAT_FULLVOL.Multiline = True
        Me.DAT_FULLVOL.Name = "DAT_FULLVOL"
        Me.DAT_FULLVOL.ReadOnly = True
        Me.DAT_FULLVOL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_FULLVOL.Size = New System.Drawing.Size(81, 22)
        Me.DAT_FULLVOL.TabIndex = 5
        Me.DAT_FULLVOL.TabStop = False
        Me.TT.SetToolTip(Me.DAT_FULLVOL, "Calculated Value")
        '
        'DAT_EMPTYVOL
        '
        Me.DAT_EMPTYVOL.AcceptsReturn = True
        Me.DAT_EMPTYVOL.BackColor = System.Drawing.Color.Yellow
        Me.DAT_EMPTYVOL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_EMPTYVOL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_EMPTYVOL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_EMPTYVOL.Location = New System.Drawing.Point(136, 20)
        Me.DAT_EMPTYVOL.MaxLength = 0
        Me.DAT_EMPTYVOL.Multiline = True
        Me.DAT_EMPTYVOL.Name = "DAT_EMPTYVOL"
        Me.DAT_EMPTYVOL.ReadOnly = True
        Me.DAT_EMPTYVOL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_EMPTYVOL.Size = New System.Drawing.Size(81, 22)
        Me.DAT_EMPTYVOL.TabIndex = 2
        Me.DAT_EMPTYVOL.TabStop = False
        Me.TT.SetToolTip(Me.DAT_EMPTYVOL, "Calculated Value")
        '
        'UNIT_LST_VOLUS
        '
        Me.UNIT_LST_VOLUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VOLUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VOLUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VOLUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VOLUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VOLUS.Location = New System.Drawing.Point(220, 20)
        Me.UNIT_LST_VOLUS.Name = "UNIT_LST_VOLUS"
        Me.UNIT_LST_VOLUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VOLUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_VOLUS.TabIndex = 3
        Me.TT.SetToolTip(Me.UNIT_LST_VOLUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_PIPE
        '
        Me.DAT_PIPE.AcceptsReturn = True
        Me.DAT_PIPE.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PIPE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PIPE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PIPE.Location = New System.Drawing.Point(136, 44)
        Me.DAT_PIPE.MaxLength = 0
        Me.DAT_PIPE.Multiline = True
        Me.DAT_PIPE.Name = "DAT_PIPE"
        Me.DAT_PIPE.ReadOnly = True
        Me.DAT_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PIPE.Size = New System.Drawing.Size(383, 22)
        Me.DAT_PIPE.TabIndex = 15
        Me.DAT_PIPE.TabStop = False
        Me.TT.SetToolTip(Me.DAT_PIPE, "Calculated Value")
        '
        'UNIT_LST_ZUS
        '
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(176, 44)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_ZUS.TabIndex = 13
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(176, 20)
        Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
        Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_PUS.Sorted = True
        Me.UNIT_LST_PUS.TabIndex = 10
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_P
        '
        Me.DAT_P.AcceptsReturn = True
        Me.DAT_P.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_P.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_P.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_P.Location = New System.Drawing.Point(92, 20)
        Me.DAT_P.MaxLength = 0
        Me.DAT_P.Multiline = True
        Me.DAT_P.Name = "DAT_P"
        Me.DAT_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_P.Size = New System.Drawing.Size(81, 22)
        Me.DAT_P.TabIndex = 9
        Me.TT.SetToolTip(Me.DAT_P, "Type A Value")
        '
        'DAT_Z
        '
        Me.DAT_Z.AcceptsReturn = True
        Me.DAT_Z.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z.Location = New System.Drawing.Point(92, 44)
        Me.DAT_Z.MaxLength = 0
        Me.DAT_Z.Multiline = True
        Me.DAT_Z.Name = "DAT_Z"
        Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Z.TabIndex = 12
        Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
        '
        'DAT_T
        '
        Me.DAT_T.AcceptsReturn = True
        Me.DAT_T.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_T.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T.Location = New System.Drawing.Point(92, 68)
        Me.DAT_T.MaxLength = 0
        Me.DAT_T.Multiline = True
        Me.DAT_T.Name = "DAT_T"
        Me.DAT_T.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T.Size = New System.Drawing.Size(81, 22)
        Me.DAT_T.TabIndex = 15
        Me.TT.SetToolTip(Me.DAT_T, "Type A Value")
        '
        'UNIT_LST_TUS
        '
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(176, 68)
        Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
        Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_TUS.TabIndex = 16
        Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
        '
        'CMD_CLR
        '
        Me.CMD_CLR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLR.Location = New System.Drawing.Point(144, 115)
        Me.CMD_CLR.Name = "CMD_CLR"
        Me.CMD_CLR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLR.Size = New System.Drawing.Size(129, 25)
        Me.CMD_CLR.TabIndex = 6
        Me.CMD_CLR.Text = "Clear"
        Me.TT.SetToolTip(Me.CMD_CLR, "Click To Clear The List")
        Me.CMD_CLR.UseVisualStyleBackColor = False
        '
        'CMD_INSERT
        '
        Me.CMD_INSERT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INSERT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INSERT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INSERT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INSERT.Location = New System.Drawing.Point(16, 115)
        Me.CMD_INSERT.Name = "CMD_INSERT"
        Me.CMD_INSERT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INSERT.Size = New System.Drawing.Size(128, 25)
        Me.CMD_INSERT.TabIndex = 5
        Me.CMD_INSERT.Text = "Insert"
        Me.TT.SetToolTip(Me.CMD_INSERT, "Click To Insert An Item To The List")
        Me.CMD_INSERT.UseVisualStyleBackColor = False
        '
        'CMD_DEL
        '
        Me.CMD_DEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_DEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_DEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_DEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_DEL.Location = New System.Drawing.Point(144, 87)
        Me.CMD_DEL.Name = "CMD_DEL"
        Me.CMD_DEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_DEL.Size = New System.Drawing.Size(129, 25)
        Me.CMD_DEL.TabIndex = 4
        Me.CMD_DEL.Text = "Delete"
        Me.TT.SetToolTip(Me.CMD_DEL, "Click To Delete The Selected Item From The List")
        Me.CMD_DEL.UseVisualStyleBackColor = False
        '
        'CMD_ADD
        '
        Me.CMD_ADD.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_ADD.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ADD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ADD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ADD.Location = New System.Drawing.Point(16, 87)
        Me.CMD_ADD.Name = "CMD_ADD"
        Me.CMD_ADD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ADD.Size = New System.Drawing.Size(128, 25)
        Me.CMD_ADD.TabIndex = 3
        Me.CMD_ADD.Text = "Add"
        Me.TT.SetToolTip(Me.CMD_ADD, "Click To Add An Item To The List")
        Me.CMD_ADD.UseVisualStyleBackColor = False
        '
        'COMP_SEG
        '
        Me.COMP_SEG.BackColor = System.Drawing.SystemColors.Window
        Me.COMP_SEG.Cursor = System.Windows.Forms.Cursors.Default
        Me.COMP_SEG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMP_SEG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.COMP_SEG.ItemHeight = 14
        Me.COMP_SEG.Location = New System.Drawing.Point(16, 20)
        Me.COMP_SEG.Name = "COMP_SEG"
        Me.COMP_SEG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.COMP_SEG.Size = New System.Drawing.Size(257, 60)
        Me.COMP_SEG.TabIndex = 2
        Me.TT.SetToolTip(Me.COMP_SEG, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        '
        'CMD_NOTE
        '
        Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NOTE.Location = New System.Drawing.Point(488, 332)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(117, 25)
        Me.CMD_NOTE.TabIndex = 18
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
        Me.CMD_OPEN.Location = New System.Drawing.Point(128, 360)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(116, 25)
        Me.CMD_OPEN.TabIndex = 20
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
        Me.CMD_BASE.Location = New System.Drawing.Point(128, 332)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(116, 25)
        Me.CMD_BASE.TabIndex = 15
        Me.CMD_BASE.Text = "&Base Conditions"
        Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
        Me.CMD_BASE.UseVisualStyleBackColor = False
        '
        'CMD_CALC
        '
        Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 332)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(116, 25)
        Me.CMD_CALC.TabIndex = 14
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(368, 360)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(116, 25)
        Me.CMD_PRINT.TabIndex = 22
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(248, 360)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(116, 25)
        Me.CMD_SAVE.TabIndex = 21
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(488, 360)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(88, 25)
        Me.CMD_CLOSE.TabIndex = 23
        Me.CMD_CLOSE.Text = "&Close"
        Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        '
        'DAT_ZF
        '
        Me.DAT_ZF.AcceptsReturn = True
        Me.DAT_ZF.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_ZF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ZF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ZF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ZF.Location = New System.Drawing.Point(176, 116)
        Me.DAT_ZF.MaxLength = 0
        Me.DAT_ZF.Multiline = True
        Me.DAT_ZF.Name = "DAT_ZF"
        Me.DAT_ZF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ZF.Size = New System.Drawing.Size(93, 22)
        Me.DAT_ZF.TabIndex = 27
        Me.TT.SetToolTip(Me.DAT_ZF, "Type A Value")
        Me.DAT_ZF.Visible = False
        '
        'DAT_ZB
        '
        Me.DAT_ZB.AcceptsReturn = True
        Me.DAT_ZB.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_ZB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ZB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ZB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ZB.Location = New System.Drawing.Point(176, 92)
        Me.DAT_ZB.MaxLength = 0
        Me.DAT_ZB.Multiline = True
        Me.DAT_ZB.Name = "DAT_ZB"
        Me.DAT_ZB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ZB.Size = New System.Drawing.Size(93, 22)
        Me.DAT_ZB.TabIndex = 26
        Me.TT.SetToolTip(Me.DAT_ZB, "Type A Value")
        Me.DAT_ZB.Visible = False
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(580, 360)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 24
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'DAT_WEIGHT
        '
        Me.DAT_WEIGHT.AcceptsReturn = True
        Me.DAT_WEIGHT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_WEIGHT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_WEIGHT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_WEIGHT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_WEIGHT.Location = New System.Drawing.Point(136, 44)
        Me.DAT_WEIGHT.MaxLength = 0
        Me.DAT_WEIGHT.Multiline = True
        Me.DAT_WEIGHT.Name = "DAT_WEIGHT"
        Me.DAT_WEIGHT.ReadOnly = True
        Me.DAT_WEIGHT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_WEIGHT.Size = New System.Drawing.Size(81, 22)
        Me.DAT_WEIGHT.TabIndex = 11
        Me.DAT_WEIGHT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_WEIGHT, "Calculated Value")
        '
        'UNIT_LST_WTUS
        '
        Me.UNIT_LST_WTUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_WTUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_WTUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_WTUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_WTUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_WTUS.Location = New System.Drawing.Point(220, 44)
        Me.UNIT_LST_WTUS.Name = "UNIT_LST_WTUS"
        Me.UNIT_LST_WTUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_WTUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_WTUS.TabIndex = 12
        Me.TT.SetToolTip(Me.UNIT_LST_WTUS, "Dimensional Units - Select A Unit From The List")
        '
        'FRM_VOLUME
        '
        Me.FRM_VOLUME.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_VOLUME.Controls.Add(Me.DAT_WEIGHT)
        Me.FRM_VOLUME.Controls.Add(Me.UNIT_LST_WTUS)
        Me.FRM_VOLUME.Controls.Add(Me.LBL_WEIGHT)
        Me.FRM_VOLUME.Controls.Add(Me.DAT_PHYSVOL)
        Me.FRM_VOLUME.Controls.Add(Me.DAT_FULLVOL)
        Me.FRM_VOLUME.Controls.Add(Me.DAT_EMPTYVOL)
        Me.FRM_VOLUME.Controls.Add(Me.UNIT_LST_VOLUS)
        Me.FRM_VOLUME.Controls.Add(Me.LBL_PHYSVOL)
        Me.FRM_VOLUME.Controls.Add(Me.UNITS_PHYSVOL)
        Me.FRM_VOLUME.Controls.Add(Me.UNITS_FULLVOL)
        Me.FRM_VOLUME.Controls.Add(Me.LBL_FULLVOL)
        Me.FRM_VOLUME.Controls.Add(Me.LBL_EMPTYVOL)
        Me.FRM_VOLUME.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_VOLUME.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_VOLUME.Location = New System.Drawing.Point(8, 160)
        Me.FRM_VOLUME.Name = "FRM_VOLUME"
        Me.FRM_VOLUME.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_VOLUME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_VOLUME.Size = New System.Drawing.Size(597, 81)
        Me.FRM_VOLUME.TabIndex = 1
        Me.FRM_VOLUME.TabStop = False
        Me.FRM_VOLUME.Tag = "1"
        Me.FRM_VOLUME.Text = "Volume Values..."
        '
        'LBL_WEIGHT
        '
        Me.LBL_WEIGHT.AutoSize = True
        Me.LBL_WEIGHT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_WEIGHT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_WEIGHT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_WEIGHT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_WEIGHT.Location = New System.Drawing.Point(16, 48)
        Me.LBL_WEIGHT.Name = "LBL_WEIGHT"
        Me.LBL_WEIGHT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_WEIGHT.Size = New System.Drawing.Size(83, 14)
        Me.LBL_WEIGHT.TabIndex = 10
        Me.LBL_WEIGHT.Text = "Content Weight:"
        '
        'LBL_PHYSVOL
        '
        Me.LBL_PHYSVOL.AutoSize = True
        Me.LBL_PHYSVOL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PHYSVOL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PHYSVOL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PHYSVOL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PHYSVOL.Location = New System.Drawing.Point(326, 48)
        Me.LBL_PHYSVOL.Name = "LBL_PHYSVOL"
        Me.LBL_PHYSVOL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PHYSVOL.Size = New System.Drawing.Size(88, 14)
        Me.LBL_PHYSVOL.TabIndex = 7
        Me.LBL_PHYSVOL.Text = "Physical Volume:"
        '
        'UNITS_PHYSVOL
        '
        Me.UNITS_PHYSVOL.AutoSize = True
        Me.UNITS_PHYSVOL.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_PHYSVOL.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_PHYSVOL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_PHYSVOL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_PHYSVOL.Location = New System.Drawing.Point(514, 48)
        Me.UNITS_PHYSVOL.Name = "UNITS_PHYSVOL"
        Me.UNITS_PHYSVOL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_PHYSVOL.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_PHYSVOL.TabIndex = 9
        Me.UNITS_PHYSVOL.Text = "UNITS"
        '
        'UNITS_FULLVOL
        '
        Me.UNITS_FULLVOL.AutoSize = True
        Me.UNITS_FULLVOL.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_FULLVOL.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_FULLVOL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_FULLVOL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_FULLVOL.Location = New System.Drawing.Point(514, 24)
        Me.UNITS_FULLVOL.Name = "UNITS_FULLVOL"
        Me.UNITS_FULLVOL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_FULLVOL.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_FULLVOL.TabIndex = 6
        Me.UNITS_FULLVOL.Text = "UNITS"
        '
        'LBL_FULLVOL
        '
        Me.LBL_FULLVOL.AutoSize = True
        Me.LBL_FULLVOL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_FULLVOL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_FULLVOL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_FULLVOL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_FULLVOL.Location = New System.Drawing.Point(326, 24)
        Me.LBL_FULLVOL.Name = "LBL_FULLVOL"
        Me.LBL_FULLVOL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_FULLVOL.Size = New System.Drawing.Size(97, 14)
        Me.LBL_FULLVOL.TabIndex = 4
        Me.LBL_FULLVOL.Text = "Total Filled Volume:"
        '
        'LBL_EMPTYVOL
        '
        Me.LBL_EMPTYVOL.AutoSize = True
        Me.LBL_EMPTYVOL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EMPTYVOL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EMPTYVOL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EMPTYVOL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EMPTYVOL.Location = New System.Drawing.Point(16, 24)
        Me.LBL_EMPTYVOL.Name = "LBL_EMPTYVOL"
        Me.LBL_EMPTYVOL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EMPTYVOL.Size = New System.Drawing.Size(102, 14)
        Me.LBL_EMPTYVOL.TabIndex = 1
        Me.LBL_EMPTYVOL.Text = "Total Empty Volume:"
        '
        'LBL_DUS
        '
        Me.LBL_DUS.AutoSize = True
        Me.LBL_DUS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DUS.Location = New System.Drawing.Point(16, 24)
        Me.LBL_DUS.Name = "LBL_DUS"
        Me.LBL_DUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DUS.Size = New System.Drawing.Size(79, 14)
        Me.LBL_DUS.TabIndex = 10
        Me.LBL_DUS.Text = "Diameter Units:"
        '
        'LBL_LUS
        '
        Me.LBL_LUS.AutoSize = True
        Me.LBL_LUS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_LUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_LUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_LUS.Location = New System.Drawing.Point(326, 24)
        Me.LBL_LUS.Name = "LBL_LUS"
        Me.LBL_LUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LUS.Size = New System.Drawing.Size(70, 14)
        Me.LBL_LUS.TabIndex = 12
        Me.LBL_LUS.Text = "Length Units:"
        '
        'LBL_PIPE
        '
        Me.LBL_PIPE.AutoSize = True
        Me.LBL_PIPE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PIPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PIPE.Location = New System.Drawing.Point(16, 48)
        Me.LBL_PIPE.Name = "LBL_PIPE"
        Me.LBL_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PIPE.Size = New System.Drawing.Size(82, 14)
        Me.LBL_PIPE.TabIndex = 14
        Me.LBL_PIPE.Text = "Pipe Equivalent:"
        '
        'LBL_ZF
        '
        Me.LBL_ZF.AutoSize = True
        Me.LBL_ZF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ZF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ZF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ZF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ZF.Location = New System.Drawing.Point(16, 120)
        Me.LBL_ZF.Name = "LBL_ZF"
        Me.LBL_ZF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ZF.Size = New System.Drawing.Size(135, 14)
        Me.LBL_ZF.TabIndex = 25
        Me.LBL_ZF.Text = "Compressibility (Average):"
        Me.LBL_ZF.Visible = False
        '
        'LBL_ZB
        '
        Me.LBL_ZB.AutoSize = True
        Me.LBL_ZB.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ZB.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ZB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ZB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ZB.Location = New System.Drawing.Point(16, 96)
        Me.LBL_ZB.Name = "LBL_ZB"
        Me.LBL_ZB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ZB.Size = New System.Drawing.Size(118, 14)
        Me.LBL_ZB.TabIndex = 24
        Me.LBL_ZB.Text = "Compressibility (Base):"
        Me.LBL_ZB.Visible = False
        '
        'LBL_Z
        '
        Me.LBL_Z.AutoSize = True
        Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z.Location = New System.Drawing.Point(16, 48)
        Me.LBL_Z.Name = "LBL_Z"
        Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
        Me.LBL_Z.TabIndex = 11
        Me.LBL_Z.Text = "Elevation:"
        '
        'LBL_P
        '
        Me.LBL_P.AutoSize = True
        Me.LBL_P.BackColor = System.Drawing.Color.Transparent
        Me.LBL_P.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_P.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_P.Location = New System.Drawing.Point(16, 24)
        Me.LBL_P.Name = "LBL_P"
        Me.LBL_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_P.Size = New System.Drawing.Size(54, 14)
        Me.LBL_P.TabIndex = 8
        Me.LBL_P.Text = "Pressure:"
        '
        'LBL_T
        '
        Me.LBL_T.AutoSize = True
        Me.LBL_T.BackColor = System.Drawing.Color.Transparent
        Me.LBL_T.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_T.Location = New System.Drawing.Point(16, 72)
        Me.LBL_T.Name = "LBL_T"
        Me.LBL_T.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_T.Size = New System.Drawing.Size(70, 14)
        Me.LBL_T.TabIndex = 14
        Me.LBL_T.Text = "Temperature:"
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
        'FRM_PIPE
        '
        Me.FRM_PIPE.Controls.Add(Me.CMD_CLR)
        Me.FRM_PIPE.Controls.Add(Me.CMD_INSERT)
        Me.FRM_PIPE.Controls.Add(Me.CMD_DEL)
        Me.FRM_PIPE.Controls.Add(Me.CMD_ADD)
        Me.FRM_PIPE.Controls.Add(Me.COMP_SEG)
        Me.FRM_PIPE.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_PIPE.Location = New System.Drawing.Point(8, 4)
        Me.FRM_PIPE.Name = "FRM_PIPE"
        Me.FRM_PIPE.Size = New System.Drawing.Size(289, 153)
        Me.FRM_PIPE.TabIndex = 25
        Me.FRM_PIPE.TabStop = False
        Me.FRM_PIPE.Text = "Pipe Segments..."
        '
        'FRM_COND
        '
        Me.FRM_COND.Controls.Add(Me.DAT_ZF)
        Me.FRM_COND.Controls.Add(Me.DAT_ZB)
        Me.FRM_COND.Controls.Add(Me.LBL_ZF)
        Me.FRM_COND.Controls.Add(Me.LBL_ZB)
        Me.FRM_COND.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_COND.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_COND.Controls.Add(Me.DAT_P)
        Me.FRM_COND.Controls.Add(Me.DAT_Z)
        Me.FRM_COND.Controls.Add(Me.DAT_T)
        Me.FRM_COND.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_COND.Controls.Add(Me.LBL_Z)
        Me.FRM_COND.Controls.Add(Me.LBL_P)
        Me.FRM_COND.Controls.Add(Me.LBL_T)
        Me.FRM_COND.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_COND.Location = New System.Drawing.Point(304, 4)
        Me.FRM_COND.Name = "FRM_COND"
        Me.FRM_COND.Size = New System.Drawing.Size(301, 153)
        Me.FRM_COND.TabIndex = 26
        Me.FRM_COND.TabStop = False
        Me.FRM_COND.Text = "Average Pipe Conditions..."
        '
        'FRM_EQL
        '
        Me.FRM_EQL.Controls.Add(Me.LBL_DUS)
        Me.FRM_EQL.Controls.Add(Me.UNIT_LST_LUS)
        Me.FRM_EQL.Controls.Add(Me.LBL_PIPE)
        Me.FRM_EQL.Controls.Add(Me.UNIT_LST_DUS)
        Me.FRM_EQL.Controls.Add(Me.LBL_LUS)
        Me.FRM_EQL.Controls.Add(Me.DAT_PIPE)
        Me.FRM_EQL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_EQL.Location = New System.Drawing.Point(8, 244)
        Me.FRM_EQL.Name = "FRM_EQL"
        Me.FRM_EQL.Size = New System.Drawing.Size(597, 81)
        Me.FRM_EQL.TabIndex = 27
        Me.FRM_EQL.TabStop = False
        Me.FRM_EQL.Text = "Equivalent Length Values..."
        '
        'CalcPipeVolume
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(614, 404)
        Me.Controls.Add(Me.FRM_EQL)
        Me.Controls.Add(Me.FRM_COND)
        Me.Controls.Add(Me.FRM_PIPE)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.FRM_VOLUME)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.CMD_BASE)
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
        Me.Name = "CalcPipeVolume"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Pipe Volume..."
        Me.FRM_VOLUME.ResumeLayout(False)
        Me.FRM_VOLUME.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.FRM_PIPE.ResumeLayout(False)
        Me.FRM_COND.ResumeLayout(False)
        Me.FRM_COND.PerformLayout()
        Me.FRM_EQL.ResumeLayout(False)
        Me.FRM_EQL.PerformLayout()
        Me.ResumeLayout(False)
    End Sub
#End Region
End Class
