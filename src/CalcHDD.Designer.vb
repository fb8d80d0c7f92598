Partial Class CalcHDD
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcHDD))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.TB = New System.Windows.Forms.TabControl()
        Me.TB_pipe_data = New System.Windows.Forms.TabPage()
        Me.FRM_PIPE = New System.Windows.Forms.GroupBox()
        Me.CMD_SEL_DEN = New System.Windows.Forms.Button()
        Me.LBL_PDENSITY = New System.Windows.Forms.Label()
        Me.DAT_PIPE_DENSITY = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_DENUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_SUS = New System.Windows.Forms.ComboBox()
        Me.CMD_SEL_PR = New System.Windows.Forms.Button()
        Me.CMD_SEL_MOD = New System.Windows.Forms.Button()
        Me.DAT_POISSON = New System.Windows.Forms.TextBox()
        Me.LBL_POISSON = New System.Windows.Forms.Label()
        Me.DAT_MODULUS = New System.Windows.Forms.TextBox()
        Me.LBL_MODULUS = New System.Windows.Forms.Label()
        Me.CMD_BACK1 = New System.Windows.Forms.Button()
        Me.CMD_NEXT1 = New System.Windows.Forms.Button()
        Me.CMD_PIPE_INFO = New System.Windows.Forms.Button()
        Me.CMD_SEL_PIPE = New System.Windows.Forms.Button()
        Me.DAT_LST_OD = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_DUS = New System.Windows.Forms.ComboBox()
        Me.DAT_THICK = New System.Windows.Forms.TextBox()
        Me.LBL_THICK = New System.Windows.Forms.Label()
        Me.UNITS_THICK = New System.Windows.Forms.Label()
        Me.LBL_OD = New System.Windows.Forms.Label()
        Me.TB_bore_soil = New System.Windows.Forms.TabPage()
        Me.FRM_BOREDATA = New System.Windows.Forms.GroupBox()
        Me.UNITS_ENTRY_L = New System.Windows.Forms.Label()
        Me.UNIT_LST_LUS = New System.Windows.Forms.ComboBox()
        Me.LBL_RADIUS = New System.Windows.Forms.Label()
        Me.DAT_RADIUS = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_RADIUS = New System.Windows.Forms.ComboBox()
        Me.DAT_ENTRY_LENGTH = New System.Windows.Forms.TextBox()
        Me.LBL_ENTRY_LENGTH = New System.Windows.Forms.Label()
        Me.UNITS_EXIT_ANGLE = New System.Windows.Forms.Label()
        Me.DAT_EXIT_ANGLE = New System.Windows.Forms.TextBox()
        Me.LBL_EXIT_ANGLE = New System.Windows.Forms.Label()
        Me.UNIT_LST_ANGLEUS = New System.Windows.Forms.ComboBox()
        Me.DAT_ENTRY_ANGLE = New System.Windows.Forms.TextBox()
        Me.LBL_ENTRY_ANGLE = New System.Windows.Forms.Label()
        Me.UNITS_OBST_Z = New System.Windows.Forms.Label()
        Me.DAT_OBST_LOW_ELV = New System.Windows.Forms.TextBox()
        Me.LBL_OBST_LOW_ELV = New System.Windows.Forms.Label()
        Me.DAT_SLURRY_DENSITY = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_DENUS2 = New System.Windows.Forms.ComboBox()
        Me.LBL_SLURRY_DENSITY = New System.Windows.Forms.Label()
        Me.DAT_SOIL_COEFF = New System.Windows.Forms.TextBox()
        Me.LBL_SOIL_COEFF = New System.Windows.Forms.Label()
        Me.DAT_SLURRY_COEFF = New System.Windows.Forms.TextBox()
        Me.LBL_SLURRY_COEFF = New System.Windows.Forms.Label()
        Me.UNITS_OBST_L = New System.Windows.Forms.Label()
        Me.DAT_OBST_LENGTH = New System.Windows.Forms.TextBox()
        Me.LBL_OBST_LENGTH = New System.Windows.Forms.Label()
        Me.DAT_DEPTH = New System.Windows.Forms.TextBox()
        Me.LBL_DEPTH = New System.Windows.Forms.Label()
        Me.DAT_INTERVAL = New System.Windows.Forms.TextBox()
        Me.LBL_INTERVAL = New System.Windows.Forms.Label()
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
        Me.CMD_BACK2 = New System.Windows.Forms.Button()
        Me.CMD_NEXT2 = New System.Windows.Forms.Button()
        Me.TB_stationing = New System.Windows.Forms.TabPage()
        Me.FRM_STATION = New System.Windows.Forms.GroupBox()
        Me.LBL_STAT_NT_COMPUTED = New System.Windows.Forms.Label()
        Me.LBL_LOPROF = New System.Windows.Forms.Label()
        Me.GRD_STA = New System.Windows.Forms.DataGridView()
        Me.CMD_BACK4 = New System.Windows.Forms.Button()
        Me.CMD_NEXT4 = New System.Windows.Forms.Button()
        Me.TB_pipe_profile = New System.Windows.Forms.TabPage()
        Me.FRM_BOREPROF = New System.Windows.Forms.GroupBox()
        Me.LBL_GRF_NT_COMPUTED = New System.Windows.Forms.Label()
        Me.GRF_BORE = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.CMD_BACK5 = New System.Windows.Forms.Button()
        Me.CMD_NEXT5 = New System.Windows.Forms.Button()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.DAT_MAXPULL = New System.Windows.Forms.TextBox()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.GRD = New System.Windows.Forms.DataGridView()
        Me.LST_METHOD = New System.Windows.Forms.ComboBox()
        Me.DAT_PULLALLOW = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_FORCEUS = New System.Windows.Forms.ComboBox()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.FRM_CALC = New System.Windows.Forms.GroupBox()
        Me.LBL_LTOTAL = New System.Windows.Forms.Label()
        Me.UNITS_FORCE = New System.Windows.Forms.Label()
        Me.LBL_MAXPULL = New System.Windows.Forms.Label()
        Me.LBL_OTHER = New System.Windows.Forms.Label()
        Me.FRM_METHOD = New System.Windows.Forms.GroupBox()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_COPY_GRF = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_SAVE_GRF = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_COPY_STA = New System.Windows.Forms.ToolStripMenuItem()
        Me.TB.SuspendLayout()
        Me.TB_pipe_data.SuspendLayout()
        Me.FRM_PIPE.SuspendLayout()
        Me.TB_bore_soil.SuspendLayout()
        Me.FRM_BOREDATA.SuspendLayout()
        Me.TB_stationing.SuspendLayout()
        Me.FRM_STATION.SuspendLayout()
        CType(Me.GRD_STA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TB_pipe_profile.SuspendLayout()
        Me.FRM_BOREPROF.SuspendLayout()
        CType(Me.GRF_BORE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GRD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FRM_CALC.SuspendLayout()
        Me.FRM_METHOD.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_CLEAR
        '
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(202, 544)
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
        Me.CMD_HELP.Location = New System.Drawing.Point(396, 544)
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 572)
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
        Me.TB.Controls.Add(Me.TB_pipe_data)
        Me.TB.Controls.Add(Me.TB_bore_soil)
        Me.TB.Controls.Add(Me.TB_stationing)
        Me.TB.Controls.Add(Me.TB_pipe_profile)
        Me.TB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB.ItemSize = New System.Drawing.Size(42, 18)
        Me.TB.Location = New System.Drawing.Point(8, 64)
        Me.TB.Name = "TB"
        Me.TB.SelectedIndex = 0
        Me.TB.Size = New System.Drawing.Size(771, 270)
        Me.TB.TabIndex = 1
        Me.TT.SetToolTip(Me.TB, "Click To Display The Associated Data")
        '
        'TB_pipe_data
        '
        Me.TB_pipe_data.Controls.Add(Me.FRM_PIPE)
        Me.TB_pipe_data.Location = New System.Drawing.Point(4, 22)
        Me.TB_pipe_data.Name = "TB_pipe_data"
        Me.TB_pipe_data.Size = New System.Drawing.Size(763, 244)
        Me.TB_pipe_data.TabIndex = 0
        Me.TB_pipe_data.Text = "Pipe Data"
        '
        'FRM_PIPE
        '
        Me.FRM_PIPE.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_PIPE.Controls.Add(Me.CMD_SEL_DEN)
        Me.FRM_PIPE.Controls.Add(Me.LBL_PDENSITY)
        Me.FRM_PIPE.Controls.Add(Me.DAT_PIPE_DENSITY)
        Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_DENUS)
        Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_SUS)
        Me.FRM_PIPE.Controls.Add(Me.CMD_SEL_PR)
        Me.FRM_PIPE.Controls.Add(Me.CMD_SEL_MOD)
        Me.FRM_PIPE.Controls.Add(Me.DAT_POISSON)
        Me.FRM_PIPE.Controls.Add(Me.LBL_POISSON)
        Me.FRM_PIPE.Controls.Add(Me.DAT_MODULUS)
        Me.FRM_PIPE.Controls.Add(Me.LBL_MODULUS)
        Me.FRM_PIPE.Controls.Add(Me.CMD_BACK1)
        Me.FRM_PIPE.Controls.Add(Me.CMD_NEXT1)
        Me.FRM_PIPE.Controls.Add(Me.CMD_PIPE_INFO)
        Me.FRM_PIPE.Controls.Add(Me.CMD_SEL_PIPE)
        Me.FRM_PIPE.Controls.Add(Me.DAT_LST_OD)
        Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_DUS)
        Me.FRM_PIPE.Controls.Add(Me.DAT_THICK)
        Me.FRM_PIPE.Controls.Add(Me.LBL_THICK)
        Me.FRM_PIPE.Controls.Add(Me.UNITS_THICK)
        Me.FRM_PIPE.Controls.Add(Me.LBL_OD)
        Me.FRM_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_PIPE.Location = New System.Drawing.Point(8, 4)
        Me.FRM_PIPE.Name = "FRM_PIPE"
        Me.FRM_PIPE.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_PIPE.Size = New System.Drawing.Size(749, 237)
        Me.FRM_PIPE.TabIndex = 0
        Me.FRM_PIPE.TabStop = False
        '
        'CMD_SEL_DEN
        '
        Me.CMD_SEL_DEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_DEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_DEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_DEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_DEN.Location = New System.Drawing.Point(204, 68)
        Me.CMD_SEL_DEN.Name = "CMD_SEL_DEN"
        Me.CMD_SEL_DEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_DEN.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_DEN.TabIndex = 9
        Me.CMD_SEL_DEN.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_DEN, "Click To Display A Selection Screen")
        Me.CMD_SEL_DEN.UseVisualStyleBackColor = False
        '
        'LBL_PDENSITY
        '
        Me.LBL_PDENSITY.AutoSize = True
        Me.LBL_PDENSITY.Location = New System.Drawing.Point(16, 72)
        Me.LBL_PDENSITY.Name = "LBL_PDENSITY"
        Me.LBL_PDENSITY.Size = New System.Drawing.Size(109, 14)
        Me.LBL_PDENSITY.TabIndex = 8
        Me.LBL_PDENSITY.Text = "Pipe Material Density:"
        '
        'DAT_PIPE_DENSITY
        '
        Me.DAT_PIPE_DENSITY.AcceptsReturn = True
        Me.DAT_PIPE_DENSITY.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PIPE_DENSITY.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PIPE_DENSITY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PIPE_DENSITY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PIPE_DENSITY.Location = New System.Drawing.Point(220, 68)
        Me.DAT_PIPE_DENSITY.MaxLength = 0
        Me.DAT_PIPE_DENSITY.Multiline = True
        Me.DAT_PIPE_DENSITY.Name = "DAT_PIPE_DENSITY"
        Me.DAT_PIPE_DENSITY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PIPE_DENSITY.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PIPE_DENSITY.TabIndex = 10
        Me.TT.SetToolTip(Me.DAT_PIPE_DENSITY, "Type A Value Or Click '?' To Display A Selection Screen")
        '
        'UNIT_LST_DENUS
        '
        Me.UNIT_LST_DENUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DENUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DENUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DENUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DENUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DENUS.Location = New System.Drawing.Point(304, 68)
        Me.UNIT_LST_DENUS.Name = "UNIT_LST_DENUS"
        Me.UNIT_LST_DENUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DENUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_DENUS.TabIndex = 11
        Me.TT.SetToolTip(Me.UNIT_LST_DENUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_SUS
        '
        Me.UNIT_LST_SUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_SUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_SUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_SUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_SUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_SUS.Location = New System.Drawing.Point(304, 92)
        Me.UNIT_LST_SUS.Name = "UNIT_LST_SUS"
        Me.UNIT_LST_SUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_SUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_SUS.TabIndex = 15
        Me.TT.SetToolTip(Me.UNIT_LST_SUS, "Dimensional Units - Select A Unit From The List")
        '
        'CMD_SEL_PR
        '
        Me.CMD_SEL_PR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_PR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_PR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_PR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_PR.Location = New System.Drawing.Point(204, 116)
        Me.CMD_SEL_PR.Name = "CMD_SEL_PR"
        Me.CMD_SEL_PR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_PR.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_PR.TabIndex = 17
        Me.CMD_SEL_PR.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_PR, "Click To Display A Selection Screen")
        Me.CMD_SEL_PR.UseVisualStyleBackColor = False
        '
        'CMD_SEL_MOD
        '
        Me.CMD_SEL_MOD.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_MOD.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_MOD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_MOD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_MOD.Location = New System.Drawing.Point(204, 92)
        Me.CMD_SEL_MOD.Name = "CMD_SEL_MOD"
        Me.CMD_SEL_MOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_MOD.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_MOD.TabIndex = 13
        Me.CMD_SEL_MOD.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_MOD, "Click To Display A Selection Screen")
        Me.CMD_SEL_MOD.UseVisualStyleBackColor = False
        '
        'DAT_POISSON
        '
        Me.DAT_POISSON.Location = New System.Drawing.Point(220, 116)
        Me.DAT_POISSON.Multiline = True
        Me.DAT_POISSON.Name = "DAT_POISSON"
        Me.DAT_POISSON.Size = New System.Drawing.Size(82, 22)
        Me.DAT_POISSON.TabIndex = 18
        Me.TT.SetToolTip(Me.DAT_POISSON, "Type A Value Or Click '?' To Display A Selection Screen")
        '
        'LBL_POISSON
        '
        Me.LBL_POISSON.AutoSize = True
        Me.LBL_POISSON.Location = New System.Drawing.Point(16, 120)
        Me.LBL_POISSON.Name = "LBL_POISSON"
        Me.LBL_POISSON.Size = New System.Drawing.Size(83, 14)
        Me.LBL_POISSON.TabIndex = 16
        Me.LBL_POISSON.Text = "Poisson's Ratio:"
        '
        'DAT_MODULUS
        '
        Me.DAT_MODULUS.Location = New System.Drawing.Point(220, 92)
        Me.DAT_MODULUS.Multiline = True
        Me.DAT_MODULUS.Name = "DAT_MODULUS"
        Me.DAT_MODULUS.Size = New System.Drawing.Size(81, 22)
        Me.DAT_MODULUS.TabIndex = 14
        Me.TT.SetToolTip(Me.DAT_MODULUS, "Type A Value Or Click '?' To Display A Selection Screen")
        '
        'LBL_MODULUS
        '
        Me.LBL_MODULUS.AutoSize = True
        Me.LBL_MODULUS.Location = New System.Drawing.Point(16, 96)
        Me.LBL_MODULUS.Name = "LBL_MODULUS"
        Me.LBL_MODULUS.Size = New System.Drawing.Size(98, 14)
        Me.LBL_MODULUS.TabIndex = 12
        Me.LBL_MODULUS.Text = "Apparent Modulus:"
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
        Me.CMD_BACK1.TabIndex = 19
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
        Me.CMD_NEXT1.TabIndex = 20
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
        Me.CMD_PIPE_INFO.Location = New System.Drawing.Point(395, 20)
        Me.CMD_PIPE_INFO.Name = "CMD_PIPE_INFO"
        Me.CMD_PIPE_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PIPE_INFO.Size = New System.Drawing.Size(13, 20)
        Me.CMD_PIPE_INFO.TabIndex = 4
        Me.CMD_PIPE_INFO.Text = "i"
        Me.TT.SetToolTip(Me.CMD_PIPE_INFO, "Click To Display The Selected Pipe Data")
        Me.CMD_PIPE_INFO.UseVisualStyleBackColor = False
        '
        'CMD_SEL_PIPE
        '
        Me.CMD_SEL_PIPE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_PIPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_PIPE.Location = New System.Drawing.Point(113, 20)
        Me.CMD_SEL_PIPE.Name = "CMD_SEL_PIPE"
        Me.CMD_SEL_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_PIPE.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_PIPE.TabIndex = 1
        Me.CMD_SEL_PIPE.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_PIPE, "Click To Display A Selection Screen")
        Me.CMD_SEL_PIPE.UseVisualStyleBackColor = False
        '
        'DAT_LST_OD
        '
        Me.DAT_LST_OD.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_OD.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_OD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_OD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_OD.Location = New System.Drawing.Point(128, 20)
        Me.DAT_LST_OD.Name = "DAT_LST_OD"
        Me.DAT_LST_OD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_OD.Size = New System.Drawing.Size(173, 22)
        Me.DAT_LST_OD.TabIndex = 2
        Me.TT.SetToolTip(Me.DAT_LST_OD, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection Screen")
        '
        'UNIT_LST_DUS
        '
        Me.UNIT_LST_DUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DUS.Location = New System.Drawing.Point(304, 20)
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
        Me.DAT_THICK.Location = New System.Drawing.Point(220, 44)
        Me.DAT_THICK.MaxLength = 0
        Me.DAT_THICK.Multiline = True
        Me.DAT_THICK.Name = "DAT_THICK"
        Me.DAT_THICK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_THICK.Size = New System.Drawing.Size(81, 22)
        Me.DAT_THICK.TabIndex = 6
        Me.TT.SetToolTip(Me.DAT_THICK, "Type A Value")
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
        'UNITS_THICK
        '
        Me.UNITS_THICK.AutoSize = True
        Me.UNITS_THICK.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_THICK.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_THICK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_THICK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_THICK.Location = New System.Drawing.Point(308, 48)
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
        'TB_bore_soil
        '
        Me.TB_bore_soil.Controls.Add(Me.FRM_BOREDATA)
        Me.TB_bore_soil.Location = New System.Drawing.Point(4, 22)
        Me.TB_bore_soil.Name = "TB_bore_soil"
        Me.TB_bore_soil.Size = New System.Drawing.Size(763, 244)
        Me.TB_bore_soil.TabIndex = 1
        Me.TB_bore_soil.Text = "Bore/Soil Data"
        '
        'FRM_BOREDATA
        '
        Me.FRM_BOREDATA.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_BOREDATA.Controls.Add(Me.UNITS_ENTRY_L)
        Me.FRM_BOREDATA.Controls.Add(Me.UNIT_LST_LUS)
        Me.FRM_BOREDATA.Controls.Add(Me.LBL_RADIUS)
        Me.FRM_BOREDATA.Controls.Add(Me.DAT_RADIUS)
        Me.FRM_BOREDATA.Controls.Add(Me.UNIT_LST_RADIUS)
        Me.FRM_BOREDATA.Controls.Add(Me.DAT_ENTRY_LENGTH)
        Me.FRM_BOREDATA.Controls.Add(Me.LBL_ENTRY_LENGTH)
        Me.FRM_BOREDATA.Controls.Add(Me.UNITS_EXIT_ANGLE)
        Me.FRM_BOREDATA.Controls.Add(Me.DAT_EXIT_ANGLE)
        Me.FRM_BOREDATA.Controls.Add(Me.LBL_EXIT_ANGLE)
        Me.FRM_BOREDATA.Controls.Add(Me.UNIT_LST_ANGLEUS)
        Me.FRM_BOREDATA.Controls.Add(Me.DAT_ENTRY_ANGLE)
        Me.FRM_BOREDATA.Controls.Add(Me.LBL_ENTRY_ANGLE)
        Me.FRM_BOREDATA.Controls.Add(Me.UNITS_OBST_Z)
        Me.FRM_BOREDATA.Controls.Add(Me.DAT_OBST_LOW_ELV)
        Me.FRM_BOREDATA.Controls.Add(Me.LBL_OBST_LOW_ELV)
        Me.FRM_BOREDATA.Controls.Add(Me.DAT_SLURRY_DENSITY)
        Me.FRM_BOREDATA.Controls.Add(Me.UNIT_LST_DENUS2)
        Me.FRM_BOREDATA.Controls.Add(Me.LBL_SLURRY_DENSITY)
        Me.FRM_BOREDATA.Controls.Add(Me.DAT_SOIL_COEFF)
        Me.FRM_BOREDATA.Controls.Add(Me.LBL_SOIL_COEFF)
        Me.FRM_BOREDATA.Controls.Add(Me.DAT_SLURRY_COEFF)
        Me.FRM_BOREDATA.Controls.Add(Me.LBL_SLURRY_COEFF)
        Me.FRM_BOREDATA.Controls.Add(Me.UNITS_OBST_L)
        Me.FRM_BOREDATA.Controls.Add(Me.DAT_OBST_LENGTH)
        Me.FRM_BOREDATA.Controls.Add(Me.LBL_OBST_LENGTH)
        Me.FRM_BOREDATA.Controls.Add(Me.DAT_DEPTH)
        Me.FRM_BOREDATA.Controls.Add(Me.LBL_DEPTH)
        Me.FRM_BOREDATA.Controls.Add(Me.DAT_INTERVAL)
        Me.FRM_BOREDATA.Controls.Add(Me.LBL_INTERVAL)
        Me.FRM_BOREDATA.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_BOREDATA.Controls.Add(Me.CMD_BACK2)
        Me.FRM_BOREDATA.Controls.Add(Me.CMD_NEXT2)
        Me.FRM_BOREDATA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_BOREDATA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_BOREDATA.Location = New System.Drawing.Point(8, 4)
        Me.FRM_BOREDATA.Name = "FRM_BOREDATA"
        Me.FRM_BOREDATA.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_BOREDATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_BOREDATA.Size = New System.Drawing.Size(749, 237)
        Me.FRM_BOREDATA.TabIndex = 0
        Me.FRM_BOREDATA.TabStop = False
        '
        'UNITS_ENTRY_L
        '
        Me.UNITS_ENTRY_L.AutoSize = True
        Me.UNITS_ENTRY_L.Location = New System.Drawing.Point(268, 72)
        Me.UNITS_ENTRY_L.Name = "UNITS_ENTRY_L"
        Me.UNITS_ENTRY_L.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_ENTRY_L.TabIndex = 8
        Me.UNITS_ENTRY_L.Text = "Units"
        '
        'UNIT_LST_LUS
        '
        Me.UNIT_LST_LUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_LUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_LUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_LUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_LUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_LUS.Location = New System.Drawing.Point(264, 44)
        Me.UNIT_LST_LUS.Name = "UNIT_LST_LUS"
        Me.UNIT_LST_LUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_LUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_LUS.TabIndex = 5
        Me.TT.SetToolTip(Me.UNIT_LST_LUS, "Dimensional Units - Select A Unit From The List")
        '
        'LBL_RADIUS
        '
        Me.LBL_RADIUS.AutoSize = True
        Me.LBL_RADIUS.Location = New System.Drawing.Point(16, 120)
        Me.LBL_RADIUS.Name = "LBL_RADIUS"
        Me.LBL_RADIUS.Size = New System.Drawing.Size(152, 14)
        Me.LBL_RADIUS.TabIndex = 12
        Me.LBL_RADIUS.Text = "Minimum Radius Of Curvature:"
        '
        'DAT_RADIUS
        '
        Me.DAT_RADIUS.AcceptsReturn = True
        Me.DAT_RADIUS.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_RADIUS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_RADIUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_RADIUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_RADIUS.Location = New System.Drawing.Point(180, 116)
        Me.DAT_RADIUS.MaxLength = 0
        Me.DAT_RADIUS.Multiline = True
        Me.DAT_RADIUS.Name = "DAT_RADIUS"
        Me.DAT_RADIUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_RADIUS.Size = New System.Drawing.Size(81, 22)
        Me.DAT_RADIUS.TabIndex = 13
        Me.TT.SetToolTip(Me.DAT_RADIUS, "Type A Value")
        '
        'UNIT_LST_RADIUS
        '
        Me.UNIT_LST_RADIUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_RADIUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_RADIUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_RADIUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_RADIUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_RADIUS.Location = New System.Drawing.Point(264, 116)
        Me.UNIT_LST_RADIUS.Name = "UNIT_LST_RADIUS"
        Me.UNIT_LST_RADIUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_RADIUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_RADIUS.TabIndex = 14
        Me.TT.SetToolTip(Me.UNIT_LST_RADIUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_ENTRY_LENGTH
        '
        Me.DAT_ENTRY_LENGTH.Location = New System.Drawing.Point(180, 68)
        Me.DAT_ENTRY_LENGTH.Multiline = True
        Me.DAT_ENTRY_LENGTH.Name = "DAT_ENTRY_LENGTH"
        Me.DAT_ENTRY_LENGTH.Size = New System.Drawing.Size(81, 22)
        Me.DAT_ENTRY_LENGTH.TabIndex = 7
        Me.TT.SetToolTip(Me.DAT_ENTRY_LENGTH, "Type A Value")
        '
        'LBL_ENTRY_LENGTH
        '
        Me.LBL_ENTRY_LENGTH.AutoSize = True
        Me.LBL_ENTRY_LENGTH.Location = New System.Drawing.Point(16, 72)
        Me.LBL_ENTRY_LENGTH.Name = "LBL_ENTRY_LENGTH"
        Me.LBL_ENTRY_LENGTH.Size = New System.Drawing.Size(146, 14)
        Me.LBL_ENTRY_LENGTH.TabIndex = 6
        Me.LBL_ENTRY_LENGTH.Text = "Remaining Entry Pipe Length:"
        '
        'UNITS_EXIT_ANGLE
        '
        Me.UNITS_EXIT_ANGLE.AutoSize = True
        Me.UNITS_EXIT_ANGLE.Location = New System.Drawing.Point(628, 48)
        Me.UNITS_EXIT_ANGLE.Name = "UNITS_EXIT_ANGLE"
        Me.UNITS_EXIT_ANGLE.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_EXIT_ANGLE.TabIndex = 20
        Me.UNITS_EXIT_ANGLE.Text = "Units"
        '
        'DAT_EXIT_ANGLE
        '
        Me.DAT_EXIT_ANGLE.Location = New System.Drawing.Point(540, 44)
        Me.DAT_EXIT_ANGLE.Multiline = True
        Me.DAT_EXIT_ANGLE.Name = "DAT_EXIT_ANGLE"
        Me.DAT_EXIT_ANGLE.Size = New System.Drawing.Size(81, 22)
        Me.DAT_EXIT_ANGLE.TabIndex = 19
        Me.TT.SetToolTip(Me.DAT_EXIT_ANGLE, "Type A Value")
        '
        'LBL_EXIT_ANGLE
        '
        Me.LBL_EXIT_ANGLE.AutoSize = True
        Me.LBL_EXIT_ANGLE.Location = New System.Drawing.Point(384, 48)
        Me.LBL_EXIT_ANGLE.Name = "LBL_EXIT_ANGLE"
        Me.LBL_EXIT_ANGLE.Size = New System.Drawing.Size(80, 14)
        Me.LBL_EXIT_ANGLE.TabIndex = 18
        Me.LBL_EXIT_ANGLE.Text = "Pipe Exit Angle:"
        '
        'UNIT_LST_ANGLEUS
        '
        Me.UNIT_LST_ANGLEUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ANGLEUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ANGLEUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ANGLEUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ANGLEUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ANGLEUS.Location = New System.Drawing.Point(624, 20)
        Me.UNIT_LST_ANGLEUS.Name = "UNIT_LST_ANGLEUS"
        Me.UNIT_LST_ANGLEUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ANGLEUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_ANGLEUS.TabIndex = 17
        Me.TT.SetToolTip(Me.UNIT_LST_ANGLEUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_ENTRY_ANGLE
        '
        Me.DAT_ENTRY_ANGLE.Location = New System.Drawing.Point(540, 20)
        Me.DAT_ENTRY_ANGLE.Multiline = True
        Me.DAT_ENTRY_ANGLE.Name = "DAT_ENTRY_ANGLE"
        Me.DAT_ENTRY_ANGLE.Size = New System.Drawing.Size(81, 22)
        Me.DAT_ENTRY_ANGLE.TabIndex = 16
        Me.TT.SetToolTip(Me.DAT_ENTRY_ANGLE, "Type A Value")
        '
        'LBL_ENTRY_ANGLE
        '
        Me.LBL_ENTRY_ANGLE.AutoSize = True
        Me.LBL_ENTRY_ANGLE.Location = New System.Drawing.Point(384, 24)
        Me.LBL_ENTRY_ANGLE.Name = "LBL_ENTRY_ANGLE"
        Me.LBL_ENTRY_ANGLE.Size = New System.Drawing.Size(88, 14)
        Me.LBL_ENTRY_ANGLE.TabIndex = 15
        Me.LBL_ENTRY_ANGLE.Text = "Pipe Entry Angle:"
        '
        'UNITS_OBST_Z
        '
        Me.UNITS_OBST_Z.AutoSize = True
        Me.UNITS_OBST_Z.Location = New System.Drawing.Point(276, 170)
        Me.UNITS_OBST_Z.Name = "UNITS_OBST_Z"
        Me.UNITS_OBST_Z.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_OBST_Z.TabIndex = 30
        Me.UNITS_OBST_Z.Text = "Units"
        Me.UNITS_OBST_Z.Visible = False
        '
        'DAT_OBST_LOW_ELV
        '
        Me.DAT_OBST_LOW_ELV.Location = New System.Drawing.Point(180, 166)
        Me.DAT_OBST_LOW_ELV.Multiline = True
        Me.DAT_OBST_LOW_ELV.Name = "DAT_OBST_LOW_ELV"
        Me.DAT_OBST_LOW_ELV.Size = New System.Drawing.Size(89, 22)
        Me.DAT_OBST_LOW_ELV.TabIndex = 29
        Me.TT.SetToolTip(Me.DAT_OBST_LOW_ELV, "Type A Value")
        Me.DAT_OBST_LOW_ELV.Visible = False
        '
        'LBL_OBST_LOW_ELV
        '
        Me.LBL_OBST_LOW_ELV.AutoSize = True
        Me.LBL_OBST_LOW_ELV.Location = New System.Drawing.Point(16, 168)
        Me.LBL_OBST_LOW_ELV.Name = "LBL_OBST_LOW_ELV"
        Me.LBL_OBST_LOW_ELV.Size = New System.Drawing.Size(160, 14)
        Me.LBL_OBST_LOW_ELV.TabIndex = 28
        Me.LBL_OBST_LOW_ELV.Text = "Obstruction's Lowest Elevation:"
        Me.LBL_OBST_LOW_ELV.Visible = False
        '
        'DAT_SLURRY_DENSITY
        '
        Me.DAT_SLURRY_DENSITY.Location = New System.Drawing.Point(540, 68)
        Me.DAT_SLURRY_DENSITY.Multiline = True
        Me.DAT_SLURRY_DENSITY.Name = "DAT_SLURRY_DENSITY"
        Me.DAT_SLURRY_DENSITY.Size = New System.Drawing.Size(81, 22)
        Me.DAT_SLURRY_DENSITY.TabIndex = 22
        Me.TT.SetToolTip(Me.DAT_SLURRY_DENSITY, "Type A Value")
        '
        'UNIT_LST_DENUS2
        '
        Me.UNIT_LST_DENUS2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DENUS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DENUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DENUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DENUS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DENUS2.Location = New System.Drawing.Point(624, 68)
        Me.UNIT_LST_DENUS2.Name = "UNIT_LST_DENUS2"
        Me.UNIT_LST_DENUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DENUS2.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_DENUS2.TabIndex = 23
        Me.TT.SetToolTip(Me.UNIT_LST_DENUS2, "Dimensional Units - Select A Unit From The List")
        '
        'LBL_SLURRY_DENSITY
        '
        Me.LBL_SLURRY_DENSITY.AutoSize = True
        Me.LBL_SLURRY_DENSITY.Location = New System.Drawing.Point(384, 72)
        Me.LBL_SLURRY_DENSITY.Name = "LBL_SLURRY_DENSITY"
        Me.LBL_SLURRY_DENSITY.Size = New System.Drawing.Size(78, 14)
        Me.LBL_SLURRY_DENSITY.TabIndex = 21
        Me.LBL_SLURRY_DENSITY.Text = "Slurry Density:"
        '
        'DAT_SOIL_COEFF
        '
        Me.DAT_SOIL_COEFF.Location = New System.Drawing.Point(540, 116)
        Me.DAT_SOIL_COEFF.Multiline = True
        Me.DAT_SOIL_COEFF.Name = "DAT_SOIL_COEFF"
        Me.DAT_SOIL_COEFF.Size = New System.Drawing.Size(81, 22)
        Me.DAT_SOIL_COEFF.TabIndex = 27
        Me.TT.SetToolTip(Me.DAT_SOIL_COEFF, "Type A Value")
        '
        'LBL_SOIL_COEFF
        '
        Me.LBL_SOIL_COEFF.AutoSize = True
        Me.LBL_SOIL_COEFF.Location = New System.Drawing.Point(384, 120)
        Me.LBL_SOIL_COEFF.Name = "LBL_SOIL_COEFF"
        Me.LBL_SOIL_COEFF.Size = New System.Drawing.Size(120, 14)
        Me.LBL_SOIL_COEFF.TabIndex = 26
        Me.LBL_SOIL_COEFF.Text = "Soil Friction Coefficient:"
        '
        'DAT_SLURRY_COEFF
        '
        Me.DAT_SLURRY_COEFF.Location = New System.Drawing.Point(540, 92)
        Me.DAT_SLURRY_COEFF.Multiline = True
        Me.DAT_SLURRY_COEFF.Name = "DAT_SLURRY_COEFF"
        Me.DAT_SLURRY_COEFF.Size = New System.Drawing.Size(81, 22)
        Me.DAT_SLURRY_COEFF.TabIndex = 25
        Me.TT.SetToolTip(Me.DAT_SLURRY_COEFF, "Type A Value")
        '
        'LBL_SLURRY_COEFF
        '
        Me.LBL_SLURRY_COEFF.AutoSize = True
        Me.LBL_SLURRY_COEFF.Location = New System.Drawing.Point(384, 96)
        Me.LBL_SLURRY_COEFF.Name = "LBL_SLURRY_COEFF"
        Me.LBL_SLURRY_COEFF.Size = New System.Drawing.Size(132, 14)
        Me.LBL_SLURRY_COEFF.TabIndex = 24
        Me.LBL_SLURRY_COEFF.Text = "Slurry Friction Coefficient:"
        '
        'UNITS_OBST_L
        '
        Me.UNITS_OBST_L.AutoSize = True
        Me.UNITS_OBST_L.Location = New System.Drawing.Point(268, 96)
        Me.UNITS_OBST_L.Name = "UNITS_OBST_L"
        Me.UNITS_OBST_L.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_OBST_L.TabIndex = 11
        Me.UNITS_OBST_L.Text = "Units"
        '
        'DAT_OBST_LENGTH
        '
        Me.DAT_OBST_LENGTH.Location = New System.Drawing.Point(180, 92)
        Me.DAT_OBST_LENGTH.Multiline = True
        Me.DAT_OBST_LENGTH.Name = "DAT_OBST_LENGTH"
        Me.DAT_OBST_LENGTH.Size = New System.Drawing.Size(81, 22)
        Me.DAT_OBST_LENGTH.TabIndex = 10
        Me.TT.SetToolTip(Me.DAT_OBST_LENGTH, "Type A Value")
        '
        'LBL_OBST_LENGTH
        '
        Me.LBL_OBST_LENGTH.AutoSize = True
        Me.LBL_OBST_LENGTH.Location = New System.Drawing.Point(16, 96)
        Me.LBL_OBST_LENGTH.Name = "LBL_OBST_LENGTH"
        Me.LBL_OBST_LENGTH.Size = New System.Drawing.Size(125, 14)
        Me.LBL_OBST_LENGTH.TabIndex = 9
        Me.LBL_OBST_LENGTH.Text = "Pipe Obstruction Length:"
        '
        'DAT_DEPTH
        '
        Me.DAT_DEPTH.Location = New System.Drawing.Point(180, 20)
        Me.DAT_DEPTH.Multiline = True
        Me.DAT_DEPTH.Name = "DAT_DEPTH"
        Me.DAT_DEPTH.Size = New System.Drawing.Size(81, 22)
        Me.DAT_DEPTH.TabIndex = 1
        Me.TT.SetToolTip(Me.DAT_DEPTH, "Type A Value")
        '
        'LBL_DEPTH
        '
        Me.LBL_DEPTH.AutoSize = True
        Me.LBL_DEPTH.Location = New System.Drawing.Point(16, 24)
        Me.LBL_DEPTH.Name = "LBL_DEPTH"
        Me.LBL_DEPTH.Size = New System.Drawing.Size(101, 14)
        Me.LBL_DEPTH.TabIndex = 0
        Me.LBL_DEPTH.Text = "Desired Pipe Depth:"
        Me.TT.SetToolTip(Me.LBL_DEPTH, "Measured From Existing Grade to Top of Pipe")
        '
        'DAT_INTERVAL
        '
        Me.DAT_INTERVAL.Location = New System.Drawing.Point(180, 44)
        Me.DAT_INTERVAL.Multiline = True
        Me.DAT_INTERVAL.Name = "DAT_INTERVAL"
        Me.DAT_INTERVAL.Size = New System.Drawing.Size(81, 22)
        Me.DAT_INTERVAL.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_INTERVAL, "Type A Value")
        '
        'LBL_INTERVAL
        '
        Me.LBL_INTERVAL.AutoSize = True
        Me.LBL_INTERVAL.Location = New System.Drawing.Point(16, 48)
        Me.LBL_INTERVAL.Name = "LBL_INTERVAL"
        Me.LBL_INTERVAL.Size = New System.Drawing.Size(95, 14)
        Me.LBL_INTERVAL.TabIndex = 3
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
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(264, 20)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_ZUS.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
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
        Me.CMD_BACK2.TabIndex = 31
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
        Me.CMD_NEXT2.TabIndex = 32
        Me.CMD_NEXT2.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT2, "Click To Display The Next Data Tab")
        Me.CMD_NEXT2.UseVisualStyleBackColor = False
        '
        'TB_stationing
        '
        Me.TB_stationing.BackColor = System.Drawing.SystemColors.Control
        Me.TB_stationing.Controls.Add(Me.FRM_STATION)
        Me.TB_stationing.Location = New System.Drawing.Point(4, 22)
        Me.TB_stationing.Name = "TB_stationing"
        Me.TB_stationing.Size = New System.Drawing.Size(763, 244)
        Me.TB_stationing.TabIndex = 4
        Me.TB_stationing.Text = "Stationing"
        '
        'FRM_STATION
        '
        Me.FRM_STATION.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_STATION.Controls.Add(Me.LBL_STAT_NT_COMPUTED)
        Me.FRM_STATION.Controls.Add(Me.LBL_LOPROF)
        Me.FRM_STATION.Controls.Add(Me.GRD_STA)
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
        'LBL_STAT_NT_COMPUTED
        '
        Me.LBL_STAT_NT_COMPUTED.AutoSize = True
        Me.LBL_STAT_NT_COMPUTED.Location = New System.Drawing.Point(295, 85)
        Me.LBL_STAT_NT_COMPUTED.Name = "LBL_STAT_NT_COMPUTED"
        Me.LBL_STAT_NT_COMPUTED.Size = New System.Drawing.Size(161, 14)
        Me.LBL_STAT_NT_COMPUTED.TabIndex = 2
        Me.LBL_STAT_NT_COMPUTED.Text = "*** Calculation Not Completed ***"
        '
        'LBL_LOPROF
        '
        Me.LBL_LOPROF.AutoSize = True
        Me.LBL_LOPROF.Location = New System.Drawing.Point(16, 20)
        Me.LBL_LOPROF.Name = "LBL_LOPROF"
        Me.LBL_LOPROF.Size = New System.Drawing.Size(69, 14)
        Me.LBL_LOPROF.TabIndex = 0
        Me.LBL_LOPROF.Text = "Pipe Profile..."
        '
        'GRD_STA
        '
        Me.GRD_STA.AllowUserToAddRows = False
        Me.GRD_STA.AllowUserToDeleteRows = False
        Me.GRD_STA.AllowUserToResizeRows = False
        Me.GRD_STA.BackgroundColor = System.Drawing.SystemColors.Window
        Me.GRD_STA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GRD_STA.ColumnHeadersHeight = 22
        Me.GRD_STA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GRD_STA.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GRD_STA.Location = New System.Drawing.Point(16, 40)
        Me.GRD_STA.MultiSelect = False
        Me.GRD_STA.Name = "GRD_STA"
        Me.GRD_STA.RowHeadersVisible = False
        Me.GRD_STA.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.GRD_STA.Size = New System.Drawing.Size(717, 149)
        Me.GRD_STA.StandardTab = True
        Me.GRD_STA.TabIndex = 1
        Me.TT.SetToolTip(Me.GRD_STA, "Calculate To Display Values")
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
        'TB_pipe_profile
        '
        Me.TB_pipe_profile.BackColor = System.Drawing.SystemColors.Control
        Me.TB_pipe_profile.Controls.Add(Me.FRM_BOREPROF)
        Me.TB_pipe_profile.Location = New System.Drawing.Point(4, 22)
        Me.TB_pipe_profile.Name = "TB_pipe_profile"
        Me.TB_pipe_profile.Size = New System.Drawing.Size(763, 244)
        Me.TB_pipe_profile.TabIndex = 3
        Me.TB_pipe_profile.Text = "Bore Profile"
        '
        'FRM_BOREPROF
        '
        Me.FRM_BOREPROF.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_BOREPROF.Controls.Add(Me.LBL_GRF_NT_COMPUTED)
        Me.FRM_BOREPROF.Controls.Add(Me.GRF_BORE)
        Me.FRM_BOREPROF.Controls.Add(Me.CMD_BACK5)
        Me.FRM_BOREPROF.Controls.Add(Me.CMD_NEXT5)
        Me.FRM_BOREPROF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_BOREPROF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_BOREPROF.Location = New System.Drawing.Point(8, 4)
        Me.FRM_BOREPROF.Name = "FRM_BOREPROF"
        Me.FRM_BOREPROF.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_BOREPROF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_BOREPROF.Size = New System.Drawing.Size(749, 237)
        Me.FRM_BOREPROF.TabIndex = 0
        Me.FRM_BOREPROF.TabStop = False
        '
        'LBL_GRF_NT_COMPUTED
        '
        Me.LBL_GRF_NT_COMPUTED.AutoSize = True
        Me.LBL_GRF_NT_COMPUTED.Location = New System.Drawing.Point(295, 85)
        Me.LBL_GRF_NT_COMPUTED.Name = "LBL_GRF_NT_COMPUTED"
        Me.LBL_GRF_NT_COMPUTED.Size = New System.Drawing.Size(161, 14)
        Me.LBL_GRF_NT_COMPUTED.TabIndex = 1
        Me.LBL_GRF_NT_COMPUTED.Text = "*** Calculation Not Completed ***"
        '
        'GRF_BORE
        '
        Me.GRF_BORE.BackColor = System.Drawing.SystemColors.Control
        Me.GRF_BORE.BackSecondaryColor = System.Drawing.Color.Chocolate
        Me.GRF_BORE.BorderlineColor = System.Drawing.Color.Black
        ChartArea1.AxisX.Title = "Trench Length [unit]"
        ChartArea1.AxisY.Title = "Pipe Depth [unit]"
        ChartArea1.Name = "ChartArea1"
        Me.GRF_BORE.ChartAreas.Add(ChartArea1)
        Legend1.Alignment = System.Drawing.StringAlignment.Center
        Legend1.BackColor = System.Drawing.SystemColors.Control
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Legend1.LegendItemOrder = System.Windows.Forms.DataVisualization.Charting.LegendItemOrder.ReversedSeriesOrder
        Legend1.MaximumAutoSize = 25.0!
        Legend1.Name = "Legend1"
        Legend1.Position.Auto = False
        Legend1.Position.Height = 8.0!
        Legend1.Position.Width = 40.0!
        Legend1.Position.X = 31.0!
        Me.GRF_BORE.Legends.Add(Legend1)
        Me.GRF_BORE.Location = New System.Drawing.Point(16, 13)
        Me.GRF_BORE.Name = "GRF_BORE"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.Legend = "Legend1"
        Series1.LegendText = "HDD Profile"
        Series1.Name = "hdd_profile"
        Series1.ToolTip = "HDD Profile"
        Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series1.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Point
        Series2.Color = System.Drawing.Color.Black
        Series2.IsValueShownAsLabel = True
        Series2.IsVisibleInLegend = False
        Series2.Legend = "Legend1"
        Series2.Name = "key_points"
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series3.Legend = "Legend1"
        Series3.Name = "Ground Profile"
        Me.GRF_BORE.Series.Add(Series1)
        Me.GRF_BORE.Series.Add(Series2)
        Me.GRF_BORE.Series.Add(Series3)
        Me.GRF_BORE.Size = New System.Drawing.Size(717, 177)
        Me.GRF_BORE.TabIndex = 0
        Me.GRF_BORE.TabStop = False
        Me.GRF_BORE.Text = "Chart1"
        Me.TT.SetToolTip(Me.GRF_BORE, "Calculate To Display Profile")
        Me.GRF_BORE.Visible = False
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
        'CMD_NOTE
        '
        Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NOTE.Location = New System.Drawing.Point(590, 544)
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(318, 572)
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
        Me.CMD_OPEN.Location = New System.Drawing.Point(163, 572)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(151, 25)
        Me.CMD_OPEN.TabIndex = 8
        Me.CMD_OPEN.Text = "&Open"
        Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
        Me.CMD_OPEN.UseVisualStyleBackColor = False
        '
        'DAT_MAXPULL
        '
        Me.DAT_MAXPULL.AcceptsReturn = True
        Me.DAT_MAXPULL.BackColor = System.Drawing.Color.Yellow
        Me.DAT_MAXPULL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAXPULL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAXPULL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAXPULL.Location = New System.Drawing.Point(180, 20)
        Me.DAT_MAXPULL.MaxLength = 0
        Me.DAT_MAXPULL.Multiline = True
        Me.DAT_MAXPULL.Name = "DAT_MAXPULL"
        Me.DAT_MAXPULL.ReadOnly = True
        Me.DAT_MAXPULL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAXPULL.Size = New System.Drawing.Size(89, 22)
        Me.DAT_MAXPULL.TabIndex = 1
        Me.TT.SetToolTip(Me.DAT_MAXPULL, "Calculated Value")
        '
        'CMD_CALC
        '
        Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 544)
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(473, 572)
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(628, 572)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(122, 25)
        Me.CMD_CLOSE.TabIndex = 11
        Me.CMD_CLOSE.Text = "&Close"
        Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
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
        Me.GRD.Location = New System.Drawing.Point(16, 68)
        Me.GRD.MultiSelect = False
        Me.GRD.Name = "GRD"
        Me.GRD.RowHeadersVisible = False
        Me.GRD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.GRD.Size = New System.Drawing.Size(737, 114)
        Me.GRD.StandardTab = True
        Me.GRD.TabIndex = 7
        Me.TT.SetToolTip(Me.GRD, "Calculated Values")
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
        'DAT_PULLALLOW
        '
        Me.DAT_PULLALLOW.AcceptsReturn = True
        Me.DAT_PULLALLOW.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PULLALLOW.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PULLALLOW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PULLALLOW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PULLALLOW.Location = New System.Drawing.Point(572, 20)
        Me.DAT_PULLALLOW.MaxLength = 0
        Me.DAT_PULLALLOW.Multiline = True
        Me.DAT_PULLALLOW.Name = "DAT_PULLALLOW"
        Me.DAT_PULLALLOW.ReadOnly = True
        Me.DAT_PULLALLOW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PULLALLOW.Size = New System.Drawing.Size(89, 22)
        Me.DAT_PULLALLOW.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_PULLALLOW, "Calculated Value")
        '
        'UNIT_LST_FORCEUS
        '
        Me.UNIT_LST_FORCEUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_FORCEUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_FORCEUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_FORCEUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_FORCEUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_FORCEUS.Location = New System.Drawing.Point(272, 20)
        Me.UNIT_LST_FORCEUS.Name = "UNIT_LST_FORCEUS"
        Me.UNIT_LST_FORCEUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_FORCEUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_FORCEUS.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_FORCEUS, "Dimensional Units - Select A Unit From The List")
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(754, 572)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 12
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'FRM_CALC
        '
        Me.FRM_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_CALC.Controls.Add(Me.UNIT_LST_FORCEUS)
        Me.FRM_CALC.Controls.Add(Me.DAT_PULLALLOW)
        Me.FRM_CALC.Controls.Add(Me.LBL_LTOTAL)
        Me.FRM_CALC.Controls.Add(Me.UNITS_FORCE)
        Me.FRM_CALC.Controls.Add(Me.GRD)
        Me.FRM_CALC.Controls.Add(Me.DAT_MAXPULL)
        Me.FRM_CALC.Controls.Add(Me.LBL_MAXPULL)
        Me.FRM_CALC.Controls.Add(Me.LBL_OTHER)
        Me.FRM_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_CALC.Location = New System.Drawing.Point(8, 340)
        Me.FRM_CALC.Name = "FRM_CALC"
        Me.FRM_CALC.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_CALC.Size = New System.Drawing.Size(771, 197)
        Me.FRM_CALC.TabIndex = 2
        Me.FRM_CALC.TabStop = False
        Me.FRM_CALC.Text = "Calculated Values..."
        '
        'LBL_LTOTAL
        '
        Me.LBL_LTOTAL.AutoSize = True
        Me.LBL_LTOTAL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_LTOTAL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LTOTAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_LTOTAL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_LTOTAL.Location = New System.Drawing.Point(392, 24)
        Me.LBL_LTOTAL.Name = "LBL_LTOTAL"
        Me.LBL_LTOTAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LTOTAL.Size = New System.Drawing.Size(177, 14)
        Me.LBL_LTOTAL.TabIndex = 3
        Me.LBL_LTOTAL.Text = "Maximum Allowable Pullback Force:"
        '
        'UNITS_FORCE
        '
        Me.UNITS_FORCE.AutoSize = True
        Me.UNITS_FORCE.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_FORCE.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_FORCE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_FORCE.ForeColor = System.Drawing.Color.Black
        Me.UNITS_FORCE.Location = New System.Drawing.Point(668, 24)
        Me.UNITS_FORCE.Name = "UNITS_FORCE"
        Me.UNITS_FORCE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_FORCE.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_FORCE.TabIndex = 5
        Me.UNITS_FORCE.Text = "Units"
        '
        'LBL_MAXPULL
        '
        Me.LBL_MAXPULL.AutoSize = True
        Me.LBL_MAXPULL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXPULL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXPULL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXPULL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAXPULL.Location = New System.Drawing.Point(16, 24)
        Me.LBL_MAXPULL.Name = "LBL_MAXPULL"
        Me.LBL_MAXPULL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXPULL.Size = New System.Drawing.Size(127, 14)
        Me.LBL_MAXPULL.TabIndex = 0
        Me.LBL_MAXPULL.Text = "Maximum Pullback Force:"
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
        Me.LBL_OTHER.TabIndex = 6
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
        Me.FRM_METHOD.Size = New System.Drawing.Size(771, 53)
        Me.FRM_METHOD.TabIndex = 0
        Me.FRM_METHOD.TabStop = False
        Me.FRM_METHOD.Text = "Calculation Method..."
        '
        'CON_MEN
        '
        Me.CON_MEN.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_OPEN_DUP, Me.MENU_COPY_GRF, Me.MENU_SAVE_GRF, Me.MENU_COPY_STA})
        Me.CON_MEN.Name = "CON_MEN"
        Me.CON_MEN.Size = New System.Drawing.Size(257, 92)
        '
        'MENU_COPY_GRF
        '
        Me.MENU_COPY_GRF.Enabled = False
        Me.MENU_COPY_GRF.Name = "MENU_COPY_GRF"
        Me.MENU_COPY_GRF.Size = New System.Drawing.Size(256, 22)
        Me.MENU_COPY_GRF.Text = "Copy Bore Profile To Clipboard"
        '
        'MENU_COPY_STA
        '
        Me.MENU_COPY_STA.Enabled = False
        Me.MENU_COPY_STA.Name = "MENU_COPY_STA"
        Me.MENU_COPY_STA.Size = New System.Drawing.Size(256, 22)
        Me.MENU_COPY_STA.Text = "Copy Bore Stationing To Clipboard"
        '
        'MENU_OPEN_DUP
        '
        Me.MENU_OPEN_DUP.Name = "MENU_OPEN_DUP"
        Me.MENU_OPEN_DUP.Size = New System.Drawing.Size(256, 22)
        Me.MENU_OPEN_DUP.Text = "Open Duplicate Calculation"
        '
        'MENU_SAVE_GRF
        '
        Me.MENU_SAVE_GRF.Enabled = False
        Me.MENU_SAVE_GRF.Name = "MENU_SAVE_GRF"
        Me.MENU_SAVE_GRF.Size = New System.Drawing.Size(256, 22)
        Me.MENU_SAVE_GRF.Text = "Save Bore Profile To File"
        '
        'CalcHDD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(787, 616)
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
        Me.Name = "CalcHDD"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Horizontal Directional Drilling..."
        Me.TopMost = True
        Me.TB.ResumeLayout(False)
        Me.TB_pipe_data.ResumeLayout(False)
        Me.FRM_PIPE.ResumeLayout(False)
        Me.FRM_PIPE.PerformLayout()
        Me.TB_bore_soil.ResumeLayout(False)
        Me.FRM_BOREDATA.ResumeLayout(False)
        Me.FRM_BOREDATA.PerformLayout()
        Me.TB_stationing.ResumeLayout(False)
        Me.FRM_STATION.ResumeLayout(False)
        Me.FRM_STATION.PerformLayout()
        CType(Me.GRD_STA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TB_pipe_profile.ResumeLayout(False)
        Me.FRM_BOREPROF.ResumeLayout(False)
        Me.FRM_BOREPROF.PerformLayout()
        CType(Me.GRF_BORE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GRD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FRM_CALC.ResumeLayout(False)
        Me.FRM_CALC.PerformLayout()
        Me.FRM_METHOD.ResumeLayout(False)
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
