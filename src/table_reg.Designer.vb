<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Table_Reg
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public TT As System.Windows.Forms.ToolTip
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents UNIT_LST_QUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_DROOP As System.Windows.Forms.TextBox
    Public WithEvents DAT_GRD As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_DROOP As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_POUT_MAX As System.Windows.Forms.TextBox
    Public WithEvents DAT_POUT_MIN As System.Windows.Forms.TextBox
    Public WithEvents DAT_PIN_MIN As System.Windows.Forms.TextBox
    Public WithEvents DAT_SG As System.Windows.Forms.TextBox
    Public WithEvents DAT_TB As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_TBUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_PB As System.Windows.Forms.TextBox
    Public WithEvents DAT_REF As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_PBUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_NAME As System.Windows.Forms.TextBox
    Public WithEvents LBL_DROOP As System.Windows.Forms.Label
    Public WithEvents IMG_MOVE As System.Windows.Forms.PictureBox
    Public WithEvents IMG_ADD As System.Windows.Forms.PictureBox
    Public WithEvents IMG_INSERT As System.Windows.Forms.PictureBox
    Public WithEvents IMG_DELETE As System.Windows.Forms.PictureBox
    Public WithEvents LBL_QUS As System.Windows.Forms.Label
    Public WithEvents UNITS_POMAX As System.Windows.Forms.Label
    Public WithEvents LBL_POUT_MIN As System.Windows.Forms.Label
    Public WithEvents UNITS_POMIN As System.Windows.Forms.Label
    Public WithEvents LBL_POUT_MAX As System.Windows.Forms.Label
    Public WithEvents LBL_PIN_MIN As System.Windows.Forms.Label
    Public WithEvents LBL_SG As System.Windows.Forms.Label
    Public WithEvents LBL_TB As System.Windows.Forms.Label
    Public WithEvents LBL_PB As System.Windows.Forms.Label
    Public WithEvents LBL_REF As System.Windows.Forms.Label
    Public WithEvents LBL_DESC As System.Windows.Forms.Label
    Public WithEvents FRM_GENERAL As System.Windows.Forms.GroupBox
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    Friend WithEvents GRD As System.Windows.Forms.DataGridView
    Public WithEvents DAT_PATM As System.Windows.Forms.TextBox
    Public WithEvents LBL_PATM As System.Windows.Forms.Label
    Public WithEvents UNIT_LST_PAUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_PIN_MAX As System.Windows.Forms.TextBox
    Public WithEvents UNITS_PIMAX As System.Windows.Forms.Label
    Public WithEvents LBL_PIN_MAX As System.Windows.Forms.Label
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_CALC_GRAPH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MENU_CLIPBOARD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FRM_BASE As System.Windows.Forms.GroupBox
    Friend WithEvents FRM_PRESSURE As System.Windows.Forms.GroupBox
    Friend WithEvents FRM_TABLE As System.Windows.Forms.GroupBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Table_Reg))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.UNIT_LST_QUS = New System.Windows.Forms.ComboBox()
        Me.DAT_DROOP = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_DROOP = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
        Me.DAT_POUT_MAX = New System.Windows.Forms.TextBox()
        Me.DAT_POUT_MIN = New System.Windows.Forms.TextBox()
        Me.DAT_PIN_MIN = New System.Windows.Forms.TextBox()
        Me.DAT_SG = New System.Windows.Forms.TextBox()
        Me.DAT_TB = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_TBUS = New System.Windows.Forms.ComboBox()
        Me.DAT_PB = New System.Windows.Forms.TextBox()
        Me.DAT_REF = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_PBUS = New System.Windows.Forms.ComboBox()
        Me.DAT_NAME = New System.Windows.Forms.TextBox()
        Me.IMG_MOVE = New System.Windows.Forms.PictureBox()
        Me.IMG_ADD = New System.Windows.Forms.PictureBox()
        Me.IMG_INSERT = New System.Windows.Forms.PictureBox()
        Me.IMG_DELETE = New System.Windows.Forms.PictureBox()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.DAT_GRD = New System.Windows.Forms.TextBox()
        Me.DAT_PATM = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_PAUS = New System.Windows.Forms.ComboBox()
        Me.DAT_PIN_MAX = New System.Windows.Forms.TextBox()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.FRM_GENERAL = New System.Windows.Forms.GroupBox()
        Me.LBL_REF = New System.Windows.Forms.Label()
        Me.LBL_DESC = New System.Windows.Forms.Label()
        Me.GRD = New System.Windows.Forms.DataGridView()
        Me.LBL_QUS = New System.Windows.Forms.Label()
        Me.UNITS_PIMAX = New System.Windows.Forms.Label()
        Me.LBL_PIN_MAX = New System.Windows.Forms.Label()
        Me.LBL_DROOP = New System.Windows.Forms.Label()
        Me.UNITS_POMAX = New System.Windows.Forms.Label()
        Me.LBL_POUT_MIN = New System.Windows.Forms.Label()
        Me.UNITS_POMIN = New System.Windows.Forms.Label()
        Me.LBL_POUT_MAX = New System.Windows.Forms.Label()
        Me.LBL_PIN_MIN = New System.Windows.Forms.Label()
        Me.LBL_PATM = New System.Windows.Forms.Label()
        Me.LBL_SG = New System.Windows.Forms.Label()
        Me.LBL_TB = New System.Windows.Forms.Label()
        Me.LBL_PB = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_CALC_GRAPH = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_CLIPBOARD = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRM_BASE = New System.Windows.Forms.GroupBox()
        Me.FRM_PRESSURE = New System.Windows.Forms.GroupBox()
        Me.FRM_TABLE = New System.Windows.Forms.GroupBox()
        CType(Me.IMG_MOVE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_ADD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_INSERT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_DELETE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FRM_GENERAL.SuspendLayout()
        CType(Me.GRD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CON_MEN.SuspendLayout()
        Me.FRM_BASE.SuspendLayout()
        Me.FRM_PRESSURE.SuspendLayout()
        Me.FRM_TABLE.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(363, 492)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(350, 25)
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 520)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(138, 25)
        Me.CMD_CANCEL.TabIndex = 6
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
        Me.CMD_CLEAR.Location = New System.Drawing.Point(8, 492)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(351, 25)
        Me.CMD_CLEAR.TabIndex = 4
        Me.CMD_CLEAR.Text = "Clea&r"
        Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
        Me.CMD_CLEAR.UseVisualStyleBackColor = False
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(150, 520)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(138, 25)
        Me.CMD_OPEN.TabIndex = 7
        Me.CMD_OPEN.Text = "&Open"
        Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
        Me.CMD_OPEN.UseVisualStyleBackColor = False
        '
        'UNIT_LST_QUS
        '
        Me.UNIT_LST_QUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_QUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_QUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_QUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_QUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_QUS.Location = New System.Drawing.Point(600, 20)
        Me.UNIT_LST_QUS.Name = "UNIT_LST_QUS"
        Me.UNIT_LST_QUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_QUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_QUS.TabIndex = 1
        Me.TT.SetToolTip(Me.UNIT_LST_QUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_DROOP
        '
        Me.DAT_DROOP.AcceptsReturn = True
        Me.DAT_DROOP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_DROOP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DROOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DROOP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DROOP.Location = New System.Drawing.Point(176, 68)
        Me.DAT_DROOP.MaxLength = 0
        Me.DAT_DROOP.Multiline = True
        Me.DAT_DROOP.Name = "DAT_DROOP"
        Me.DAT_DROOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DROOP.Size = New System.Drawing.Size(81, 22)
        Me.DAT_DROOP.TabIndex = 7
        Me.TT.SetToolTip(Me.DAT_DROOP, "Type A Value")
        '
        'UNIT_LST_DROOP
        '
        Me.UNIT_LST_DROOP.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DROOP.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DROOP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DROOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DROOP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DROOP.Location = New System.Drawing.Point(260, 68)
        Me.UNIT_LST_DROOP.Name = "UNIT_LST_DROOP"
        Me.UNIT_LST_DROOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DROOP.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_DROOP.TabIndex = 8
        Me.TT.SetToolTip(Me.UNIT_LST_DROOP, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(260, 20)
        Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
        Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_POUT_MAX
        '
        Me.DAT_POUT_MAX.AcceptsReturn = True
        Me.DAT_POUT_MAX.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_POUT_MAX.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_POUT_MAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_POUT_MAX.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_POUT_MAX.Location = New System.Drawing.Point(516, 44)
        Me.DAT_POUT_MAX.MaxLength = 0
        Me.DAT_POUT_MAX.Multiline = True
        Me.DAT_POUT_MAX.Name = "DAT_POUT_MAX"
        Me.DAT_POUT_MAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_POUT_MAX.Size = New System.Drawing.Size(81, 22)
        Me.DAT_POUT_MAX.TabIndex = 13
        Me.TT.SetToolTip(Me.DAT_POUT_MAX, "Type A Value")
        '
        'DAT_POUT_MIN
        '
        Me.DAT_POUT_MIN.AcceptsReturn = True
        Me.DAT_POUT_MIN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_POUT_MIN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_POUT_MIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_POUT_MIN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_POUT_MIN.Location = New System.Drawing.Point(516, 20)
        Me.DAT_POUT_MIN.MaxLength = 0
        Me.DAT_POUT_MIN.Multiline = True
        Me.DAT_POUT_MIN.Name = "DAT_POUT_MIN"
        Me.DAT_POUT_MIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_POUT_MIN.Size = New System.Drawing.Size(81, 22)
        Me.DAT_POUT_MIN.TabIndex = 10
        Me.TT.SetToolTip(Me.DAT_POUT_MIN, "Type A Value")
        '
        'DAT_PIN_MIN
        '
        Me.DAT_PIN_MIN.AcceptsReturn = True
        Me.DAT_PIN_MIN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PIN_MIN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PIN_MIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PIN_MIN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PIN_MIN.Location = New System.Drawing.Point(176, 20)
        Me.DAT_PIN_MIN.MaxLength = 0
        Me.DAT_PIN_MIN.Multiline = True
        Me.DAT_PIN_MIN.Name = "DAT_PIN_MIN"
        Me.DAT_PIN_MIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PIN_MIN.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PIN_MIN.TabIndex = 1
        Me.TT.SetToolTip(Me.DAT_PIN_MIN, "Type A Value")
        '
        'DAT_SG
        '
        Me.DAT_SG.AcceptsReturn = True
        Me.DAT_SG.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_SG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SG.Location = New System.Drawing.Point(516, 20)
        Me.DAT_SG.MaxLength = 0
        Me.DAT_SG.Multiline = True
        Me.DAT_SG.Name = "DAT_SG"
        Me.DAT_SG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SG.Size = New System.Drawing.Size(81, 22)
        Me.DAT_SG.TabIndex = 7
        Me.TT.SetToolTip(Me.DAT_SG, "Type A Value")
        '
        'DAT_TB
        '
        Me.DAT_TB.AcceptsReturn = True
        Me.DAT_TB.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TB.Location = New System.Drawing.Point(176, 44)
        Me.DAT_TB.MaxLength = 0
        Me.DAT_TB.Multiline = True
        Me.DAT_TB.Name = "DAT_TB"
        Me.DAT_TB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TB.Size = New System.Drawing.Size(81, 22)
        Me.DAT_TB.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_TB, "Type A Value")
        '
        'UNIT_LST_TBUS
        '
        Me.UNIT_LST_TBUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TBUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TBUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TBUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TBUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TBUS.Location = New System.Drawing.Point(260, 44)
        Me.UNIT_LST_TBUS.Name = "UNIT_LST_TBUS"
        Me.UNIT_LST_TBUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TBUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_TBUS.TabIndex = 5
        Me.TT.SetToolTip(Me.UNIT_LST_TBUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_PB
        '
        Me.DAT_PB.AcceptsReturn = True
        Me.DAT_PB.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PB.Location = New System.Drawing.Point(176, 20)
        Me.DAT_PB.MaxLength = 0
        Me.DAT_PB.Multiline = True
        Me.DAT_PB.Name = "DAT_PB"
        Me.DAT_PB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PB.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PB.TabIndex = 1
        Me.TT.SetToolTip(Me.DAT_PB, "Type A Value")
        '
        'DAT_REF
        '
        Me.DAT_REF.AcceptsReturn = True
        Me.DAT_REF.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_REF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_REF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_REF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_REF.Location = New System.Drawing.Point(92, 44)
        Me.DAT_REF.MaxLength = 0
        Me.DAT_REF.Multiline = True
        Me.DAT_REF.Name = "DAT_REF"
        Me.DAT_REF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_REF.Size = New System.Drawing.Size(593, 22)
        Me.DAT_REF.TabIndex = 3
        Me.TT.SetToolTip(Me.DAT_REF, "Type A Value")
        '
        'UNIT_LST_PBUS
        '
        Me.UNIT_LST_PBUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PBUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PBUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PBUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PBUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PBUS.Location = New System.Drawing.Point(260, 20)
        Me.UNIT_LST_PBUS.Name = "UNIT_LST_PBUS"
        Me.UNIT_LST_PBUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PBUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PBUS.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_PBUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_NAME
        '
        Me.DAT_NAME.AcceptsReturn = True
        Me.DAT_NAME.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_NAME.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_NAME.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_NAME.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_NAME.Location = New System.Drawing.Point(92, 20)
        Me.DAT_NAME.MaxLength = 0
        Me.DAT_NAME.Multiline = True
        Me.DAT_NAME.Name = "DAT_NAME"
        Me.DAT_NAME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_NAME.Size = New System.Drawing.Size(593, 22)
        Me.DAT_NAME.TabIndex = 1
        Me.TT.SetToolTip(Me.DAT_NAME, "Type A Value")
        '
        'IMG_MOVE
        '
        Me.IMG_MOVE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IMG_MOVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_MOVE.Image = CType(resources.GetObject("IMG_MOVE.Image"), System.Drawing.Image)
        Me.IMG_MOVE.Location = New System.Drawing.Point(120, 20)
        Me.IMG_MOVE.Name = "IMG_MOVE"
        Me.IMG_MOVE.Size = New System.Drawing.Size(34, 33)
        Me.IMG_MOVE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IMG_MOVE.TabIndex = 40
        Me.IMG_MOVE.TabStop = False
        Me.TT.SetToolTip(Me.IMG_MOVE, "Click To Move A Record To A New Location")
        '
        'IMG_ADD
        '
        Me.IMG_ADD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IMG_ADD.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_ADD.Image = CType(resources.GetObject("IMG_ADD.Image"), System.Drawing.Image)
        Me.IMG_ADD.Location = New System.Drawing.Point(16, 20)
        Me.IMG_ADD.Name = "IMG_ADD"
        Me.IMG_ADD.Size = New System.Drawing.Size(34, 33)
        Me.IMG_ADD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IMG_ADD.TabIndex = 41
        Me.IMG_ADD.TabStop = False
        Me.TT.SetToolTip(Me.IMG_ADD, "Click To Add A New Record To The End Of The Table")
        '
        'IMG_INSERT
        '
        Me.IMG_INSERT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IMG_INSERT.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_INSERT.Image = CType(resources.GetObject("IMG_INSERT.Image"), System.Drawing.Image)
        Me.IMG_INSERT.Location = New System.Drawing.Point(48, 20)
        Me.IMG_INSERT.Name = "IMG_INSERT"
        Me.IMG_INSERT.Size = New System.Drawing.Size(34, 33)
        Me.IMG_INSERT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IMG_INSERT.TabIndex = 42
        Me.IMG_INSERT.TabStop = False
        Me.TT.SetToolTip(Me.IMG_INSERT, "Click To Insert A Record Before The Current Record")
        '
        'IMG_DELETE
        '
        Me.IMG_DELETE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IMG_DELETE.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_DELETE.Image = CType(resources.GetObject("IMG_DELETE.Image"), System.Drawing.Image)
        Me.IMG_DELETE.Location = New System.Drawing.Point(80, 20)
        Me.IMG_DELETE.Name = "IMG_DELETE"
        Me.IMG_DELETE.Size = New System.Drawing.Size(34, 33)
        Me.IMG_DELETE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IMG_DELETE.TabIndex = 43
        Me.IMG_DELETE.TabStop = False
        Me.TT.SetToolTip(Me.IMG_DELETE, "Click To Delete The Current Record")
        '
        'CMD_PRINT
        '
        Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PRINT.Location = New System.Drawing.Point(434, 520)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(138, 25)
        Me.CMD_PRINT.TabIndex = 9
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(292, 520)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(138, 25)
        Me.CMD_SAVE.TabIndex = 8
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(576, 520)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(108, 25)
        Me.CMD_CLOSE.TabIndex = 10
        Me.CMD_CLOSE.Text = "&Close"
        Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        '
        'DAT_GRD
        '
        Me.DAT_GRD.AcceptsReturn = True
        Me.DAT_GRD.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_GRD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_GRD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_GRD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_GRD.Location = New System.Drawing.Point(200, 100)
        Me.DAT_GRD.MaxLength = 0
        Me.DAT_GRD.Name = "DAT_GRD"
        Me.DAT_GRD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_GRD.Size = New System.Drawing.Size(85, 20)
        Me.DAT_GRD.TabIndex = 2
        Me.DAT_GRD.TabStop = False
        Me.DAT_GRD.Text = "Text1"
        Me.TT.SetToolTip(Me.DAT_GRD, "Type A Value")
        Me.DAT_GRD.Visible = False
        '
        'DAT_PATM
        '
        Me.DAT_PATM.AcceptsReturn = True
        Me.DAT_PATM.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PATM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PATM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PATM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PATM.Location = New System.Drawing.Point(516, 44)
        Me.DAT_PATM.MaxLength = 0
        Me.DAT_PATM.Multiline = True
        Me.DAT_PATM.Name = "DAT_PATM"
        Me.DAT_PATM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PATM.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PATM.TabIndex = 9
        Me.TT.SetToolTip(Me.DAT_PATM, "Type A Value")
        '
        'UNIT_LST_PAUS
        '
        Me.UNIT_LST_PAUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PAUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PAUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PAUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PAUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PAUS.Location = New System.Drawing.Point(600, 44)
        Me.UNIT_LST_PAUS.Name = "UNIT_LST_PAUS"
        Me.UNIT_LST_PAUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PAUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PAUS.TabIndex = 10
        Me.TT.SetToolTip(Me.UNIT_LST_PAUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_PIN_MAX
        '
        Me.DAT_PIN_MAX.AcceptsReturn = True
        Me.DAT_PIN_MAX.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PIN_MAX.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PIN_MAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PIN_MAX.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PIN_MAX.Location = New System.Drawing.Point(176, 44)
        Me.DAT_PIN_MAX.MaxLength = 0
        Me.DAT_PIN_MAX.Multiline = True
        Me.DAT_PIN_MAX.Name = "DAT_PIN_MAX"
        Me.DAT_PIN_MAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PIN_MAX.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PIN_MAX.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_PIN_MAX, "Type A Value")
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(688, 520)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 11
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'FRM_GENERAL
        '
        Me.FRM_GENERAL.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_GENERAL.Controls.Add(Me.DAT_REF)
        Me.FRM_GENERAL.Controls.Add(Me.DAT_NAME)
        Me.FRM_GENERAL.Controls.Add(Me.LBL_REF)
        Me.FRM_GENERAL.Controls.Add(Me.LBL_DESC)
        Me.FRM_GENERAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_GENERAL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_GENERAL.Location = New System.Drawing.Point(8, 4)
        Me.FRM_GENERAL.Name = "FRM_GENERAL"
        Me.FRM_GENERAL.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_GENERAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_GENERAL.Size = New System.Drawing.Size(705, 81)
        Me.FRM_GENERAL.TabIndex = 0
        Me.FRM_GENERAL.TabStop = False
        Me.FRM_GENERAL.Text = "Table Data..."
        '
        'LBL_REF
        '
        Me.LBL_REF.AutoSize = True
        Me.LBL_REF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_REF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_REF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_REF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_REF.Location = New System.Drawing.Point(16, 48)
        Me.LBL_REF.Name = "LBL_REF"
        Me.LBL_REF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_REF.Size = New System.Drawing.Size(61, 14)
        Me.LBL_REF.TabIndex = 2
        Me.LBL_REF.Text = "Reference:"
        '
        'LBL_DESC
        '
        Me.LBL_DESC.AutoSize = True
        Me.LBL_DESC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DESC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DESC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DESC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DESC.Location = New System.Drawing.Point(16, 24)
        Me.LBL_DESC.Name = "LBL_DESC"
        Me.LBL_DESC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DESC.Size = New System.Drawing.Size(65, 14)
        Me.LBL_DESC.TabIndex = 0
        Me.LBL_DESC.Text = "Table Name:"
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
        Me.GRD.Size = New System.Drawing.Size(673, 137)
        Me.GRD.StandardTab = True
        Me.GRD.TabIndex = 3
        Me.GRD.TabStop = False
        '
        'LBL_QUS
        '
        Me.LBL_QUS.AutoSize = True
        Me.LBL_QUS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_QUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_QUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_QUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_QUS.Location = New System.Drawing.Point(516, 24)
        Me.LBL_QUS.Name = "LBL_QUS"
        Me.LBL_QUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_QUS.Size = New System.Drawing.Size(79, 14)
        Me.LBL_QUS.TabIndex = 0
        Me.LBL_QUS.Text = "Capacity Units:"
        '
        'UNITS_PIMAX
        '
        Me.UNITS_PIMAX.AutoSize = True
        Me.UNITS_PIMAX.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_PIMAX.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_PIMAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_PIMAX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_PIMAX.Location = New System.Drawing.Point(264, 48)
        Me.UNITS_PIMAX.Name = "UNITS_PIMAX"
        Me.UNITS_PIMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_PIMAX.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_PIMAX.TabIndex = 5
        Me.UNITS_PIMAX.Text = "UNITS"
        '
        'LBL_PIN_MAX
        '
        Me.LBL_PIN_MAX.AutoSize = True
        Me.LBL_PIN_MAX.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PIN_MAX.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PIN_MAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PIN_MAX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PIN_MAX.Location = New System.Drawing.Point(16, 48)
        Me.LBL_PIN_MAX.Name = "LBL_PIN_MAX"
        Me.LBL_PIN_MAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PIN_MAX.Size = New System.Drawing.Size(130, 14)
        Me.LBL_PIN_MAX.TabIndex = 3
        Me.LBL_PIN_MAX.Text = "Inlet Pressure - Maximum:"
        '
        'LBL_DROOP
        '
        Me.LBL_DROOP.AutoSize = True
        Me.LBL_DROOP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DROOP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DROOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DROOP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DROOP.Location = New System.Drawing.Point(16, 72)
        Me.LBL_DROOP.Name = "LBL_DROOP"
        Me.LBL_DROOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DROOP.Size = New System.Drawing.Size(39, 14)
        Me.LBL_DROOP.TabIndex = 6
        Me.LBL_DROOP.Text = "Droop:"
        '
        'UNITS_POMAX
        '
        Me.UNITS_POMAX.AutoSize = True
        Me.UNITS_POMAX.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_POMAX.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_POMAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_POMAX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_POMAX.Location = New System.Drawing.Point(604, 48)
        Me.UNITS_POMAX.Name = "UNITS_POMAX"
        Me.UNITS_POMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_POMAX.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_POMAX.TabIndex = 14
        Me.UNITS_POMAX.Text = "UNITS"
        '
        'LBL_POUT_MIN
        '
        Me.LBL_POUT_MIN.AutoSize = True
        Me.LBL_POUT_MIN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_POUT_MIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_POUT_MIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_POUT_MIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_POUT_MIN.Location = New System.Drawing.Point(368, 24)
        Me.LBL_POUT_MIN.Name = "LBL_POUT_MIN"
        Me.LBL_POUT_MIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_POUT_MIN.Size = New System.Drawing.Size(135, 14)
        Me.LBL_POUT_MIN.TabIndex = 9
        Me.LBL_POUT_MIN.Text = "Outlet Pressure - Minimum:"
        '
        'UNITS_POMIN
        '
        Me.UNITS_POMIN.AutoSize = True
        Me.UNITS_POMIN.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_POMIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_POMIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_POMIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_POMIN.Location = New System.Drawing.Point(604, 24)
        Me.UNITS_POMIN.Name = "UNITS_POMIN"
        Me.UNITS_POMIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_POMIN.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_POMIN.TabIndex = 11
        Me.UNITS_POMIN.Text = "UNITS"
        '
        'LBL_POUT_MAX
        '
        Me.LBL_POUT_MAX.AutoSize = True
        Me.LBL_POUT_MAX.BackColor = System.Drawing.Color.Transparent
        Me.LBL_POUT_MAX.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_POUT_MAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_POUT_MAX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_POUT_MAX.Location = New System.Drawing.Point(368, 48)
        Me.LBL_POUT_MAX.Name = "LBL_POUT_MAX"
        Me.LBL_POUT_MAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_POUT_MAX.Size = New System.Drawing.Size(139, 14)
        Me.LBL_POUT_MAX.TabIndex = 12
        Me.LBL_POUT_MAX.Text = "Outlet Pressure - Maximum:"
        '
        'LBL_PIN_MIN
        '
        Me.LBL_PIN_MIN.AutoSize = True
        Me.LBL_PIN_MIN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PIN_MIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PIN_MIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PIN_MIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PIN_MIN.Location = New System.Drawing.Point(16, 24)
        Me.LBL_PIN_MIN.Name = "LBL_PIN_MIN"
        Me.LBL_PIN_MIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PIN_MIN.Size = New System.Drawing.Size(126, 14)
        Me.LBL_PIN_MIN.TabIndex = 0
        Me.LBL_PIN_MIN.Text = "Inlet Pressure - Minimum:"
        '
        'LBL_PATM
        '
        Me.LBL_PATM.AutoSize = True
        Me.LBL_PATM.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PATM.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PATM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PATM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PATM.Location = New System.Drawing.Point(368, 48)
        Me.LBL_PATM.Name = "LBL_PATM"
        Me.LBL_PATM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PATM.Size = New System.Drawing.Size(118, 14)
        Me.LBL_PATM.TabIndex = 8
        Me.LBL_PATM.Text = "Atmospheric Pressure:"
        '
        'LBL_SG
        '
        Me.LBL_SG.AutoSize = True
        Me.LBL_SG.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SG.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SG.Location = New System.Drawing.Point(368, 24)
        Me.LBL_SG.Name = "LBL_SG"
        Me.LBL_SG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SG.Size = New System.Drawing.Size(87, 14)
        Me.LBL_SG.TabIndex = 6
        Me.LBL_SG.Text = "Specific Gravity:"
        '
        'LBL_TB
        '
        Me.LBL_TB.AutoSize = True
        Me.LBL_TB.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TB.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TB.Location = New System.Drawing.Point(16, 48)
        Me.LBL_TB.Name = "LBL_TB"
        Me.LBL_TB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TB.Size = New System.Drawing.Size(98, 14)
        Me.LBL_TB.TabIndex = 3
        Me.LBL_TB.Text = "Base Temperature:"
        '
        'LBL_PB
        '
        Me.LBL_PB.AutoSize = True
        Me.LBL_PB.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PB.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PB.Location = New System.Drawing.Point(16, 24)
        Me.LBL_PB.Name = "LBL_PB"
        Me.LBL_PB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PB.Size = New System.Drawing.Size(82, 14)
        Me.LBL_PB.TabIndex = 0
        Me.LBL_PB.Text = "Base Pressure:"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Size = New System.Drawing.Size(705, 468)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'CON_MEN
        '
        Me.CON_MEN.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_CALC_GRAPH, Me.MENU_CLIPBOARD})
        Me.CON_MEN.Name = "CON_MEN"
        Me.CON_MEN.Size = New System.Drawing.Size(261, 48)
        '
        'MENU_CALC_GRAPH
        '
        Me.MENU_CALC_GRAPH.Name = "MENU_CALC_GRAPH"
        Me.MENU_CALC_GRAPH.Size = New System.Drawing.Size(260, 22)
        Me.MENU_CALC_GRAPH.Text = "Create A Graph Of Table Values"
        '
        'MENU_CLIPBOARD
        '
        Me.MENU_CLIPBOARD.Name = "MENU_CLIPBOARD"
        Me.MENU_CLIPBOARD.Size = New System.Drawing.Size(260, 22)
        Me.MENU_CLIPBOARD.Text = "Copy Table Values To The Clipboard"
        '
        'FRM_BASE
        '
        Me.FRM_BASE.Controls.Add(Me.UNIT_LST_PAUS)
        Me.FRM_BASE.Controls.Add(Me.DAT_PATM)
        Me.FRM_BASE.Controls.Add(Me.LBL_PATM)
        Me.FRM_BASE.Controls.Add(Me.DAT_SG)
        Me.FRM_BASE.Controls.Add(Me.DAT_TB)
        Me.FRM_BASE.Controls.Add(Me.UNIT_LST_TBUS)
        Me.FRM_BASE.Controls.Add(Me.DAT_PB)
        Me.FRM_BASE.Controls.Add(Me.UNIT_LST_PBUS)
        Me.FRM_BASE.Controls.Add(Me.LBL_SG)
        Me.FRM_BASE.Controls.Add(Me.LBL_TB)
        Me.FRM_BASE.Controls.Add(Me.LBL_PB)
        Me.FRM_BASE.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_BASE.Location = New System.Drawing.Point(8, 88)
        Me.FRM_BASE.Name = "FRM_BASE"
        Me.FRM_BASE.Size = New System.Drawing.Size(705, 81)
        Me.FRM_BASE.TabIndex = 1
        Me.FRM_BASE.TabStop = False
        Me.FRM_BASE.Text = "Base Conditions..."
        '
        'FRM_PRESSURE
        '
        Me.FRM_PRESSURE.Controls.Add(Me.DAT_PIN_MAX)
        Me.FRM_PRESSURE.Controls.Add(Me.UNITS_PIMAX)
        Me.FRM_PRESSURE.Controls.Add(Me.LBL_PIN_MAX)
        Me.FRM_PRESSURE.Controls.Add(Me.DAT_DROOP)
        Me.FRM_PRESSURE.Controls.Add(Me.UNIT_LST_DROOP)
        Me.FRM_PRESSURE.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_PRESSURE.Controls.Add(Me.DAT_POUT_MAX)
        Me.FRM_PRESSURE.Controls.Add(Me.DAT_POUT_MIN)
        Me.FRM_PRESSURE.Controls.Add(Me.DAT_PIN_MIN)
        Me.FRM_PRESSURE.Controls.Add(Me.LBL_DROOP)
        Me.FRM_PRESSURE.Controls.Add(Me.UNITS_POMAX)
        Me.FRM_PRESSURE.Controls.Add(Me.LBL_POUT_MIN)
        Me.FRM_PRESSURE.Controls.Add(Me.UNITS_POMIN)
        Me.FRM_PRESSURE.Controls.Add(Me.LBL_POUT_MAX)
        Me.FRM_PRESSURE.Controls.Add(Me.LBL_PIN_MIN)
        Me.FRM_PRESSURE.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_PRESSURE.Location = New System.Drawing.Point(8, 172)
        Me.FRM_PRESSURE.Name = "FRM_PRESSURE"
        Me.FRM_PRESSURE.Size = New System.Drawing.Size(705, 105)
        Me.FRM_PRESSURE.TabIndex = 2
        Me.FRM_PRESSURE.TabStop = False
        Me.FRM_PRESSURE.Text = "Pressure Data..."
        '
        'FRM_TABLE
        '
        Me.FRM_TABLE.Controls.Add(Me.DAT_GRD)
        Me.FRM_TABLE.Controls.Add(Me.GRD)
        Me.FRM_TABLE.Controls.Add(Me.UNIT_LST_QUS)
        Me.FRM_TABLE.Controls.Add(Me.IMG_MOVE)
        Me.FRM_TABLE.Controls.Add(Me.IMG_ADD)
        Me.FRM_TABLE.Controls.Add(Me.IMG_INSERT)
        Me.FRM_TABLE.Controls.Add(Me.IMG_DELETE)
        Me.FRM_TABLE.Controls.Add(Me.LBL_QUS)
        Me.FRM_TABLE.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_TABLE.Location = New System.Drawing.Point(8, 280)
        Me.FRM_TABLE.Name = "FRM_TABLE"
        Me.FRM_TABLE.Size = New System.Drawing.Size(705, 205)
        Me.FRM_TABLE.TabIndex = 3
        Me.FRM_TABLE.TabStop = False
        Me.FRM_TABLE.Text = "Capacity Values..."
        '
        'Table_Reg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(721, 563)
        Me.Controls.Add(Me.FRM_TABLE)
        Me.Controls.Add(Me.FRM_PRESSURE)
        Me.Controls.Add(Me.FRM_BASE)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.FRM_GENERAL)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(22, 72)
        Me.MaximizeBox = False
        Me.Name = "Table_Reg"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Regulator Capacity Table Values..."
        CType(Me.IMG_MOVE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_ADD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_INSERT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_DELETE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FRM_GENERAL.ResumeLayout(False)
        Me.FRM_GENERAL.PerformLayout()
        CType(Me.GRD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CON_MEN.ResumeLayout(False)
        Me.FRM_BASE.ResumeLayout(False)
        Me.FRM_BASE.PerformLayout()
        Me.FRM_PRESSURE.ResumeLayout(False)
        Me.FRM_PRESSURE.PerformLayout()
        Me.FRM_TABLE.ResumeLayout(False)
        Me.FRM_TABLE.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
