Partial Class CalcLowering
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcLowering))
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.TB = New System.Windows.Forms.TabControl()
        Me.TB_PIPE = New System.Windows.Forms.TabPage()
        Me.FRM_PIPE = New System.Windows.Forms.GroupBox()
        Me.LBL_RHOMTRL = New System.Windows.Forms.Label()
        Me.CMD_SEL_PMD = New System.Windows.Forms.Button()
        Me.DAT_RHOMTRL = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_RHOUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_MODUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_XUS = New System.Windows.Forms.ComboBox()
        Me.CMD_SEL_POIS = New System.Windows.Forms.Button()
        Me.CMD_SEL_MOD = New System.Windows.Forms.Button()
        Me.CMD_SEL_XC = New System.Windows.Forms.Button()
        Me.DAT_POISSON = New System.Windows.Forms.TextBox()
        Me.LBL_POISSON = New System.Windows.Forms.Label()
        Me.DAT_EMOD = New System.Windows.Forms.TextBox()
        Me.LBL_EMOD = New System.Windows.Forms.Label()
        Me.DAT_XCOEFF = New System.Windows.Forms.TextBox()
        Me.LBL_XCOEFF = New System.Windows.Forms.Label()
        Me.UNITS_TO = New System.Windows.Forms.Label()
        Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox()
        Me.DAT_TO = New System.Windows.Forms.TextBox()
        Me.LBL_TO = New System.Windows.Forms.Label()
        Me.DAT_TI = New System.Windows.Forms.TextBox()
        Me.LBL_TI = New System.Windows.Forms.Label()
        Me.CMD_BACK1 = New System.Windows.Forms.Button()
        Me.CMD_NEXT1 = New System.Windows.Forms.Button()
        Me.CMD_PIPE_INFO = New System.Windows.Forms.Button()
        Me.CMD_SEL_PIPE = New System.Windows.Forms.Button()
        Me.CMD_SMYS = New System.Windows.Forms.Button()
        Me.DAT_SMYS = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_SMYS = New System.Windows.Forms.ComboBox()
        Me.DAT_LST_OD = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_DUS = New System.Windows.Forms.ComboBox()
        Me.DAT_THICK = New System.Windows.Forms.TextBox()
        Me.DAT_P = New System.Windows.Forms.TextBox()
        Me.LBL_PMAX = New System.Windows.Forms.Label()
        Me.LBL_THICK = New System.Windows.Forms.Label()
        Me.LBL_SMYS = New System.Windows.Forms.Label()
        Me.UNITS_THICK = New System.Windows.Forms.Label()
        Me.LBL_OD = New System.Windows.Forms.Label()
        Me.TB_TRENCH = New System.Windows.Forms.TabPage()
        Me.FRM_TRENCH = New System.Windows.Forms.GroupBox()
        Me.OPT_ELEV = New System.Windows.Forms.RadioButton()
        Me.OPT_DEPTH = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.UNITS_STA = New System.Windows.Forms.Label()
        Me.DAT_STATION = New System.Windows.Forms.TextBox()
        Me.CK_STA = New System.Windows.Forms.CheckBox()
        Me.UNIT_LST_STAUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_PIPE_OBST = New System.Windows.Forms.Label()
        Me.DAT_PIPE_OBST = New System.Windows.Forms.TextBox()
        Me.LBL_LOB = New System.Windows.Forms.Label()
        Me.DAT_INTERVAL = New System.Windows.Forms.TextBox()
        Me.LBL_INTERVAL = New System.Windows.Forms.Label()
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
        Me.DAT_DFACT = New System.Windows.Forms.TextBox()
        Me.LBL_DFACT = New System.Windows.Forms.Label()
        Me.DAT_ZPIPE = New System.Windows.Forms.TextBox()
        Me.LBL_ZPIPE = New System.Windows.Forms.Label()
        Me.CMD_BACK2 = New System.Windows.Forms.Button()
        Me.CMD_NEXT2 = New System.Windows.Forms.Button()
        Me.LBL_DSTRESS = New System.Windows.Forms.Label()
        Me.CK_HORIZONTAL = New System.Windows.Forms.CheckBox()
        Me.UNIT_LST_SUS = New System.Windows.Forms.ComboBox()
        Me.DAT_DSTRESS = New System.Windows.Forms.TextBox()
        Me.TB_PROFILE = New System.Windows.Forms.TabPage()
        Me.FRM_EXPROFILE = New System.Windows.Forms.GroupBox()
        Me.DAT_EXPROF = New System.Windows.Forms.TextBox()
        Me.GRD_EXPROFILE = New System.Windows.Forms.DataGridView()
        Me.LBL_EXPROFILE = New System.Windows.Forms.Label()
        Me.CMD_CLEAR_PROF = New System.Windows.Forms.Button()
        Me.IMG_DEL = New System.Windows.Forms.PictureBox()
        Me.IMG_INSERT = New System.Windows.Forms.PictureBox()
        Me.IMG_ADD = New System.Windows.Forms.PictureBox()
        Me.CMD_BACK3 = New System.Windows.Forms.Button()
        Me.CMD_NEXT3 = New System.Windows.Forms.Button()
        Me.TB_STA = New System.Windows.Forms.TabPage()
        Me.FRM_STATION = New System.Windows.Forms.GroupBox()
        Me.LBL_NOSTA = New System.Windows.Forms.Label()
        Me.LBL_LOPROFILE = New System.Windows.Forms.Label()
        Me.GRD_LOPROFILE = New System.Windows.Forms.DataGridView()
        Me.CMD_BACK4 = New System.Windows.Forms.Button()
        Me.CMD_NEXT4 = New System.Windows.Forms.Button()
        Me.TB_GRAPH = New System.Windows.Forms.TabPage()
        Me.FRM_GRAPH = New System.Windows.Forms.GroupBox()
        Me.CMD_NEXT5 = New System.Windows.Forms.Button()
        Me.CMD_BACK5 = New System.Windows.Forms.Button()
        Me.LBL_NOGRAPH = New System.Windows.Forms.Label()
        Me.GRF_PIPE_PROFILE = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.GRD_OTHER = New System.Windows.Forms.DataGridView()
        Me.LST_METHOD = New System.Windows.Forms.ComboBox()
        Me.DAT_STRESSAVAIL = New System.Windows.Forms.TextBox()
        Me.DAT_LTRENCH = New System.Windows.Forms.TextBox()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_COPY_GRF = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_SAVE_GRF = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_COPY_STA = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_SAVE_STA = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_PASTE_PROF = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRM_CALC = New System.Windows.Forms.GroupBox()
        Me.LBL_STRESSAVAIL = New System.Windows.Forms.Label()
        Me.UNITS_BSTRESS = New System.Windows.Forms.Label()
        Me.UNITS_LTRENCH = New System.Windows.Forms.Label()
        Me.LBL_LTRENCH = New System.Windows.Forms.Label()
        Me.LBL_OTHER = New System.Windows.Forms.Label()
        Me.FRM_METHOD = New System.Windows.Forms.GroupBox()
        Me.TB.SuspendLayout()
        Me.TB_PIPE.SuspendLayout()
        Me.FRM_PIPE.SuspendLayout()
        Me.TB_TRENCH.SuspendLayout()
        Me.FRM_TRENCH.SuspendLayout()
        Me.TB_PROFILE.SuspendLayout()
        Me.FRM_EXPROFILE.SuspendLayout()
        CType(Me.GRD_EXPROFILE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_DEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_INSERT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_ADD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TB_STA.SuspendLayout()
        Me.FRM_STATION.SuspendLayout()
        CType(Me.GRD_LOPROFILE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TB_GRAPH.SuspendLayout()
        Me.FRM_GRAPH.SuspendLayout()
        CType(Me.GRF_PIPE_PROFILE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GRD_OTHER, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CON_MEN.SuspendLayout()
        Me.FRM_CALC.SuspendLayout()
        Me.FRM_METHOD.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_CLEAR
        '
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(202, 538)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(190, 25)
        Me.CMD_CLEAR.TabIndex = 4
        Me.CMD_CLEAR.Text = "Clea&r"
        Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
        Me.CMD_CLEAR.UseVisualStyleBackColor = False
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(396, 538)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(190, 25)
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 566)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(151, 25)
        Me.CMD_CANCEL.TabIndex = 7
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'TB
        '
        Me.TB.Controls.Add(Me.TB_PIPE)
        Me.TB.Controls.Add(Me.TB_TRENCH)
        Me.TB.Controls.Add(Me.TB_PROFILE)
        Me.TB.Controls.Add(Me.TB_STA)
        Me.TB.Controls.Add(Me.TB_GRAPH)
        Me.TB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB.ItemSize = New System.Drawing.Size(42, 18)
        Me.TB.Location = New System.Drawing.Point(8, 64)
        Me.TB.Name = "TB"
        Me.TB.SelectedIndex = 0
        Me.TB.Size = New System.Drawing.Size(771, 273)
        Me.TB.TabIndex = 1
        Me.TT.SetToolTip(Me.TB, "Click To Display The Associated Data")
        '
        'TB_PIPE
        '
        Me.TB_PIPE.Controls.Add(Me.FRM_PIPE)
        Me.TB_PIPE.Location = New System.Drawing.Point(4, 22)
        Me.TB_PIPE.Name = "TB_PIPE"
        Me.TB_PIPE.Size = New System.Drawing.Size(763, 247)
        Me.TB_PIPE.TabIndex = 0
        Me.TB_PIPE.Text = "Pipe Data"
        '
        'FRM_PIPE
        '
        Me.FRM_PIPE.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_PIPE.Controls.Add(Me.LBL_RHOMTRL)
        Me.FRM_PIPE.Controls.Add(Me.CMD_SEL_PMD)
        Me.FRM_PIPE.Controls.Add(Me.DAT_RHOMTRL)
        Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_RHOUS)
        Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_MODUS)
        Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_XUS)
        Me.FRM_PIPE.Controls.Add(Me.CMD_SEL_POIS)
        Me.FRM_PIPE.Controls.Add(Me.CMD_SEL_MOD)
        Me.FRM_PIPE.Controls.Add(Me.CMD_SEL_XC)
        Me.FRM_PIPE.Controls.Add(Me.DAT_POISSON)
        Me.FRM_PIPE.Controls.Add(Me.LBL_POISSON)
        Me.FRM_PIPE.Controls.Add(Me.DAT_EMOD)
        Me.FRM_PIPE.Controls.Add(Me.LBL_EMOD)
        Me.FRM_PIPE.Controls.Add(Me.DAT_XCOEFF)
        Me.FRM_PIPE.Controls.Add(Me.LBL_XCOEFF)
        Me.FRM_PIPE.Controls.Add(Me.UNITS_TO)
        Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_PIPE.Controls.Add(Me.DAT_TO)
        Me.FRM_PIPE.Controls.Add(Me.LBL_TO)
        Me.FRM_PIPE.Controls.Add(Me.DAT_TI)
        Me.FRM_PIPE.Controls.Add(Me.LBL_TI)
        Me.FRM_PIPE.Controls.Add(Me.CMD_BACK1)
        Me.FRM_PIPE.Controls.Add(Me.CMD_NEXT1)
        Me.FRM_PIPE.Controls.Add(Me.CMD_PIPE_INFO)
        Me.FRM_PIPE.Controls.Add(Me.CMD_SEL_PIPE)
        Me.FRM_PIPE.Controls.Add(Me.CMD_SMYS)
        Me.FRM_PIPE.Controls.Add(Me.DAT_SMYS)
        Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_SMYS)
        Me.FRM_PIPE.Controls.Add(Me.DAT_LST_OD)
        Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_DUS)
        Me.FRM_PIPE.Controls.Add(Me.DAT_THICK)
        Me.FRM_PIPE.Controls.Add(Me.DAT_P)
        Me.FRM_PIPE.Controls.Add(Me.LBL_PMAX)
        Me.FRM_PIPE.Controls.Add(Me.LBL_THICK)
        Me.FRM_PIPE.Controls.Add(Me.LBL_SMYS)
        Me.FRM_PIPE.Controls.Add(Me.UNITS_THICK)
        Me.FRM_PIPE.Controls.Add(Me.LBL_OD)
        Me.FRM_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_PIPE.Location = New System.Drawing.Point(8, 4)
        Me.FRM_PIPE.Name = "FRM_PIPE"
        Me.FRM_PIPE.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_PIPE.Size = New System.Drawing.Size(747, 237)
        Me.FRM_PIPE.TabIndex = 0
        Me.FRM_PIPE.TabStop = False
        '
        'LBL_RHOMTRL
        '
        Me.LBL_RHOMTRL.AutoSize = True
        Me.LBL_RHOMTRL.Location = New System.Drawing.Point(16, 120)
        Me.LBL_RHOMTRL.Name = "LBL_RHOMTRL"
        Me.LBL_RHOMTRL.Size = New System.Drawing.Size(109, 14)
        Me.LBL_RHOMTRL.TabIndex = 16
        Me.LBL_RHOMTRL.Text = "Pipe Material Density:"
        '
        'CMD_SEL_PMD
        '
        Me.CMD_SEL_PMD.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_PMD.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_PMD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_PMD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_PMD.Location = New System.Drawing.Point(128, 116)
        Me.CMD_SEL_PMD.Name = "CMD_SEL_PMD"
        Me.CMD_SEL_PMD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_PMD.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_PMD.TabIndex = 17
        Me.CMD_SEL_PMD.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_PMD, "Click To Display A Selection Screen")
        Me.CMD_SEL_PMD.UseVisualStyleBackColor = False
        '
        'DAT_RHOMTRL
        '
        Me.DAT_RHOMTRL.AcceptsReturn = True
        Me.DAT_RHOMTRL.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_RHOMTRL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_RHOMTRL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_RHOMTRL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_RHOMTRL.Location = New System.Drawing.Point(144, 116)
        Me.DAT_RHOMTRL.MaxLength = 0
        Me.DAT_RHOMTRL.Multiline = True
        Me.DAT_RHOMTRL.Name = "DAT_RHOMTRL"
        Me.DAT_RHOMTRL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_RHOMTRL.Size = New System.Drawing.Size(109, 22)
        Me.DAT_RHOMTRL.TabIndex = 18
        Me.TT.SetToolTip(Me.DAT_RHOMTRL, "Type A Value Or Click '?' To Display A Selection Screen")
        '
        'UNIT_LST_RHOUS
        '
        Me.UNIT_LST_RHOUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_RHOUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_RHOUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_RHOUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_RHOUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_RHOUS.Location = New System.Drawing.Point(256, 116)
        Me.UNIT_LST_RHOUS.Name = "UNIT_LST_RHOUS"
        Me.UNIT_LST_RHOUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_RHOUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_RHOUS.TabIndex = 19
        Me.TT.SetToolTip(Me.UNIT_LST_RHOUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(644, 20)
        Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
        Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS.TabIndex = 25
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_MODUS
        '
        Me.UNIT_LST_MODUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_MODUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_MODUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_MODUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_MODUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_MODUS.Location = New System.Drawing.Point(256, 92)
        Me.UNIT_LST_MODUS.Name = "UNIT_LST_MODUS"
        Me.UNIT_LST_MODUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_MODUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_MODUS.TabIndex = 15
        Me.TT.SetToolTip(Me.UNIT_LST_MODUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_XUS
        '
        Me.UNIT_LST_XUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_XUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_XUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_XUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_XUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_XUS.Location = New System.Drawing.Point(644, 92)
        Me.UNIT_LST_XUS.Name = "UNIT_LST_XUS"
        Me.UNIT_LST_XUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_XUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_XUS.TabIndex = 35
        Me.TT.SetToolTip(Me.UNIT_LST_XUS, "Dimensional Units - Select A Unit From The List")
        '
        'CMD_SEL_POIS
        '
        Me.CMD_SEL_POIS.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_POIS.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_POIS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_POIS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_POIS.Location = New System.Drawing.Point(128, 140)
        Me.CMD_SEL_POIS.Name = "CMD_SEL_POIS"
        Me.CMD_SEL_POIS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_POIS.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_POIS.TabIndex = 21
        Me.CMD_SEL_POIS.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_POIS, "Click To Display A Selection Screen")
        Me.CMD_SEL_POIS.UseVisualStyleBackColor = False
        '
        'CMD_SEL_MOD
        '
        Me.CMD_SEL_MOD.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_MOD.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_MOD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_MOD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_MOD.Location = New System.Drawing.Point(128, 92)
        Me.CMD_SEL_MOD.Name = "CMD_SEL_MOD"
        Me.CMD_SEL_MOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_MOD.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_MOD.TabIndex = 13
        Me.CMD_SEL_MOD.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_MOD, "Click To Display A Selection Screen")
        Me.CMD_SEL_MOD.UseVisualStyleBackColor = False
        '
        'CMD_SEL_XC
        '
        Me.CMD_SEL_XC.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_XC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_XC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_XC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_XC.Location = New System.Drawing.Point(544, 92)
        Me.CMD_SEL_XC.Name = "CMD_SEL_XC"
        Me.CMD_SEL_XC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_XC.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_XC.TabIndex = 33
        Me.CMD_SEL_XC.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_XC, "Click To Display A Selection Screen")
        Me.CMD_SEL_XC.UseVisualStyleBackColor = False
        '
        'DAT_POISSON
        '
        Me.DAT_POISSON.Location = New System.Drawing.Point(144, 140)
        Me.DAT_POISSON.Multiline = True
        Me.DAT_POISSON.Name = "DAT_POISSON"
        Me.DAT_POISSON.Size = New System.Drawing.Size(109, 22)
        Me.DAT_POISSON.TabIndex = 22
        Me.TT.SetToolTip(Me.DAT_POISSON, "Type A Value Or Click '?' To Display A Selection Screen")
        '
        'LBL_POISSON
        '
        Me.LBL_POISSON.AutoSize = True
        Me.LBL_POISSON.Location = New System.Drawing.Point(16, 144)
        Me.LBL_POISSON.Name = "LBL_POISSON"
        Me.LBL_POISSON.Size = New System.Drawing.Size(83, 14)
        Me.LBL_POISSON.TabIndex = 20
        Me.LBL_POISSON.Text = "Poisson's Ratio:"
        '
        'DAT_EMOD
        '
        Me.DAT_EMOD.Location = New System.Drawing.Point(144, 92)
        Me.DAT_EMOD.Multiline = True
        Me.DAT_EMOD.Name = "DAT_EMOD"
        Me.DAT_EMOD.Size = New System.Drawing.Size(109, 22)
        Me.DAT_EMOD.TabIndex = 14
        Me.TT.SetToolTip(Me.DAT_EMOD, "Type A Value Or Click '?' To Display A Selection Screen")
        '
        'LBL_EMOD
        '
        Me.LBL_EMOD.AutoSize = True
        Me.LBL_EMOD.Location = New System.Drawing.Point(16, 96)
        Me.LBL_EMOD.Name = "LBL_EMOD"
        Me.LBL_EMOD.Size = New System.Drawing.Size(108, 14)
        Me.LBL_EMOD.TabIndex = 12
        Me.LBL_EMOD.Text = "Modulus Of Elasticty:"
        '
        'DAT_XCOEFF
        '
        Me.DAT_XCOEFF.Location = New System.Drawing.Point(560, 92)
        Me.DAT_XCOEFF.Multiline = True
        Me.DAT_XCOEFF.Name = "DAT_XCOEFF"
        Me.DAT_XCOEFF.Size = New System.Drawing.Size(81, 22)
        Me.DAT_XCOEFF.TabIndex = 34
        Me.TT.SetToolTip(Me.DAT_XCOEFF, "Type A Value Or Click '?' To Display A Selection Screen")
        '
        'LBL_XCOEFF
        '
        Me.LBL_XCOEFF.AutoSize = True
        Me.LBL_XCOEFF.Location = New System.Drawing.Point(384, 96)
        Me.LBL_XCOEFF.Name = "LBL_XCOEFF"
        Me.LBL_XCOEFF.Size = New System.Drawing.Size(156, 14)
        Me.LBL_XCOEFF.TabIndex = 32
        Me.LBL_XCOEFF.Text = "Thermal Expansion Coefficient:"
        '
        'UNITS_TO
        '
        Me.UNITS_TO.AutoSize = True
        Me.UNITS_TO.Location = New System.Drawing.Point(648, 72)
        Me.UNITS_TO.Name = "UNITS_TO"
        Me.UNITS_TO.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_TO.TabIndex = 31
        Me.UNITS_TO.Text = "Units"
        '
        'UNIT_LST_TUS
        '
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.FormattingEnabled = True
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(644, 44)
        Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
        Me.UNIT_LST_TUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_TUS.TabIndex = 28
        Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_TO
        '
        Me.DAT_TO.Location = New System.Drawing.Point(560, 68)
        Me.DAT_TO.Multiline = True
        Me.DAT_TO.Name = "DAT_TO"
        Me.DAT_TO.Size = New System.Drawing.Size(81, 22)
        Me.DAT_TO.TabIndex = 30
        Me.TT.SetToolTip(Me.DAT_TO, "Type A Value")
        '
        'LBL_TO
        '
        Me.LBL_TO.AutoSize = True
        Me.LBL_TO.Location = New System.Drawing.Point(385, 72)
        Me.LBL_TO.Name = "LBL_TO"
        Me.LBL_TO.Size = New System.Drawing.Size(135, 14)
        Me.LBL_TO.TabIndex = 29
        Me.LBL_TO.Text = "Temperature At Movement:"
        '
        'DAT_TI
        '
        Me.DAT_TI.Location = New System.Drawing.Point(560, 44)
        Me.DAT_TI.Multiline = True
        Me.DAT_TI.Name = "DAT_TI"
        Me.DAT_TI.Size = New System.Drawing.Size(81, 22)
        Me.DAT_TI.TabIndex = 27
        Me.TT.SetToolTip(Me.DAT_TI, "Type A Value")
        '
        'LBL_TI
        '
        Me.LBL_TI.AutoSize = True
        Me.LBL_TI.Location = New System.Drawing.Point(385, 48)
        Me.LBL_TI.Name = "LBL_TI"
        Me.LBL_TI.Size = New System.Drawing.Size(136, 14)
        Me.LBL_TI.TabIndex = 26
        Me.LBL_TI.Text = "Temperature At Installation:"
        '
        'CMD_BACK1
        '
        Me.CMD_BACK1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK1.Location = New System.Drawing.Point(16, 198)
        Me.CMD_BACK1.Name = "CMD_BACK1"
        Me.CMD_BACK1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK1.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK1.TabIndex = 36
        Me.CMD_BACK1.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK1, "Click To Display The Previous Data Tab")
        Me.CMD_BACK1.UseVisualStyleBackColor = False
        '
        'CMD_NEXT1
        '
        Me.CMD_NEXT1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT1.Location = New System.Drawing.Point(676, 198)
        Me.CMD_NEXT1.Name = "CMD_NEXT1"
        Me.CMD_NEXT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT1.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT1.TabIndex = 37
        Me.CMD_NEXT1.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT1, "Click To Display The Next Data Tab")
        Me.CMD_NEXT1.UseVisualStyleBackColor = False
        '
        'CMD_PIPE_INFO
        '
        Me.CMD_PIPE_INFO.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PIPE_INFO.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PIPE_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PIPE_INFO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PIPE_INFO.Location = New System.Drawing.Point(347, 20)
        Me.CMD_PIPE_INFO.Name = "CMD_PIPE_INFO"
        Me.CMD_PIPE_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PIPE_INFO.Size = New System.Drawing.Size(13, 20)
        Me.CMD_PIPE_INFO.TabIndex = 4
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
        Me.CMD_SEL_PIPE.Location = New System.Drawing.Point(128, 20)
        Me.CMD_SEL_PIPE.Name = "CMD_SEL_PIPE"
        Me.CMD_SEL_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_PIPE.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_PIPE.TabIndex = 1
        Me.CMD_SEL_PIPE.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_PIPE, "Click To Display A Selection Screen")
        Me.CMD_SEL_PIPE.UseVisualStyleBackColor = False
        '
        'CMD_SMYS
        '
        Me.CMD_SMYS.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SMYS.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SMYS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SMYS.Location = New System.Drawing.Point(128, 68)
        Me.CMD_SMYS.Name = "CMD_SMYS"
        Me.CMD_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SMYS.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SMYS.TabIndex = 9
        Me.CMD_SMYS.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SMYS, "Click To Display A Selection Screen")
        Me.CMD_SMYS.UseVisualStyleBackColor = False
        '
        'DAT_SMYS
        '
        Me.DAT_SMYS.AcceptsReturn = True
        Me.DAT_SMYS.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_SMYS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SMYS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SMYS.Location = New System.Drawing.Point(144, 68)
        Me.DAT_SMYS.MaxLength = 0
        Me.DAT_SMYS.Multiline = True
        Me.DAT_SMYS.Name = "DAT_SMYS"
        Me.DAT_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SMYS.Size = New System.Drawing.Size(109, 22)
        Me.DAT_SMYS.TabIndex = 10
        Me.TT.SetToolTip(Me.DAT_SMYS, "Type A Value Or Click '?' To Display A Selection Screen")
        '
        'UNIT_LST_SMYS
        '
        Me.UNIT_LST_SMYS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_SMYS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_SMYS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_SMYS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_SMYS.Location = New System.Drawing.Point(256, 68)
        Me.UNIT_LST_SMYS.Name = "UNIT_LST_SMYS"
        Me.UNIT_LST_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_SMYS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_SMYS.TabIndex = 11
        Me.TT.SetToolTip(Me.UNIT_LST_SMYS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_LST_OD
        '
        Me.DAT_LST_OD.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_OD.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_OD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_OD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_OD.Location = New System.Drawing.Point(144, 20)
        Me.DAT_LST_OD.Name = "DAT_LST_OD"
        Me.DAT_LST_OD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_OD.Size = New System.Drawing.Size(109, 22)
        Me.DAT_LST_OD.TabIndex = 2
        Me.DAT_LST_OD.Text = "LST"
        Me.TT.SetToolTip(Me.DAT_LST_OD, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection S" &
        "creen")
        '
        'UNIT_LST_DUS
        '
        Me.UNIT_LST_DUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DUS.Location = New System.Drawing.Point(256, 20)
        Me.UNIT_LST_DUS.Name = "UNIT_LST_DUS"
        Me.UNIT_LST_DUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_DUS.TabIndex = 3
        Me.TT.SetToolTip(Me.UNIT_LST_DUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_THICK
        '
        Me.DAT_THICK.AcceptsReturn = True
        Me.DAT_THICK.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_THICK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_THICK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_THICK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_THICK.Location = New System.Drawing.Point(144, 44)
        Me.DAT_THICK.MaxLength = 0
        Me.DAT_THICK.Multiline = True
        Me.DAT_THICK.Name = "DAT_THICK"
        Me.DAT_THICK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_THICK.Size = New System.Drawing.Size(109, 22)
        Me.DAT_THICK.TabIndex = 6
        Me.TT.SetToolTip(Me.DAT_THICK, "Type A Value")
        '
        'DAT_P
        '
        Me.DAT_P.AcceptsReturn = True
        Me.DAT_P.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_P.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_P.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_P.Location = New System.Drawing.Point(560, 20)
        Me.DAT_P.MaxLength = 0
        Me.DAT_P.Multiline = True
        Me.DAT_P.Name = "DAT_P"
        Me.DAT_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_P.Size = New System.Drawing.Size(81, 22)
        Me.DAT_P.TabIndex = 24
        Me.TT.SetToolTip(Me.DAT_P, "Type A Value")
        '
        'LBL_PMAX
        '
        Me.LBL_PMAX.AutoSize = True
        Me.LBL_PMAX.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PMAX.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PMAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PMAX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PMAX.Location = New System.Drawing.Point(384, 24)
        Me.LBL_PMAX.Name = "LBL_PMAX"
        Me.LBL_PMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PMAX.Size = New System.Drawing.Size(151, 14)
        Me.LBL_PMAX.TabIndex = 23
        Me.LBL_PMAX.Text = "Maximum Operating Pressure:"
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
        'LBL_SMYS
        '
        Me.LBL_SMYS.AutoSize = True
        Me.LBL_SMYS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SMYS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SMYS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SMYS.Location = New System.Drawing.Point(16, 72)
        Me.LBL_SMYS.Name = "LBL_SMYS"
        Me.LBL_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SMYS.Size = New System.Drawing.Size(40, 14)
        Me.LBL_SMYS.TabIndex = 8
        Me.LBL_SMYS.Text = "SMYS:"
        '
        'UNITS_THICK
        '
        Me.UNITS_THICK.AutoSize = True
        Me.UNITS_THICK.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_THICK.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_THICK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_THICK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_THICK.Location = New System.Drawing.Point(260, 48)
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
        'TB_TRENCH
        '
        Me.TB_TRENCH.Controls.Add(Me.FRM_TRENCH)
        Me.TB_TRENCH.Location = New System.Drawing.Point(4, 22)
        Me.TB_TRENCH.Name = "TB_TRENCH"
        Me.TB_TRENCH.Size = New System.Drawing.Size(763, 247)
        Me.TB_TRENCH.TabIndex = 1
        Me.TB_TRENCH.Text = "Trench Data"
        '
        'FRM_TRENCH
        '
        Me.FRM_TRENCH.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_TRENCH.Controls.Add(Me.OPT_ELEV)
        Me.FRM_TRENCH.Controls.Add(Me.OPT_DEPTH)
        Me.FRM_TRENCH.Controls.Add(Me.Label1)
        Me.FRM_TRENCH.Controls.Add(Me.UNITS_STA)
        Me.FRM_TRENCH.Controls.Add(Me.DAT_STATION)
        Me.FRM_TRENCH.Controls.Add(Me.CK_STA)
        Me.FRM_TRENCH.Controls.Add(Me.UNIT_LST_STAUS)
        Me.FRM_TRENCH.Controls.Add(Me.UNIT_PIPE_OBST)
        Me.FRM_TRENCH.Controls.Add(Me.DAT_PIPE_OBST)
        Me.FRM_TRENCH.Controls.Add(Me.LBL_LOB)
        Me.FRM_TRENCH.Controls.Add(Me.DAT_INTERVAL)
        Me.FRM_TRENCH.Controls.Add(Me.LBL_INTERVAL)
        Me.FRM_TRENCH.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_TRENCH.Controls.Add(Me.DAT_DFACT)
        Me.FRM_TRENCH.Controls.Add(Me.LBL_DFACT)
        Me.FRM_TRENCH.Controls.Add(Me.DAT_ZPIPE)
        Me.FRM_TRENCH.Controls.Add(Me.LBL_ZPIPE)
        Me.FRM_TRENCH.Controls.Add(Me.CMD_BACK2)
        Me.FRM_TRENCH.Controls.Add(Me.CMD_NEXT2)
        Me.FRM_TRENCH.Controls.Add(Me.LBL_DSTRESS)
        Me.FRM_TRENCH.Controls.Add(Me.CK_HORIZONTAL)
        Me.FRM_TRENCH.Controls.Add(Me.UNIT_LST_SUS)
        Me.FRM_TRENCH.Controls.Add(Me.DAT_DSTRESS)
        Me.FRM_TRENCH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_TRENCH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_TRENCH.Location = New System.Drawing.Point(8, 4)
        Me.FRM_TRENCH.Name = "FRM_TRENCH"
        Me.FRM_TRENCH.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_TRENCH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_TRENCH.Size = New System.Drawing.Size(749, 237)
        Me.FRM_TRENCH.TabIndex = 0
        Me.FRM_TRENCH.TabStop = False
        '
        'OPT_ELEV
        '
        Me.OPT_ELEV.AutoSize = True
        Me.OPT_ELEV.Location = New System.Drawing.Point(352, 23)
        Me.OPT_ELEV.Name = "OPT_ELEV"
        Me.OPT_ELEV.Size = New System.Drawing.Size(68, 18)
        Me.OPT_ELEV.TabIndex = 2
        Me.OPT_ELEV.TabStop = True
        Me.OPT_ELEV.Text = "Elevation"
        Me.OPT_ELEV.UseVisualStyleBackColor = True
        '
        'OPT_DEPTH
        '
        Me.OPT_DEPTH.AutoSize = True
        Me.OPT_DEPTH.Location = New System.Drawing.Point(260, 23)
        Me.OPT_DEPTH.Name = "OPT_DEPTH"
        Me.OPT_DEPTH.Size = New System.Drawing.Size(53, 18)
        Me.OPT_DEPTH.TabIndex = 1
        Me.OPT_DEPTH.TabStop = True
        Me.OPT_DEPTH.Text = "Depth"
        Me.OPT_DEPTH.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Buried Pipe:"
        '
        'UNITS_STA
        '
        Me.UNITS_STA.AutoSize = True
        Me.UNITS_STA.Location = New System.Drawing.Point(632, 48)
        Me.UNITS_STA.Name = "UNITS_STA"
        Me.UNITS_STA.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_STA.TabIndex = 9
        Me.UNITS_STA.Text = "Units"
        Me.UNITS_STA.Visible = False
        '
        'DAT_STATION
        '
        Me.DAT_STATION.Location = New System.Drawing.Point(544, 44)
        Me.DAT_STATION.Multiline = True
        Me.DAT_STATION.Name = "DAT_STATION"
        Me.DAT_STATION.Size = New System.Drawing.Size(81, 22)
        Me.DAT_STATION.TabIndex = 8
        Me.TT.SetToolTip(Me.DAT_STATION, "Type A Value")
        Me.DAT_STATION.Visible = False
        '
        'CK_STA
        '
        Me.CK_STA.AutoSize = True
        Me.CK_STA.Location = New System.Drawing.Point(462, 47)
        Me.CK_STA.Name = "CK_STA"
        Me.CK_STA.Size = New System.Drawing.Size(76, 18)
        Me.CK_STA.TabIndex = 7
        Me.CK_STA.Text = "At Station:"
        Me.CK_STA.UseVisualStyleBackColor = True
        '
        'UNIT_LST_STAUS
        '
        Me.UNIT_LST_STAUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_STAUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_STAUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_STAUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_STAUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_STAUS.Location = New System.Drawing.Point(344, 68)
        Me.UNIT_LST_STAUS.Name = "UNIT_LST_STAUS"
        Me.UNIT_LST_STAUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_STAUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_STAUS.TabIndex = 12
        Me.TT.SetToolTip(Me.UNIT_LST_STAUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_PIPE_OBST
        '
        Me.UNIT_PIPE_OBST.AutoSize = True
        Me.UNIT_PIPE_OBST.Location = New System.Drawing.Point(348, 96)
        Me.UNIT_PIPE_OBST.Name = "UNIT_PIPE_OBST"
        Me.UNIT_PIPE_OBST.Size = New System.Drawing.Size(31, 14)
        Me.UNIT_PIPE_OBST.TabIndex = 15
        Me.UNIT_PIPE_OBST.Text = "Units"
        '
        'DAT_PIPE_OBST
        '
        Me.DAT_PIPE_OBST.Location = New System.Drawing.Point(260, 92)
        Me.DAT_PIPE_OBST.Multiline = True
        Me.DAT_PIPE_OBST.Name = "DAT_PIPE_OBST"
        Me.DAT_PIPE_OBST.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PIPE_OBST.TabIndex = 14
        Me.TT.SetToolTip(Me.DAT_PIPE_OBST, "Type A Value")
        '
        'LBL_LOB
        '
        Me.LBL_LOB.AutoSize = True
        Me.LBL_LOB.Location = New System.Drawing.Point(16, 96)
        Me.LBL_LOB.Name = "LBL_LOB"
        Me.LBL_LOB.Size = New System.Drawing.Size(125, 14)
        Me.LBL_LOB.TabIndex = 13
        Me.LBL_LOB.Text = "Pipe Obstruction Length:"
        '
        'DAT_INTERVAL
        '
        Me.DAT_INTERVAL.Location = New System.Drawing.Point(260, 68)
        Me.DAT_INTERVAL.Multiline = True
        Me.DAT_INTERVAL.Name = "DAT_INTERVAL"
        Me.DAT_INTERVAL.Size = New System.Drawing.Size(81, 22)
        Me.DAT_INTERVAL.TabIndex = 11
        Me.TT.SetToolTip(Me.DAT_INTERVAL, "Type A Value")
        '
        'LBL_INTERVAL
        '
        Me.LBL_INTERVAL.AutoSize = True
        Me.LBL_INTERVAL.Location = New System.Drawing.Point(16, 72)
        Me.LBL_INTERVAL.Name = "LBL_INTERVAL"
        Me.LBL_INTERVAL.Size = New System.Drawing.Size(95, 14)
        Me.LBL_INTERVAL.TabIndex = 10
        Me.LBL_INTERVAL.Text = "Stationing Interval:"
        Me.TT.SetToolTip(Me.LBL_INTERVAL, "Distance Between Each Station")
        '
        'UNIT_LST_ZUS
        '
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(344, 44)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_ZUS.TabIndex = 6
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_DFACT
        '
        Me.DAT_DFACT.Location = New System.Drawing.Point(260, 140)
        Me.DAT_DFACT.Multiline = True
        Me.DAT_DFACT.Name = "DAT_DFACT"
        Me.DAT_DFACT.Size = New System.Drawing.Size(81, 22)
        Me.DAT_DFACT.TabIndex = 20
        Me.TT.SetToolTip(Me.DAT_DFACT, "Type A Value")
        '
        'LBL_DFACT
        '
        Me.LBL_DFACT.AutoSize = True
        Me.LBL_DFACT.Location = New System.Drawing.Point(16, 144)
        Me.LBL_DFACT.Name = "LBL_DFACT"
        Me.LBL_DFACT.Size = New System.Drawing.Size(77, 14)
        Me.LBL_DFACT.TabIndex = 19
        Me.LBL_DFACT.Text = "Design Factor:"
        Me.TT.SetToolTip(Me.LBL_DFACT, "Value Between 0 and 1")
        '
        'DAT_ZPIPE
        '
        Me.DAT_ZPIPE.Location = New System.Drawing.Point(260, 44)
        Me.DAT_ZPIPE.Multiline = True
        Me.DAT_ZPIPE.Name = "DAT_ZPIPE"
        Me.DAT_ZPIPE.Size = New System.Drawing.Size(81, 22)
        Me.DAT_ZPIPE.TabIndex = 5
        Me.TT.SetToolTip(Me.DAT_ZPIPE, "Type A Value")
        '
        'LBL_ZPIPE
        '
        Me.LBL_ZPIPE.AutoSize = True
        Me.LBL_ZPIPE.Location = New System.Drawing.Point(16, 48)
        Me.LBL_ZPIPE.Name = "LBL_ZPIPE"
        Me.LBL_ZPIPE.Size = New System.Drawing.Size(116, 14)
        Me.LBL_ZPIPE.TabIndex = 4
        Me.LBL_ZPIPE.Text = "Desired Pipe Elevation:"
        '
        'CMD_BACK2
        '
        Me.CMD_BACK2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK2.Location = New System.Drawing.Point(16, 198)
        Me.CMD_BACK2.Name = "CMD_BACK2"
        Me.CMD_BACK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK2.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK2.TabIndex = 21
        Me.CMD_BACK2.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK2, "Click To Display The Previous Data Tab")
        Me.CMD_BACK2.UseVisualStyleBackColor = False
        '
        'CMD_NEXT2
        '
        Me.CMD_NEXT2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT2.Location = New System.Drawing.Point(676, 198)
        Me.CMD_NEXT2.Name = "CMD_NEXT2"
        Me.CMD_NEXT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT2.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT2.TabIndex = 22
        Me.CMD_NEXT2.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT2, "Click To Display The Next Data Tab")
        Me.CMD_NEXT2.UseVisualStyleBackColor = False
        '
        'LBL_DSTRESS
        '
        Me.LBL_DSTRESS.AutoSize = True
        Me.LBL_DSTRESS.Location = New System.Drawing.Point(16, 120)
        Me.LBL_DSTRESS.Name = "LBL_DSTRESS"
        Me.LBL_DSTRESS.Size = New System.Drawing.Size(169, 14)
        Me.LBL_DSTRESS.TabIndex = 16
        Me.LBL_DSTRESS.Text = "Stress Due To Existing Deflection:"
        '
        'CK_HORIZONTAL
        '
        Me.CK_HORIZONTAL.AutoSize = True
        Me.CK_HORIZONTAL.Location = New System.Drawing.Point(462, 23)
        Me.CK_HORIZONTAL.Name = "CK_HORIZONTAL"
        Me.CK_HORIZONTAL.Size = New System.Drawing.Size(107, 18)
        Me.CK_HORIZONTAL.TabIndex = 3
        Me.CK_HORIZONTAL.Text = "Horizontal Profile"
        Me.CK_HORIZONTAL.UseVisualStyleBackColor = True
        '
        'UNIT_LST_SUS
        '
        Me.UNIT_LST_SUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_SUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_SUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_SUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_SUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_SUS.Location = New System.Drawing.Point(344, 116)
        Me.UNIT_LST_SUS.Name = "UNIT_LST_SUS"
        Me.UNIT_LST_SUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_SUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_SUS.TabIndex = 18
        Me.TT.SetToolTip(Me.UNIT_LST_SUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_DSTRESS
        '
        Me.DAT_DSTRESS.Location = New System.Drawing.Point(260, 116)
        Me.DAT_DSTRESS.Multiline = True
        Me.DAT_DSTRESS.Name = "DAT_DSTRESS"
        Me.DAT_DSTRESS.Size = New System.Drawing.Size(81, 22)
        Me.DAT_DSTRESS.TabIndex = 17
        Me.TT.SetToolTip(Me.DAT_DSTRESS, "Type A Value")
        '
        'TB_PROFILE
        '
        Me.TB_PROFILE.Controls.Add(Me.FRM_EXPROFILE)
        Me.TB_PROFILE.Location = New System.Drawing.Point(4, 22)
        Me.TB_PROFILE.Name = "TB_PROFILE"
        Me.TB_PROFILE.Size = New System.Drawing.Size(763, 247)
        Me.TB_PROFILE.TabIndex = 2
        Me.TB_PROFILE.Text = "Existing Profile"
        '
        'FRM_EXPROFILE
        '
        Me.FRM_EXPROFILE.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_EXPROFILE.Controls.Add(Me.DAT_EXPROF)
        Me.FRM_EXPROFILE.Controls.Add(Me.GRD_EXPROFILE)
        Me.FRM_EXPROFILE.Controls.Add(Me.LBL_EXPROFILE)
        Me.FRM_EXPROFILE.Controls.Add(Me.CMD_CLEAR_PROF)
        Me.FRM_EXPROFILE.Controls.Add(Me.IMG_DEL)
        Me.FRM_EXPROFILE.Controls.Add(Me.IMG_INSERT)
        Me.FRM_EXPROFILE.Controls.Add(Me.IMG_ADD)
        Me.FRM_EXPROFILE.Controls.Add(Me.CMD_BACK3)
        Me.FRM_EXPROFILE.Controls.Add(Me.CMD_NEXT3)
        Me.FRM_EXPROFILE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_EXPROFILE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_EXPROFILE.Location = New System.Drawing.Point(8, 4)
        Me.FRM_EXPROFILE.Name = "FRM_EXPROFILE"
        Me.FRM_EXPROFILE.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_EXPROFILE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_EXPROFILE.Size = New System.Drawing.Size(749, 237)
        Me.FRM_EXPROFILE.TabIndex = 0
        Me.FRM_EXPROFILE.TabStop = False
        '
        'DAT_EXPROF
        '
        Me.DAT_EXPROF.AcceptsReturn = True
        Me.DAT_EXPROF.Location = New System.Drawing.Point(288, 104)
        Me.DAT_EXPROF.Multiline = True
        Me.DAT_EXPROF.Name = "DAT_EXPROF"
        Me.DAT_EXPROF.Size = New System.Drawing.Size(81, 22)
        Me.DAT_EXPROF.TabIndex = 2
        Me.DAT_EXPROF.Visible = False
        '
        'GRD_EXPROFILE
        '
        Me.GRD_EXPROFILE.AllowUserToAddRows = False
        Me.GRD_EXPROFILE.AllowUserToDeleteRows = False
        Me.GRD_EXPROFILE.AllowUserToResizeRows = False
        Me.GRD_EXPROFILE.BackgroundColor = System.Drawing.SystemColors.Window
        Me.GRD_EXPROFILE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GRD_EXPROFILE.ColumnHeadersHeight = 22
        Me.GRD_EXPROFILE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GRD_EXPROFILE.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GRD_EXPROFILE.Location = New System.Drawing.Point(16, 52)
        Me.GRD_EXPROFILE.MultiSelect = False
        Me.GRD_EXPROFILE.Name = "GRD_EXPROFILE"
        Me.GRD_EXPROFILE.RowHeadersVisible = False
        Me.GRD_EXPROFILE.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.GRD_EXPROFILE.Size = New System.Drawing.Size(717, 137)
        Me.GRD_EXPROFILE.TabIndex = 3
        Me.TT.SetToolTip(Me.GRD_EXPROFILE, "Calculated Values")
        '
        'LBL_EXPROFILE
        '
        Me.LBL_EXPROFILE.AutoSize = True
        Me.LBL_EXPROFILE.Location = New System.Drawing.Point(16, 32)
        Me.LBL_EXPROFILE.Name = "LBL_EXPROFILE"
        Me.LBL_EXPROFILE.Size = New System.Drawing.Size(109, 14)
        Me.LBL_EXPROFILE.TabIndex = 1
        Me.LBL_EXPROFILE.Text = "Existing Pipe Profile..."
        '
        'CMD_CLEAR_PROF
        '
        Me.CMD_CLEAR_PROF.Location = New System.Drawing.Point(534, 26)
        Me.CMD_CLEAR_PROF.Name = "CMD_CLEAR_PROF"
        Me.CMD_CLEAR_PROF.Size = New System.Drawing.Size(96, 23)
        Me.CMD_CLEAR_PROF.TabIndex = 0
        Me.CMD_CLEAR_PROF.Text = "Clear Data"
        Me.CMD_CLEAR_PROF.UseVisualStyleBackColor = True
        '
        'IMG_DEL
        '
        Me.IMG_DEL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IMG_DEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_DEL.Image = CType(resources.GetObject("IMG_DEL.Image"), System.Drawing.Image)
        Me.IMG_DEL.Location = New System.Drawing.Point(699, 16)
        Me.IMG_DEL.Name = "IMG_DEL"
        Me.IMG_DEL.Size = New System.Drawing.Size(34, 33)
        Me.IMG_DEL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IMG_DEL.TabIndex = 99
        Me.IMG_DEL.TabStop = False
        Me.TT.SetToolTip(Me.IMG_DEL, "Click To Delete The Current Row")
        '
        'IMG_INSERT
        '
        Me.IMG_INSERT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IMG_INSERT.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_INSERT.Image = CType(resources.GetObject("IMG_INSERT.Image"), System.Drawing.Image)
        Me.IMG_INSERT.Location = New System.Drawing.Point(667, 16)
        Me.IMG_INSERT.Name = "IMG_INSERT"
        Me.IMG_INSERT.Size = New System.Drawing.Size(34, 33)
        Me.IMG_INSERT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IMG_INSERT.TabIndex = 98
        Me.IMG_INSERT.TabStop = False
        Me.TT.SetToolTip(Me.IMG_INSERT, "Click To Insert A Row Before The Current Row")
        '
        'IMG_ADD
        '
        Me.IMG_ADD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IMG_ADD.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_ADD.Image = CType(resources.GetObject("IMG_ADD.Image"), System.Drawing.Image)
        Me.IMG_ADD.Location = New System.Drawing.Point(635, 16)
        Me.IMG_ADD.Name = "IMG_ADD"
        Me.IMG_ADD.Size = New System.Drawing.Size(34, 33)
        Me.IMG_ADD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IMG_ADD.TabIndex = 97
        Me.IMG_ADD.TabStop = False
        Me.TT.SetToolTip(Me.IMG_ADD, "Click To Add A New Row To The End Of The Table")
        '
        'CMD_BACK3
        '
        Me.CMD_BACK3.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK3.Location = New System.Drawing.Point(16, 198)
        Me.CMD_BACK3.Name = "CMD_BACK3"
        Me.CMD_BACK3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK3.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK3.TabIndex = 4
        Me.CMD_BACK3.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK3, "Click To Display The Previous Data Tab")
        Me.CMD_BACK3.UseVisualStyleBackColor = False
        '
        'CMD_NEXT3
        '
        Me.CMD_NEXT3.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT3.Location = New System.Drawing.Point(676, 198)
        Me.CMD_NEXT3.Name = "CMD_NEXT3"
        Me.CMD_NEXT3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT3.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT3.TabIndex = 5
        Me.CMD_NEXT3.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT3, "Click To Display The Next Data Tab")
        Me.CMD_NEXT3.UseVisualStyleBackColor = False
        '
        'TB_STA
        '
        Me.TB_STA.BackColor = System.Drawing.SystemColors.Control
        Me.TB_STA.Controls.Add(Me.FRM_STATION)
        Me.TB_STA.Location = New System.Drawing.Point(4, 22)
        Me.TB_STA.Name = "TB_STA"
        Me.TB_STA.Size = New System.Drawing.Size(763, 247)
        Me.TB_STA.TabIndex = 4
        Me.TB_STA.Text = "Stationing"
        '
        'FRM_STATION
        '
        Me.FRM_STATION.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_STATION.Controls.Add(Me.LBL_NOSTA)
        Me.FRM_STATION.Controls.Add(Me.LBL_LOPROFILE)
        Me.FRM_STATION.Controls.Add(Me.GRD_LOPROFILE)
        Me.FRM_STATION.Controls.Add(Me.CMD_BACK4)
        Me.FRM_STATION.Controls.Add(Me.CMD_NEXT4)
        Me.FRM_STATION.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_STATION.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_STATION.Location = New System.Drawing.Point(8, 4)
        Me.FRM_STATION.Name = "FRM_STATION"
        Me.FRM_STATION.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_STATION.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_STATION.Size = New System.Drawing.Size(749, 237)
        Me.FRM_STATION.TabIndex = 1
        Me.FRM_STATION.TabStop = False
        '
        'LBL_NOSTA
        '
        Me.LBL_NOSTA.AutoSize = True
        Me.LBL_NOSTA.Location = New System.Drawing.Point(296, 88)
        Me.LBL_NOSTA.Name = "LBL_NOSTA"
        Me.LBL_NOSTA.Size = New System.Drawing.Size(161, 14)
        Me.LBL_NOSTA.TabIndex = 2
        Me.LBL_NOSTA.Text = "*** Calculation Not Completed ***"
        '
        'LBL_LOPROFILE
        '
        Me.LBL_LOPROFILE.AutoSize = True
        Me.LBL_LOPROFILE.Location = New System.Drawing.Point(16, 20)
        Me.LBL_LOPROFILE.Name = "LBL_LOPROFILE"
        Me.LBL_LOPROFILE.Size = New System.Drawing.Size(116, 14)
        Me.LBL_LOPROFILE.TabIndex = 0
        Me.LBL_LOPROFILE.Text = "Lowered Pipe Profile..."
        Me.LBL_LOPROFILE.Visible = False
        '
        'GRD_LOPROFILE
        '
        Me.GRD_LOPROFILE.AllowUserToAddRows = False
        Me.GRD_LOPROFILE.AllowUserToDeleteRows = False
        Me.GRD_LOPROFILE.AllowUserToResizeRows = False
        Me.GRD_LOPROFILE.BackgroundColor = System.Drawing.SystemColors.Window
        Me.GRD_LOPROFILE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GRD_LOPROFILE.ColumnHeadersHeight = 22
        Me.GRD_LOPROFILE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GRD_LOPROFILE.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GRD_LOPROFILE.Location = New System.Drawing.Point(16, 40)
        Me.GRD_LOPROFILE.MultiSelect = False
        Me.GRD_LOPROFILE.Name = "GRD_LOPROFILE"
        Me.GRD_LOPROFILE.RowHeadersVisible = False
        Me.GRD_LOPROFILE.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.GRD_LOPROFILE.Size = New System.Drawing.Size(717, 149)
        Me.GRD_LOPROFILE.StandardTab = True
        Me.GRD_LOPROFILE.TabIndex = 1
        Me.TT.SetToolTip(Me.GRD_LOPROFILE, "Calculated Values")
        Me.GRD_LOPROFILE.Visible = False
        '
        'CMD_BACK4
        '
        Me.CMD_BACK4.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK4.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK4.Location = New System.Drawing.Point(16, 198)
        Me.CMD_BACK4.Name = "CMD_BACK4"
        Me.CMD_BACK4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK4.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK4.TabIndex = 3
        Me.CMD_BACK4.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK4, "Click To Display The Previous Data Tab")
        Me.CMD_BACK4.UseVisualStyleBackColor = False
        '
        'CMD_NEXT4
        '
        Me.CMD_NEXT4.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT4.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT4.Location = New System.Drawing.Point(676, 198)
        Me.CMD_NEXT4.Name = "CMD_NEXT4"
        Me.CMD_NEXT4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT4.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT4.TabIndex = 4
        Me.CMD_NEXT4.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT4, "Click To Display The Next Data Tab")
        Me.CMD_NEXT4.UseVisualStyleBackColor = False
        '
        'TB_GRAPH
        '
        Me.TB_GRAPH.BackColor = System.Drawing.SystemColors.Control
        Me.TB_GRAPH.Controls.Add(Me.FRM_GRAPH)
        Me.TB_GRAPH.Location = New System.Drawing.Point(4, 22)
        Me.TB_GRAPH.Name = "TB_GRAPH"
        Me.TB_GRAPH.Size = New System.Drawing.Size(763, 247)
        Me.TB_GRAPH.TabIndex = 3
        Me.TB_GRAPH.Text = "Lowered Profile"
        '
        'FRM_GRAPH
        '
        Me.FRM_GRAPH.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_GRAPH.Controls.Add(Me.CMD_NEXT5)
        Me.FRM_GRAPH.Controls.Add(Me.CMD_BACK5)
        Me.FRM_GRAPH.Controls.Add(Me.LBL_NOGRAPH)
        Me.FRM_GRAPH.Controls.Add(Me.GRF_PIPE_PROFILE)
        Me.FRM_GRAPH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_GRAPH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_GRAPH.Location = New System.Drawing.Point(8, 4)
        Me.FRM_GRAPH.Name = "FRM_GRAPH"
        Me.FRM_GRAPH.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_GRAPH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_GRAPH.Size = New System.Drawing.Size(749, 237)
        Me.FRM_GRAPH.TabIndex = 0
        Me.FRM_GRAPH.TabStop = False
        '
        'CMD_NEXT5
        '
        Me.CMD_NEXT5.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT5.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT5.Location = New System.Drawing.Point(676, 198)
        Me.CMD_NEXT5.Name = "CMD_NEXT5"
        Me.CMD_NEXT5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT5.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT5.TabIndex = 3
        Me.CMD_NEXT5.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT5, "Click To Display The Next Data Tab")
        Me.CMD_NEXT5.UseVisualStyleBackColor = False
        '
        'CMD_BACK5
        '
        Me.CMD_BACK5.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK5.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK5.Location = New System.Drawing.Point(16, 198)
        Me.CMD_BACK5.Name = "CMD_BACK5"
        Me.CMD_BACK5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK5.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK5.TabIndex = 2
        Me.CMD_BACK5.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK5, "Click To Display The Previous Data Tab")
        Me.CMD_BACK5.UseVisualStyleBackColor = False
        '
        'LBL_NOGRAPH
        '
        Me.LBL_NOGRAPH.AutoSize = True
        Me.LBL_NOGRAPH.Location = New System.Drawing.Point(296, 88)
        Me.LBL_NOGRAPH.Name = "LBL_NOGRAPH"
        Me.LBL_NOGRAPH.Size = New System.Drawing.Size(161, 14)
        Me.LBL_NOGRAPH.TabIndex = 1
        Me.LBL_NOGRAPH.Text = "*** Calculation Not Completed ***"
        '
        'GRF_PIPE_PROFILE
        '
        Me.GRF_PIPE_PROFILE.BackColor = System.Drawing.SystemColors.Control
        Me.GRF_PIPE_PROFILE.BackSecondaryColor = System.Drawing.Color.Chocolate
        Me.GRF_PIPE_PROFILE.BorderlineColor = System.Drawing.Color.Black
        ChartArea1.AxisX.Title = "Trench Length [unit]"
        ChartArea1.AxisY.Title = "Elevation [unit]"
        ChartArea1.Name = "ChartArea1"
        Me.GRF_PIPE_PROFILE.ChartAreas.Add(ChartArea1)
        Legend1.Alignment = System.Drawing.StringAlignment.Center
        Legend1.BackColor = System.Drawing.SystemColors.Control
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend1.LegendItemOrder = System.Windows.Forms.DataVisualization.Charting.LegendItemOrder.ReversedSeriesOrder
        Legend1.MaximumAutoSize = 25.0!
        Legend1.Name = "Legend1"
        Me.GRF_PIPE_PROFILE.Legends.Add(Legend1)
        Me.GRF_PIPE_PROFILE.Location = New System.Drawing.Point(16, 16)
        Me.GRF_PIPE_PROFILE.Name = "GRF_PIPE_PROFILE"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.Legend = "Legend1"
        Series1.LegendText = "Lowered Pipe Profile"
        Series1.Name = "Lowered Pipe Profile"
        Series1.ToolTip = "Profile After Movement"
        Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series1.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series2.Legend = "Legend1"
        Series2.LegendText = "Existing Pipe Profile"
        Series2.Name = "Existing Pipe Profile"
        Series2.ToolTip = "Pre-Existing Pipe Profile"
        Series3.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series3.Color = System.Drawing.Color.Black
        Series3.Legend = "Legend1"
        Series3.LegendText = "Line Of Best Fit"
        Series3.Name = "Line Of Best Fit"
        Series3.ToolTip = "Center Line - Movement Profile"
        Me.GRF_PIPE_PROFILE.Series.Add(Series1)
        Me.GRF_PIPE_PROFILE.Series.Add(Series2)
        Me.GRF_PIPE_PROFILE.Series.Add(Series3)
        Me.GRF_PIPE_PROFILE.Size = New System.Drawing.Size(717, 201)
        Me.GRF_PIPE_PROFILE.TabIndex = 0
        Me.GRF_PIPE_PROFILE.Text = "Chart1"
        Me.GRF_PIPE_PROFILE.Visible = False
        '
        'CMD_NOTE
        '
        Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NOTE.Location = New System.Drawing.Point(590, 538)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(189, 25)
        Me.CMD_NOTE.TabIndex = 6
        Me.CMD_NOTE.Text = "No&tes"
        Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
        Me.CMD_NOTE.UseVisualStyleBackColor = False
        '
        'CMD_SAVE
        '
        Me.CMD_SAVE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SAVE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SAVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SAVE.Location = New System.Drawing.Point(318, 566)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(151, 25)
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
        Me.CMD_OPEN.Location = New System.Drawing.Point(163, 566)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(151, 25)
        Me.CMD_OPEN.TabIndex = 8
        Me.CMD_OPEN.Text = "&Open"
        Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
        Me.CMD_OPEN.UseVisualStyleBackColor = False
        '
        'CMD_CALC
        '
        Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 538)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(190, 25)
        Me.CMD_CALC.TabIndex = 3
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(473, 566)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(151, 25)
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(628, 566)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(122, 25)
        Me.CMD_CLOSE.TabIndex = 11
        Me.CMD_CLOSE.Text = "&Close"
        Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        '
        'GRD_OTHER
        '
        Me.GRD_OTHER.AllowUserToAddRows = False
        Me.GRD_OTHER.AllowUserToDeleteRows = False
        Me.GRD_OTHER.AllowUserToResizeRows = False
        Me.GRD_OTHER.BackgroundColor = System.Drawing.SystemColors.Window
        Me.GRD_OTHER.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GRD_OTHER.ColumnHeadersHeight = 22
        Me.GRD_OTHER.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GRD_OTHER.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GRD_OTHER.Location = New System.Drawing.Point(16, 68)
        Me.GRD_OTHER.MultiSelect = False
        Me.GRD_OTHER.Name = "GRD_OTHER"
        Me.GRD_OTHER.RowHeadersVisible = False
        Me.GRD_OTHER.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.GRD_OTHER.Size = New System.Drawing.Size(737, 107)
        Me.GRD_OTHER.StandardTab = True
        Me.GRD_OTHER.TabIndex = 13
        Me.TT.SetToolTip(Me.GRD_OTHER, "Calculated Values")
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
        Me.LST_METHOD.Size = New System.Drawing.Size(736, 22)
        Me.LST_METHOD.TabIndex = 0
        Me.TT.SetToolTip(Me.LST_METHOD, "Select An Item From The List")
        '
        'DAT_STRESSAVAIL
        '
        Me.DAT_STRESSAVAIL.AcceptsReturn = True
        Me.DAT_STRESSAVAIL.BackColor = System.Drawing.Color.Yellow
        Me.DAT_STRESSAVAIL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_STRESSAVAIL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_STRESSAVAIL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_STRESSAVAIL.Location = New System.Drawing.Point(585, 20)
        Me.DAT_STRESSAVAIL.MaxLength = 0
        Me.DAT_STRESSAVAIL.Multiline = True
        Me.DAT_STRESSAVAIL.Name = "DAT_STRESSAVAIL"
        Me.DAT_STRESSAVAIL.ReadOnly = True
        Me.DAT_STRESSAVAIL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_STRESSAVAIL.Size = New System.Drawing.Size(89, 22)
        Me.DAT_STRESSAVAIL.TabIndex = 7
        Me.DAT_STRESSAVAIL.TabStop = False
        Me.TT.SetToolTip(Me.DAT_STRESSAVAIL, "Calculated Value")
        '
        'DAT_LTRENCH
        '
        Me.DAT_LTRENCH.BackColor = System.Drawing.Color.Yellow
        Me.DAT_LTRENCH.Location = New System.Drawing.Point(210, 20)
        Me.DAT_LTRENCH.Multiline = True
        Me.DAT_LTRENCH.Name = "DAT_LTRENCH"
        Me.DAT_LTRENCH.ReadOnly = True
        Me.DAT_LTRENCH.Size = New System.Drawing.Size(89, 22)
        Me.DAT_LTRENCH.TabIndex = 4
        Me.DAT_LTRENCH.TabStop = False
        Me.TT.SetToolTip(Me.DAT_LTRENCH, "Calculated Value")
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(754, 566)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 12
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'CON_MEN
        '
        Me.CON_MEN.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_OPEN_DUP, Me.MENU_COPY_GRF, Me.MENU_SAVE_GRF, Me.MENU_COPY_STA, Me.MENU_SAVE_STA, Me.MENU_PASTE_PROF})
        Me.CON_MEN.Name = "CON_MEN"
        Me.CON_MEN.Size = New System.Drawing.Size(230, 136)
        '
        'MENU_OPEN_DUP
        '
        Me.MENU_OPEN_DUP.Name = "MENU_OPEN_DUP"
        Me.MENU_OPEN_DUP.Size = New System.Drawing.Size(229, 22)
        Me.MENU_OPEN_DUP.Text = "Open Duplicate Calculation"
        '
        'MENU_COPY_GRF
        '
        Me.MENU_COPY_GRF.Enabled = False
        Me.MENU_COPY_GRF.Name = "MENU_COPY_GRF"
        Me.MENU_COPY_GRF.Size = New System.Drawing.Size(229, 22)
        Me.MENU_COPY_GRF.Text = "Copy Graph To Clipboard"
        '
        'MENU_SAVE_GRF
        '
        Me.MENU_SAVE_GRF.Enabled = False
        Me.MENU_SAVE_GRF.Name = "MENU_SAVE_GRF"
        Me.MENU_SAVE_GRF.Size = New System.Drawing.Size(229, 22)
        Me.MENU_SAVE_GRF.Text = "Save Graph To File"
        '
        'MENU_COPY_STA
        '
        Me.MENU_COPY_STA.Enabled = False
        Me.MENU_COPY_STA.Name = "MENU_COPY_STA"
        Me.MENU_COPY_STA.Size = New System.Drawing.Size(229, 22)
        Me.MENU_COPY_STA.Text = "Copy Stationing To Clipboard"
        '
        'MENU_SAVE_STA
        '
        Me.MENU_SAVE_STA.Enabled = False
        Me.MENU_SAVE_STA.Name = "MENU_SAVE_STA"
        Me.MENU_SAVE_STA.Size = New System.Drawing.Size(229, 22)
        Me.MENU_SAVE_STA.Text = "Save Stationing To File"
        '
        'MENU_PASTE_PROF
        '
        Me.MENU_PASTE_PROF.Enabled = False
        Me.MENU_PASTE_PROF.Name = "MENU_PASTE_PROF"
        Me.MENU_PASTE_PROF.Size = New System.Drawing.Size(229, 22)
        Me.MENU_PASTE_PROF.Text = "Paste Profile From Clipboard"
        '
        'FRM_CALC
        '
        Me.FRM_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_CALC.Controls.Add(Me.DAT_STRESSAVAIL)
        Me.FRM_CALC.Controls.Add(Me.LBL_STRESSAVAIL)
        Me.FRM_CALC.Controls.Add(Me.UNITS_BSTRESS)
        Me.FRM_CALC.Controls.Add(Me.UNITS_LTRENCH)
        Me.FRM_CALC.Controls.Add(Me.DAT_LTRENCH)
        Me.FRM_CALC.Controls.Add(Me.LBL_LTRENCH)
        Me.FRM_CALC.Controls.Add(Me.GRD_OTHER)
        Me.FRM_CALC.Controls.Add(Me.LBL_OTHER)
        Me.FRM_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_CALC.Location = New System.Drawing.Point(8, 340)
        Me.FRM_CALC.Name = "FRM_CALC"
        Me.FRM_CALC.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_CALC.Size = New System.Drawing.Size(771, 191)
        Me.FRM_CALC.TabIndex = 2
        Me.FRM_CALC.TabStop = False
        Me.FRM_CALC.Text = "Calculated Values..."
        '
        'LBL_STRESSAVAIL
        '
        Me.LBL_STRESSAVAIL.AutoSize = True
        Me.LBL_STRESSAVAIL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_STRESSAVAIL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_STRESSAVAIL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_STRESSAVAIL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_STRESSAVAIL.Location = New System.Drawing.Point(385, 24)
        Me.LBL_STRESSAVAIL.Name = "LBL_STRESSAVAIL"
        Me.LBL_STRESSAVAIL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_STRESSAVAIL.Size = New System.Drawing.Size(181, 14)
        Me.LBL_STRESSAVAIL.TabIndex = 6
        Me.LBL_STRESSAVAIL.Text = "Total Stress Available For Lowering:"
        '
        'UNITS_BSTRESS
        '
        Me.UNITS_BSTRESS.AutoSize = True
        Me.UNITS_BSTRESS.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_BSTRESS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_BSTRESS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_BSTRESS.ForeColor = System.Drawing.Color.Black
        Me.UNITS_BSTRESS.Location = New System.Drawing.Point(681, 24)
        Me.UNITS_BSTRESS.Name = "UNITS_BSTRESS"
        Me.UNITS_BSTRESS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_BSTRESS.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_BSTRESS.TabIndex = 8
        Me.UNITS_BSTRESS.Text = "Units"
        '
        'UNITS_LTRENCH
        '
        Me.UNITS_LTRENCH.AutoSize = True
        Me.UNITS_LTRENCH.Location = New System.Drawing.Point(307, 24)
        Me.UNITS_LTRENCH.Name = "UNITS_LTRENCH"
        Me.UNITS_LTRENCH.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_LTRENCH.TabIndex = 5
        Me.UNITS_LTRENCH.Text = "Units"
        '
        'LBL_LTRENCH
        '
        Me.LBL_LTRENCH.AutoSize = True
        Me.LBL_LTRENCH.Location = New System.Drawing.Point(16, 24)
        Me.LBL_LTRENCH.Name = "LBL_LTRENCH"
        Me.LBL_LTRENCH.Size = New System.Drawing.Size(169, 14)
        Me.LBL_LTRENCH.TabIndex = 3
        Me.LBL_LTRENCH.Text = "Minimum Required Trench Length:"
        '
        'LBL_OTHER
        '
        Me.LBL_OTHER.AutoSize = True
        Me.LBL_OTHER.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_OTHER.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OTHER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OTHER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OTHER.Location = New System.Drawing.Point(16, 48)
        Me.LBL_OTHER.Name = "LBL_OTHER"
        Me.LBL_OTHER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OTHER.Size = New System.Drawing.Size(79, 14)
        Me.LBL_OTHER.TabIndex = 12
        Me.LBL_OTHER.Text = "Other Values..."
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
        Me.FRM_METHOD.Size = New System.Drawing.Size(771, 57)
        Me.FRM_METHOD.TabIndex = 0
        Me.FRM_METHOD.TabStop = False
        Me.FRM_METHOD.Text = "Calculation Method..."
        '
        'CalcLowering
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(787, 610)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.FRM_METHOD)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.TB)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.FRM_CALC)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(22, 70)
        Me.MaximizeBox = False
        Me.Name = "CalcLowering"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Pipe Lowering..."
        Me.TopMost = True
        Me.TB.ResumeLayout(False)
        Me.TB_PIPE.ResumeLayout(False)
        Me.FRM_PIPE.ResumeLayout(False)
        Me.FRM_PIPE.PerformLayout()
        Me.TB_TRENCH.ResumeLayout(False)
        Me.FRM_TRENCH.ResumeLayout(False)
        Me.FRM_TRENCH.PerformLayout()
        Me.TB_PROFILE.ResumeLayout(False)
        Me.FRM_EXPROFILE.ResumeLayout(False)
        Me.FRM_EXPROFILE.PerformLayout()
        CType(Me.GRD_EXPROFILE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_DEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_INSERT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_ADD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TB_STA.ResumeLayout(False)
        Me.FRM_STATION.ResumeLayout(False)
        Me.FRM_STATION.PerformLayout()
        CType(Me.GRD_LOPROFILE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TB_GRAPH.ResumeLayout(False)
        Me.FRM_GRAPH.ResumeLayout(False)
        Me.FRM_GRAPH.PerformLayout()
        CType(Me.GRF_PIPE_PROFILE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GRD_OTHER, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CON_MEN.ResumeLayout(False)
        Me.FRM_CALC.ResumeLayout(False)
        Me.FRM_CALC.PerformLayout()
        Me.FRM_METHOD.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
