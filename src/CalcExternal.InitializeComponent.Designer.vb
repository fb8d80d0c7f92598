Partial Class CalcExternal
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcExternal))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.LST_METHOD = New System.Windows.Forms.ComboBox()
        Me.TB = New System.Windows.Forms.TabControl()
        Me.TB_PIPE = New System.Windows.Forms.TabPage()
        Me.FRM_PIPE = New System.Windows.Forms.GroupBox()
        Me.CMD_BACK1 = New System.Windows.Forms.Button()
        Me.CMD_NEXT1 = New System.Windows.Forms.Button()
        Me.CMD_PIPE_INFO = New System.Windows.Forms.Button()
        Me.CMD_SEL_PIPE = New System.Windows.Forms.Button()
        Me.CMD_MOE = New System.Windows.Forms.Button()
        Me.CMD_CYS = New System.Windows.Forms.Button()
        Me.CMD_SMYS = New System.Windows.Forms.Button()
        Me.DAT_SMYS = New System.Windows.Forms.TextBox()
        Me.DAT_CYS = New System.Windows.Forms.TextBox()
        Me.DAT_MOE = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_SMYS = New System.Windows.Forms.ComboBox()
        Me.DAT_LST_OD = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_DUS = New System.Windows.Forms.ComboBox()
        Me.DAT_THICK = New System.Windows.Forms.TextBox()
        Me.DAT_P = New System.Windows.Forms.TextBox()
        Me.LST_SPEC = New System.Windows.Forms.ComboBox()
        Me.LST_GRADE = New System.Windows.Forms.ComboBox()
        Me.LBL_PMIN = New System.Windows.Forms.Label()
        Me.UNITS_CYS = New System.Windows.Forms.Label()
        Me.LBL_THICK = New System.Windows.Forms.Label()
        Me.UNITS_MOE = New System.Windows.Forms.Label()
        Me.LBL_SMYS = New System.Windows.Forms.Label()
        Me.UNITS_THICK = New System.Windows.Forms.Label()
        Me.CALC_LBL_PMAX = New System.Windows.Forms.Label()
        Me.CALC_LBL_THICK = New System.Windows.Forms.Label()
        Me.CALC_LBL_OD = New System.Windows.Forms.Label()
        Me.LBL_SPEC = New System.Windows.Forms.Label()
        Me.LBL_GRADE = New System.Windows.Forms.Label()
        Me.LBL_OD = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LN_0 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_TRENCH = New System.Windows.Forms.TabPage()
        Me.FRM_TRENCH = New System.Windows.Forms.GroupBox()
        Me.CMD_BACK2 = New System.Windows.Forms.Button()
        Me.CMD_NEXT2 = New System.Windows.Forms.Button()
        Me.CMD_FILL1 = New System.Windows.Forms.Button()
        Me.CMD_NSM = New System.Windows.Forms.Button()
        Me.CMD_FILL2 = New System.Windows.Forms.Button()
        Me.DAT_FILL2 = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_FILL2 = New System.Windows.Forms.ComboBox()
        Me.DAT_NSM = New System.Windows.Forms.TextBox()
        Me.DAT_FILL1 = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_FILL1 = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_WATER = New System.Windows.Forms.ComboBox()
        Me.DAT_WATER = New System.Windows.Forms.TextBox()
        Me.LST_FACT = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_WIDTH = New System.Windows.Forms.ComboBox()
        Me.DAT_DEPTH = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_DEPTH = New System.Windows.Forms.ComboBox()
        Me.DAT_WIDTH = New System.Windows.Forms.TextBox()
        Me.LST_FILL = New System.Windows.Forms.ComboBox()
        Me.FRM_EXTYPE = New System.Windows.Forms.Panel()
        Me.OPT_BORE = New System.Windows.Forms.RadioButton()
        Me.OPT_TRENCH = New System.Windows.Forms.RadioButton()
        Me.LBL_DEPTH = New System.Windows.Forms.Label()
        Me.UNITS_NSM = New System.Windows.Forms.Label()
        Me.LBL_FILL2 = New System.Windows.Forms.Label()
        Me.LBL_WIDTH = New System.Windows.Forms.Label()
        Me.LBL_NSM = New System.Windows.Forms.Label()
        Me.LBL_WATER = New System.Windows.Forms.Label()
        Me.CALC_LBL_WIDTH = New System.Windows.Forms.Label()
        Me.LBL_FACT = New System.Windows.Forms.Label()
        Me.CALC_LBL_DEPTH = New System.Windows.Forms.Label()
        Me.LBL_FILL1 = New System.Windows.Forms.Label()
        Me.LBL_EXTYPE = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LN_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_CROSS = New System.Windows.Forms.TabPage()
        Me.FRM_CROSS = New System.Windows.Forms.GroupBox()
        Me.UNITS_PPI_WD = New System.Windows.Forms.Label()
        Me.LBL_PPI_LEN = New System.Windows.Forms.Label()
        Me.LBL_PPI_WD = New System.Windows.Forms.Label()
        Me.UNITS_PPI_LEN = New System.Windows.Forms.Label()
        Me.DAT_PPI_WD = New System.Windows.Forms.TextBox()
        Me.CMD_BACK3 = New System.Windows.Forms.Button()
        Me.CMD_NEXT3 = New System.Windows.Forms.Button()
        Me.CMD_LOAD = New System.Windows.Forms.Button()
        Me.UNIT_LST_AREA = New System.Windows.Forms.ComboBox()
        Me.DAT_AREA = New System.Windows.Forms.TextBox()
        Me.DAT_LOAD = New System.Windows.Forms.TextBox()
        Me.LST_IMPACT = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_LOAD = New System.Windows.Forms.ComboBox()
        Me.FRM_CRTYPE = New System.Windows.Forms.Panel()
        Me.OPT_ROAD = New System.Windows.Forms.RadioButton()
        Me.OPT_RAIL = New System.Windows.Forms.RadioButton()
        Me.DAT_DIST = New System.Windows.Forms.TextBox()
        Me.LBL_LOAD = New System.Windows.Forms.Label()
        Me.LBL_AREA = New System.Windows.Forms.Label()
        Me.LBL_IMPACT = New System.Windows.Forms.Label()
        Me.CALC_LBL_LOAD = New System.Windows.Forms.Label()
        Me.LBL_CRTYPE = New System.Windows.Forms.Label()
        Me.LBL_DIST = New System.Windows.Forms.Label()
        Me.UNITS_DIST = New System.Windows.Forms.Label()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LN_2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.DAT_PSMYS = New System.Windows.Forms.TextBox()
        Me.DAT_COMBINE = New System.Windows.Forms.TextBox()
        Me.CALC_LBL_STRESS = New System.Windows.Forms.Label()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.GRD = New System.Windows.Forms.DataGridView()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.FRM_METHOD = New System.Windows.Forms.GroupBox()
        Me.FRM_CALC = New System.Windows.Forms.GroupBox()
        Me.LBL_COMBINE = New System.Windows.Forms.Label()
        Me.LBL_OTHER = New System.Windows.Forms.Label()
        Me.LBL_PSMYS = New System.Windows.Forms.Label()
        Me.UNITS_COMBINE = New System.Windows.Forms.Label()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.TB.SuspendLayout()
        Me.TB_PIPE.SuspendLayout()
        Me.FRM_PIPE.SuspendLayout()
        Me.TB_TRENCH.SuspendLayout()
        Me.FRM_TRENCH.SuspendLayout()
        Me.FRM_EXTYPE.SuspendLayout()
        Me.TB_CROSS.SuspendLayout()
        Me.FRM_CROSS.SuspendLayout()
        Me.FRM_CRTYPE.SuspendLayout()
        CType(Me.GRD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FRM_METHOD.SuspendLayout()
        Me.FRM_CALC.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_CLEAR
        '
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(202, 420)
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
        Me.CMD_HELP.Location = New System.Drawing.Point(396, 420)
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 448)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(151, 25)
        Me.CMD_CANCEL.TabIndex = 7
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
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
        'TB
        '
        Me.TB.Controls.Add(Me.TB_PIPE)
        Me.TB.Controls.Add(Me.TB_TRENCH)
        Me.TB.Controls.Add(Me.TB_CROSS)
        Me.TB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB.ItemSize = New System.Drawing.Size(42, 18)
        Me.TB.Location = New System.Drawing.Point(8, 64)
        Me.TB.Name = "TB"
        Me.TB.SelectedIndex = 0
        Me.TB.Size = New System.Drawing.Size(771, 197)
        Me.TB.TabIndex = 1
        Me.TT.SetToolTip(Me.TB, "Click To Display The Associated Data")
        '
        'TB_PIPE
        '
        Me.TB_PIPE.Controls.Add(Me.FRM_PIPE)
        Me.TB_PIPE.Location = New System.Drawing.Point(4, 22)
        Me.TB_PIPE.Name = "TB_PIPE"
        Me.TB_PIPE.Size = New System.Drawing.Size(763, 171)
        Me.TB_PIPE.TabIndex = 0
        Me.TB_PIPE.Text = "Pipe Data"
        '
        'FRM_PIPE
        '
        Me.FRM_PIPE.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_PIPE.Controls.Add(Me.CMD_BACK1)
        Me.FRM_PIPE.Controls.Add(Me.CMD_NEXT1)
        Me.FRM_PIPE.Controls.Add(Me.CMD_PIPE_INFO)
        Me.FRM_PIPE.Controls.Add(Me.CMD_SEL_PIPE)
        Me.FRM_PIPE.Controls.Add(Me.CMD_MOE)
        Me.FRM_PIPE.Controls.Add(Me.CMD_CYS)
        Me.FRM_PIPE.Controls.Add(Me.CMD_SMYS)
        Me.FRM_PIPE.Controls.Add(Me.DAT_SMYS)
        Me.FRM_PIPE.Controls.Add(Me.DAT_CYS)
        Me.FRM_PIPE.Controls.Add(Me.DAT_MOE)
        Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_SMYS)
        Me.FRM_PIPE.Controls.Add(Me.DAT_LST_OD)
        Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_DUS)
        Me.FRM_PIPE.Controls.Add(Me.DAT_THICK)
        Me.FRM_PIPE.Controls.Add(Me.DAT_P)
        Me.FRM_PIPE.Controls.Add(Me.LST_SPEC)
        Me.FRM_PIPE.Controls.Add(Me.LST_GRADE)
        Me.FRM_PIPE.Controls.Add(Me.LBL_PMIN)
        Me.FRM_PIPE.Controls.Add(Me.UNITS_CYS)
        Me.FRM_PIPE.Controls.Add(Me.LBL_THICK)
        Me.FRM_PIPE.Controls.Add(Me.UNITS_MOE)
        Me.FRM_PIPE.Controls.Add(Me.LBL_SMYS)
        Me.FRM_PIPE.Controls.Add(Me.UNITS_THICK)
        Me.FRM_PIPE.Controls.Add(Me.CALC_LBL_PMAX)
        Me.FRM_PIPE.Controls.Add(Me.CALC_LBL_THICK)
        Me.FRM_PIPE.Controls.Add(Me.CALC_LBL_OD)
        Me.FRM_PIPE.Controls.Add(Me.LBL_SPEC)
        Me.FRM_PIPE.Controls.Add(Me.LBL_GRADE)
        Me.FRM_PIPE.Controls.Add(Me.LBL_OD)
        Me.FRM_PIPE.Controls.Add(Me.ShapeContainer1)
        Me.FRM_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_PIPE.Location = New System.Drawing.Point(8, 4)
        Me.FRM_PIPE.Name = "FRM_PIPE"
        Me.FRM_PIPE.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_PIPE.Size = New System.Drawing.Size(749, 161)
        Me.FRM_PIPE.TabIndex = 0
        Me.FRM_PIPE.TabStop = False
        '
        'CMD_BACK1
        '
        Me.CMD_BACK1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK1.Location = New System.Drawing.Point(16, 124)
        Me.CMD_BACK1.Name = "CMD_BACK1"
        Me.CMD_BACK1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK1.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK1.TabIndex = 26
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
        Me.CMD_NEXT1.Location = New System.Drawing.Point(676, 124)
        Me.CMD_NEXT1.Name = "CMD_NEXT1"
        Me.CMD_NEXT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT1.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT1.TabIndex = 27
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
        Me.CMD_PIPE_INFO.Location = New System.Drawing.Point(411, 20)
        Me.CMD_PIPE_INFO.Name = "CMD_PIPE_INFO"
        Me.CMD_PIPE_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PIPE_INFO.Size = New System.Drawing.Size(13, 20)
        Me.CMD_PIPE_INFO.TabIndex = 5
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
        Me.CMD_SEL_PIPE.TabIndex = 2
        Me.CMD_SEL_PIPE.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_PIPE, "Click To Display A Selection Screen")
        Me.CMD_SEL_PIPE.UseVisualStyleBackColor = False
        '
        'CMD_MOE
        '
        Me.CMD_MOE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_MOE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_MOE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_MOE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_MOE.Location = New System.Drawing.Point(553, 44)
        Me.CMD_MOE.Name = "CMD_MOE"
        Me.CMD_MOE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_MOE.Size = New System.Drawing.Size(13, 20)
        Me.CMD_MOE.TabIndex = 16
        Me.CMD_MOE.Text = "?"
        Me.TT.SetToolTip(Me.CMD_MOE, "Click To Display A Selection Screen")
        Me.CMD_MOE.UseVisualStyleBackColor = False
        '
        'CMD_CYS
        '
        Me.CMD_CYS.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CYS.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CYS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CYS.Location = New System.Drawing.Point(228, 44)
        Me.CMD_CYS.Name = "CMD_CYS"
        Me.CMD_CYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CYS.Size = New System.Drawing.Size(13, 20)
        Me.CMD_CYS.TabIndex = 9
        Me.CMD_CYS.Text = "?"
        Me.TT.SetToolTip(Me.CMD_CYS, "Click To Display A Selection Screen")
        Me.CMD_CYS.UseVisualStyleBackColor = False
        '
        'CMD_SMYS
        '
        Me.CMD_SMYS.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SMYS.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SMYS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SMYS.Location = New System.Drawing.Point(553, 92)
        Me.CMD_SMYS.Name = "CMD_SMYS"
        Me.CMD_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SMYS.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SMYS.TabIndex = 23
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
        Me.DAT_SMYS.Location = New System.Drawing.Point(568, 92)
        Me.DAT_SMYS.MaxLength = 0
        Me.DAT_SMYS.Multiline = True
        Me.DAT_SMYS.Name = "DAT_SMYS"
        Me.DAT_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SMYS.Size = New System.Drawing.Size(73, 22)
        Me.DAT_SMYS.TabIndex = 24
        Me.TT.SetToolTip(Me.DAT_SMYS, "Type A Value Or Click '?' To Display A Selection Screen")
        '
        'DAT_CYS
        '
        Me.DAT_CYS.AcceptsReturn = True
        Me.DAT_CYS.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_CYS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CYS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CYS.Location = New System.Drawing.Point(244, 44)
        Me.DAT_CYS.MaxLength = 0
        Me.DAT_CYS.Multiline = True
        Me.DAT_CYS.Name = "DAT_CYS"
        Me.DAT_CYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CYS.Size = New System.Drawing.Size(73, 22)
        Me.DAT_CYS.TabIndex = 10
        Me.TT.SetToolTip(Me.DAT_CYS, "Type A Value Or Click '?' To Display A Selection Screen")
        Me.DAT_CYS.Visible = False
        '
        'DAT_MOE
        '
        Me.DAT_MOE.AcceptsReturn = True
        Me.DAT_MOE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_MOE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MOE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MOE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MOE.Location = New System.Drawing.Point(568, 44)
        Me.DAT_MOE.MaxLength = 0
        Me.DAT_MOE.Multiline = True
        Me.DAT_MOE.Name = "DAT_MOE"
        Me.DAT_MOE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MOE.Size = New System.Drawing.Size(73, 22)
        Me.DAT_MOE.TabIndex = 17
        Me.TT.SetToolTip(Me.DAT_MOE, "Type A Value Or Click '?' To Display A Selection Screen")
        Me.DAT_MOE.Visible = False
        '
        'UNIT_LST_SMYS
        '
        Me.UNIT_LST_SMYS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_SMYS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_SMYS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_SMYS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_SMYS.Location = New System.Drawing.Point(644, 92)
        Me.UNIT_LST_SMYS.Name = "UNIT_LST_SMYS"
        Me.UNIT_LST_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_SMYS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_SMYS.TabIndex = 25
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
        Me.DAT_LST_OD.Size = New System.Drawing.Size(174, 22)
        Me.DAT_LST_OD.TabIndex = 3
        Me.DAT_LST_OD.Text = "LST"
        Me.TT.SetToolTip(Me.DAT_LST_OD, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection S" &
        "creen")
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(224, 92)
        Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
        Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS.Sorted = True
        Me.UNIT_LST_PUS.TabIndex = 21
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_DUS
        '
        Me.UNIT_LST_DUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DUS.Location = New System.Drawing.Point(320, 20)
        Me.UNIT_LST_DUS.Name = "UNIT_LST_DUS"
        Me.UNIT_LST_DUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_DUS.TabIndex = 4
        Me.TT.SetToolTip(Me.UNIT_LST_DUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_THICK
        '
        Me.DAT_THICK.AcceptsReturn = True
        Me.DAT_THICK.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_THICK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_THICK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_THICK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_THICK.Location = New System.Drawing.Point(568, 20)
        Me.DAT_THICK.MaxLength = 0
        Me.DAT_THICK.Multiline = True
        Me.DAT_THICK.Name = "DAT_THICK"
        Me.DAT_THICK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_THICK.Size = New System.Drawing.Size(73, 22)
        Me.DAT_THICK.TabIndex = 13
        Me.TT.SetToolTip(Me.DAT_THICK, "Type A Value")
        '
        'DAT_P
        '
        Me.DAT_P.AcceptsReturn = True
        Me.DAT_P.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_P.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_P.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_P.Location = New System.Drawing.Point(128, 92)
        Me.DAT_P.MaxLength = 0
        Me.DAT_P.Multiline = True
        Me.DAT_P.Name = "DAT_P"
        Me.DAT_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_P.Size = New System.Drawing.Size(93, 22)
        Me.DAT_P.TabIndex = 20
        Me.TT.SetToolTip(Me.DAT_P, "Type A Value")
        '
        'LST_SPEC
        '
        Me.LST_SPEC.BackColor = System.Drawing.SystemColors.Window
        Me.LST_SPEC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_SPEC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_SPEC.DropDownWidth = 285
        Me.LST_SPEC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_SPEC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_SPEC.Location = New System.Drawing.Point(144, 44)
        Me.LST_SPEC.Name = "LST_SPEC"
        Me.LST_SPEC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_SPEC.Size = New System.Drawing.Size(265, 22)
        Me.LST_SPEC.TabIndex = 8
        Me.TT.SetToolTip(Me.LST_SPEC, "Select An Item From The List")
        '
        'LST_GRADE
        '
        Me.LST_GRADE.BackColor = System.Drawing.SystemColors.Window
        Me.LST_GRADE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_GRADE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_GRADE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_GRADE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_GRADE.Location = New System.Drawing.Point(568, 44)
        Me.LST_GRADE.Name = "LST_GRADE"
        Me.LST_GRADE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_GRADE.Size = New System.Drawing.Size(165, 22)
        Me.LST_GRADE.TabIndex = 11
        Me.TT.SetToolTip(Me.LST_GRADE, "Type A Value Or Select An Item From The List")
        '
        'LBL_PMIN
        '
        Me.LBL_PMIN.AutoSize = True
        Me.LBL_PMIN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PMIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PMIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PMIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PMIN.Location = New System.Drawing.Point(16, 96)
        Me.LBL_PMIN.Name = "LBL_PMIN"
        Me.LBL_PMIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PMIN.Size = New System.Drawing.Size(97, 14)
        Me.LBL_PMIN.TabIndex = 19
        Me.LBL_PMIN.Text = "Minimum Pressure:"
        '
        'UNITS_CYS
        '
        Me.UNITS_CYS.AutoSize = True
        Me.UNITS_CYS.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_CYS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_CYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_CYS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_CYS.Location = New System.Drawing.Point(324, 48)
        Me.UNITS_CYS.Name = "UNITS_CYS"
        Me.UNITS_CYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_CYS.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_CYS.TabIndex = 11
        Me.UNITS_CYS.Text = "Units"
        '
        'LBL_THICK
        '
        Me.LBL_THICK.AutoSize = True
        Me.LBL_THICK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_THICK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_THICK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_THICK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_THICK.Location = New System.Drawing.Point(440, 24)
        Me.LBL_THICK.Name = "LBL_THICK"
        Me.LBL_THICK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_THICK.Size = New System.Drawing.Size(82, 14)
        Me.LBL_THICK.TabIndex = 12
        Me.LBL_THICK.Text = "Wall Thickness:"
        '
        'UNITS_MOE
        '
        Me.UNITS_MOE.AutoSize = True
        Me.UNITS_MOE.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_MOE.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_MOE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_MOE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_MOE.Location = New System.Drawing.Point(648, 48)
        Me.UNITS_MOE.Name = "UNITS_MOE"
        Me.UNITS_MOE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_MOE.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_MOE.TabIndex = 18
        Me.UNITS_MOE.Text = "Units"
        Me.UNITS_MOE.Visible = False
        '
        'LBL_SMYS
        '
        Me.LBL_SMYS.AutoSize = True
        Me.LBL_SMYS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SMYS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SMYS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SMYS.Location = New System.Drawing.Point(440, 96)
        Me.LBL_SMYS.Name = "LBL_SMYS"
        Me.LBL_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SMYS.Size = New System.Drawing.Size(40, 14)
        Me.LBL_SMYS.TabIndex = 22
        Me.LBL_SMYS.Text = "SMYS:"
        '
        'UNITS_THICK
        '
        Me.UNITS_THICK.AutoSize = True
        Me.UNITS_THICK.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_THICK.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_THICK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_THICK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_THICK.Location = New System.Drawing.Point(648, 24)
        Me.UNITS_THICK.Name = "UNITS_THICK"
        Me.UNITS_THICK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_THICK.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_THICK.TabIndex = 14
        Me.UNITS_THICK.Text = "Units"
        '
        'CALC_LBL_PMAX
        '
        Me.CALC_LBL_PMAX.AutoSize = True
        Me.CALC_LBL_PMAX.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_PMAX.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_PMAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_PMAX.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_PMAX.Location = New System.Drawing.Point(16, 96)
        Me.CALC_LBL_PMAX.Name = "CALC_LBL_PMAX"
        Me.CALC_LBL_PMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_PMAX.Size = New System.Drawing.Size(101, 14)
        Me.CALC_LBL_PMAX.TabIndex = 72
        Me.CALC_LBL_PMAX.Tag = "4"
        Me.CALC_LBL_PMAX.Text = "Maximum Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_PMAX, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_THICK
        '
        Me.CALC_LBL_THICK.AutoSize = True
        Me.CALC_LBL_THICK.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_THICK.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_THICK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_THICK.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_THICK.Location = New System.Drawing.Point(440, 24)
        Me.CALC_LBL_THICK.Name = "CALC_LBL_THICK"
        Me.CALC_LBL_THICK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_THICK.Size = New System.Drawing.Size(82, 14)
        Me.CALC_LBL_THICK.TabIndex = 71
        Me.CALC_LBL_THICK.Tag = "1"
        Me.CALC_LBL_THICK.Text = "Wall Thickness:"
        Me.TT.SetToolTip(Me.CALC_LBL_THICK, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_OD
        '
        Me.CALC_LBL_OD.AutoSize = True
        Me.CALC_LBL_OD.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_OD.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_OD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_OD.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_OD.Location = New System.Drawing.Point(16, 24)
        Me.CALC_LBL_OD.Name = "CALC_LBL_OD"
        Me.CALC_LBL_OD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_OD.Size = New System.Drawing.Size(92, 14)
        Me.CALC_LBL_OD.TabIndex = 1
        Me.CALC_LBL_OD.Tag = "0"
        Me.CALC_LBL_OD.Text = "Outside Diameter:"
        Me.TT.SetToolTip(Me.CALC_LBL_OD, "Click To Indicate As Calculated Item")
        '
        'LBL_SPEC
        '
        Me.LBL_SPEC.AutoSize = True
        Me.LBL_SPEC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SPEC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SPEC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SPEC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SPEC.Location = New System.Drawing.Point(16, 48)
        Me.LBL_SPEC.Name = "LBL_SPEC"
        Me.LBL_SPEC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SPEC.Size = New System.Drawing.Size(72, 14)
        Me.LBL_SPEC.TabIndex = 7
        Me.LBL_SPEC.Text = "Specification:"
        '
        'LBL_GRADE
        '
        Me.LBL_GRADE.AutoSize = True
        Me.LBL_GRADE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_GRADE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_GRADE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_GRADE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_GRADE.Location = New System.Drawing.Point(440, 48)
        Me.LBL_GRADE.Name = "LBL_GRADE"
        Me.LBL_GRADE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_GRADE.Size = New System.Drawing.Size(40, 14)
        Me.LBL_GRADE.TabIndex = 15
        Me.LBL_GRADE.Text = "Grade:"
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
        Me.LBL_OD.TabIndex = 6
        Me.LBL_OD.Text = "Outside Diameter:"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LN_0})
        Me.ShapeContainer1.Size = New System.Drawing.Size(749, 148)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'LN_0
        '
        Me.LN_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_0.Enabled = False
        Me.LN_0.Name = "LN_0"
        Me.LN_0.X1 = 16
        Me.LN_0.X2 = 732
        Me.LN_0.Y1 = 67
        Me.LN_0.Y2 = 67
        '
        'TB_TRENCH
        '
        Me.TB_TRENCH.Controls.Add(Me.FRM_TRENCH)
        Me.TB_TRENCH.Location = New System.Drawing.Point(4, 22)
        Me.TB_TRENCH.Name = "TB_TRENCH"
        Me.TB_TRENCH.Size = New System.Drawing.Size(763, 171)
        Me.TB_TRENCH.TabIndex = 1
        Me.TB_TRENCH.Text = "Trench/Bore Data"
        '
        'FRM_TRENCH
        '
        Me.FRM_TRENCH.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_TRENCH.Controls.Add(Me.CMD_BACK2)
        Me.FRM_TRENCH.Controls.Add(Me.CMD_NEXT2)
        Me.FRM_TRENCH.Controls.Add(Me.CMD_FILL1)
        Me.FRM_TRENCH.Controls.Add(Me.CMD_NSM)
        Me.FRM_TRENCH.Controls.Add(Me.CMD_FILL2)
        Me.FRM_TRENCH.Controls.Add(Me.DAT_FILL2)
        Me.FRM_TRENCH.Controls.Add(Me.UNIT_LST_FILL2)
        Me.FRM_TRENCH.Controls.Add(Me.DAT_NSM)
        Me.FRM_TRENCH.Controls.Add(Me.DAT_FILL1)
        Me.FRM_TRENCH.Controls.Add(Me.UNIT_LST_FILL1)
        Me.FRM_TRENCH.Controls.Add(Me.UNIT_LST_WATER)
        Me.FRM_TRENCH.Controls.Add(Me.DAT_WATER)
        Me.FRM_TRENCH.Controls.Add(Me.LST_FACT)
        Me.FRM_TRENCH.Controls.Add(Me.UNIT_LST_WIDTH)
        Me.FRM_TRENCH.Controls.Add(Me.DAT_DEPTH)
        Me.FRM_TRENCH.Controls.Add(Me.UNIT_LST_DEPTH)
        Me.FRM_TRENCH.Controls.Add(Me.DAT_WIDTH)
        Me.FRM_TRENCH.Controls.Add(Me.LST_FILL)
        Me.FRM_TRENCH.Controls.Add(Me.FRM_EXTYPE)
        Me.FRM_TRENCH.Controls.Add(Me.LBL_DEPTH)
        Me.FRM_TRENCH.Controls.Add(Me.UNITS_NSM)
        Me.FRM_TRENCH.Controls.Add(Me.LBL_FILL2)
        Me.FRM_TRENCH.Controls.Add(Me.LBL_WIDTH)
        Me.FRM_TRENCH.Controls.Add(Me.LBL_NSM)
        Me.FRM_TRENCH.Controls.Add(Me.LBL_WATER)
        Me.FRM_TRENCH.Controls.Add(Me.CALC_LBL_WIDTH)
        Me.FRM_TRENCH.Controls.Add(Me.LBL_FACT)
        Me.FRM_TRENCH.Controls.Add(Me.CALC_LBL_DEPTH)
        Me.FRM_TRENCH.Controls.Add(Me.LBL_FILL1)
        Me.FRM_TRENCH.Controls.Add(Me.LBL_EXTYPE)
        Me.FRM_TRENCH.Controls.Add(Me.ShapeContainer2)
        Me.FRM_TRENCH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_TRENCH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_TRENCH.Location = New System.Drawing.Point(8, 4)
        Me.FRM_TRENCH.Name = "FRM_TRENCH"
        Me.FRM_TRENCH.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_TRENCH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_TRENCH.Size = New System.Drawing.Size(749, 161)
        Me.FRM_TRENCH.TabIndex = 0
        Me.FRM_TRENCH.TabStop = False
        '
        'CMD_BACK2
        '
        Me.CMD_BACK2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK2.Location = New System.Drawing.Point(16, 124)
        Me.CMD_BACK2.Name = "CMD_BACK2"
        Me.CMD_BACK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK2.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK2.TabIndex = 28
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
        Me.CMD_NEXT2.Location = New System.Drawing.Point(676, 124)
        Me.CMD_NEXT2.Name = "CMD_NEXT2"
        Me.CMD_NEXT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT2.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT2.TabIndex = 29
        Me.CMD_NEXT2.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT2, "Click To Display The Next Data Tab")
        Me.CMD_NEXT2.UseVisualStyleBackColor = False
        '
        'CMD_FILL1
        '
        Me.CMD_FILL1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_FILL1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_FILL1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_FILL1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_FILL1.Location = New System.Drawing.Point(545, 44)
        Me.CMD_FILL1.Name = "CMD_FILL1"
        Me.CMD_FILL1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_FILL1.Size = New System.Drawing.Size(13, 20)
        Me.CMD_FILL1.TabIndex = 17
        Me.CMD_FILL1.Text = "?"
        Me.TT.SetToolTip(Me.CMD_FILL1, "Click To Display A Selection Screen")
        Me.CMD_FILL1.UseVisualStyleBackColor = False
        '
        'CMD_NSM
        '
        Me.CMD_NSM.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NSM.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NSM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NSM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NSM.Location = New System.Drawing.Point(545, 92)
        Me.CMD_NSM.Name = "CMD_NSM"
        Me.CMD_NSM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NSM.Size = New System.Drawing.Size(13, 20)
        Me.CMD_NSM.TabIndex = 26
        Me.CMD_NSM.Text = "?"
        Me.TT.SetToolTip(Me.CMD_NSM, "Click To Display A Selection Screen")
        Me.CMD_NSM.UseVisualStyleBackColor = False
        Me.CMD_NSM.Visible = False
        '
        'CMD_FILL2
        '
        Me.CMD_FILL2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_FILL2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_FILL2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_FILL2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_FILL2.Location = New System.Drawing.Point(545, 68)
        Me.CMD_FILL2.Name = "CMD_FILL2"
        Me.CMD_FILL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_FILL2.Size = New System.Drawing.Size(13, 20)
        Me.CMD_FILL2.TabIndex = 22
        Me.CMD_FILL2.Text = "?"
        Me.TT.SetToolTip(Me.CMD_FILL2, "Click To Display A Selection Screen")
        Me.CMD_FILL2.UseVisualStyleBackColor = False
        Me.CMD_FILL2.Visible = False
        '
        'DAT_FILL2
        '
        Me.DAT_FILL2.AcceptsReturn = True
        Me.DAT_FILL2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_FILL2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_FILL2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_FILL2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_FILL2.Location = New System.Drawing.Point(560, 68)
        Me.DAT_FILL2.MaxLength = 0
        Me.DAT_FILL2.Multiline = True
        Me.DAT_FILL2.Name = "DAT_FILL2"
        Me.DAT_FILL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_FILL2.Size = New System.Drawing.Size(81, 22)
        Me.DAT_FILL2.TabIndex = 23
        Me.TT.SetToolTip(Me.DAT_FILL2, "Type A Value Or Click '?' To Display A Selection Screen")
        Me.DAT_FILL2.Visible = False
        '
        'UNIT_LST_FILL2
        '
        Me.UNIT_LST_FILL2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_FILL2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_FILL2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_FILL2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_FILL2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_FILL2.Location = New System.Drawing.Point(644, 68)
        Me.UNIT_LST_FILL2.Name = "UNIT_LST_FILL2"
        Me.UNIT_LST_FILL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_FILL2.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_FILL2.TabIndex = 24
        Me.TT.SetToolTip(Me.UNIT_LST_FILL2, "Dimensional Units - Select A Unit From The List")
        Me.UNIT_LST_FILL2.Visible = False
        '
        'DAT_NSM
        '
        Me.DAT_NSM.AcceptsReturn = True
        Me.DAT_NSM.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_NSM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_NSM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_NSM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_NSM.Location = New System.Drawing.Point(560, 92)
        Me.DAT_NSM.MaxLength = 0
        Me.DAT_NSM.Multiline = True
        Me.DAT_NSM.Name = "DAT_NSM"
        Me.DAT_NSM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_NSM.Size = New System.Drawing.Size(81, 22)
        Me.DAT_NSM.TabIndex = 27
        Me.TT.SetToolTip(Me.DAT_NSM, "Type A Value Or Click '?' To Display A Selection Screen")
        Me.DAT_NSM.Visible = False
        '
        'DAT_FILL1
        '
        Me.DAT_FILL1.AcceptsReturn = True
        Me.DAT_FILL1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_FILL1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_FILL1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_FILL1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_FILL1.Location = New System.Drawing.Point(560, 44)
        Me.DAT_FILL1.MaxLength = 0
        Me.DAT_FILL1.Multiline = True
        Me.DAT_FILL1.Name = "DAT_FILL1"
        Me.DAT_FILL1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_FILL1.Size = New System.Drawing.Size(81, 22)
        Me.DAT_FILL1.TabIndex = 19
        Me.TT.SetToolTip(Me.DAT_FILL1, "Type A Value Or Click '?' To Display A Selection Screen")
        Me.DAT_FILL1.Visible = False
        '
        'UNIT_LST_FILL1
        '
        Me.UNIT_LST_FILL1.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_FILL1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_FILL1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_FILL1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_FILL1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_FILL1.Location = New System.Drawing.Point(644, 44)
        Me.UNIT_LST_FILL1.Name = "UNIT_LST_FILL1"
        Me.UNIT_LST_FILL1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_FILL1.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_FILL1.TabIndex = 20
        Me.TT.SetToolTip(Me.UNIT_LST_FILL1, "Dimensional Units - Select A Unit From The List")
        Me.UNIT_LST_FILL1.Visible = False
        '
        'UNIT_LST_WATER
        '
        Me.UNIT_LST_WATER.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_WATER.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_WATER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_WATER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_WATER.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_WATER.Location = New System.Drawing.Point(212, 92)
        Me.UNIT_LST_WATER.Name = "UNIT_LST_WATER"
        Me.UNIT_LST_WATER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_WATER.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_WATER.TabIndex = 13
        Me.TT.SetToolTip(Me.UNIT_LST_WATER, "Dimensional Units - Select A Unit From The List")
        Me.UNIT_LST_WATER.Visible = False
        '
        'DAT_WATER
        '
        Me.DAT_WATER.AcceptsReturn = True
        Me.DAT_WATER.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_WATER.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_WATER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_WATER.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_WATER.Location = New System.Drawing.Point(136, 92)
        Me.DAT_WATER.MaxLength = 0
        Me.DAT_WATER.Multiline = True
        Me.DAT_WATER.Name = "DAT_WATER"
        Me.DAT_WATER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_WATER.Size = New System.Drawing.Size(73, 22)
        Me.DAT_WATER.TabIndex = 12
        Me.TT.SetToolTip(Me.DAT_WATER, "Type A Value")
        Me.DAT_WATER.Visible = False
        '
        'LST_FACT
        '
        Me.LST_FACT.BackColor = System.Drawing.SystemColors.Window
        Me.LST_FACT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_FACT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_FACT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_FACT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_FACT.Location = New System.Drawing.Point(560, 20)
        Me.LST_FACT.Name = "LST_FACT"
        Me.LST_FACT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_FACT.Size = New System.Drawing.Size(173, 22)
        Me.LST_FACT.TabIndex = 15
        Me.TT.SetToolTip(Me.LST_FACT, "Select An Item From The List")
        '
        'UNIT_LST_WIDTH
        '
        Me.UNIT_LST_WIDTH.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_WIDTH.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_WIDTH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_WIDTH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_WIDTH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_WIDTH.Location = New System.Drawing.Point(212, 44)
        Me.UNIT_LST_WIDTH.Name = "UNIT_LST_WIDTH"
        Me.UNIT_LST_WIDTH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_WIDTH.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_WIDTH.TabIndex = 6
        Me.TT.SetToolTip(Me.UNIT_LST_WIDTH, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_DEPTH
        '
        Me.DAT_DEPTH.AcceptsReturn = True
        Me.DAT_DEPTH.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_DEPTH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DEPTH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DEPTH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DEPTH.Location = New System.Drawing.Point(136, 68)
        Me.DAT_DEPTH.MaxLength = 0
        Me.DAT_DEPTH.Multiline = True
        Me.DAT_DEPTH.Name = "DAT_DEPTH"
        Me.DAT_DEPTH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DEPTH.Size = New System.Drawing.Size(73, 22)
        Me.DAT_DEPTH.TabIndex = 9
        Me.TT.SetToolTip(Me.DAT_DEPTH, "Type A Value")
        '
        'UNIT_LST_DEPTH
        '
        Me.UNIT_LST_DEPTH.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DEPTH.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DEPTH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DEPTH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DEPTH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DEPTH.Location = New System.Drawing.Point(212, 68)
        Me.UNIT_LST_DEPTH.Name = "UNIT_LST_DEPTH"
        Me.UNIT_LST_DEPTH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DEPTH.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_DEPTH.TabIndex = 10
        Me.TT.SetToolTip(Me.UNIT_LST_DEPTH, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_WIDTH
        '
        Me.DAT_WIDTH.AcceptsReturn = True
        Me.DAT_WIDTH.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_WIDTH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_WIDTH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_WIDTH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_WIDTH.Location = New System.Drawing.Point(136, 44)
        Me.DAT_WIDTH.MaxLength = 0
        Me.DAT_WIDTH.Multiline = True
        Me.DAT_WIDTH.Name = "DAT_WIDTH"
        Me.DAT_WIDTH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_WIDTH.Size = New System.Drawing.Size(73, 22)
        Me.DAT_WIDTH.TabIndex = 5
        Me.TT.SetToolTip(Me.DAT_WIDTH, "Type A Value")
        '
        'LST_FILL
        '
        Me.LST_FILL.BackColor = System.Drawing.SystemColors.Window
        Me.LST_FILL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_FILL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_FILL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_FILL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_FILL.Location = New System.Drawing.Point(560, 44)
        Me.LST_FILL.Name = "LST_FILL"
        Me.LST_FILL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_FILL.Size = New System.Drawing.Size(173, 22)
        Me.LST_FILL.TabIndex = 17
        Me.TT.SetToolTip(Me.LST_FILL, "Select An Item From The List")
        '
        'FRM_EXTYPE
        '
        Me.FRM_EXTYPE.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_EXTYPE.Controls.Add(Me.OPT_BORE)
        Me.FRM_EXTYPE.Controls.Add(Me.OPT_TRENCH)
        Me.FRM_EXTYPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.FRM_EXTYPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_EXTYPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_EXTYPE.Location = New System.Drawing.Point(136, 14)
        Me.FRM_EXTYPE.Name = "FRM_EXTYPE"
        Me.FRM_EXTYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_EXTYPE.Size = New System.Drawing.Size(175, 29)
        Me.FRM_EXTYPE.TabIndex = 2
        '
        'OPT_BORE
        '
        Me.OPT_BORE.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_BORE.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_BORE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_BORE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_BORE.Location = New System.Drawing.Point(4, 8)
        Me.OPT_BORE.Name = "OPT_BORE"
        Me.OPT_BORE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_BORE.Size = New System.Drawing.Size(77, 17)
        Me.OPT_BORE.TabIndex = 0
        Me.OPT_BORE.TabStop = True
        Me.OPT_BORE.Text = "Bored"
        Me.TT.SetToolTip(Me.OPT_BORE, "Select The Desired Option")
        Me.OPT_BORE.UseVisualStyleBackColor = False
        '
        'OPT_TRENCH
        '
        Me.OPT_TRENCH.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_TRENCH.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_TRENCH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_TRENCH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_TRENCH.Location = New System.Drawing.Point(84, 8)
        Me.OPT_TRENCH.Name = "OPT_TRENCH"
        Me.OPT_TRENCH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_TRENCH.Size = New System.Drawing.Size(89, 17)
        Me.OPT_TRENCH.TabIndex = 1
        Me.OPT_TRENCH.TabStop = True
        Me.OPT_TRENCH.Text = "Trenched"
        Me.TT.SetToolTip(Me.OPT_TRENCH, "Select The Desired Option")
        Me.OPT_TRENCH.UseVisualStyleBackColor = False
        '
        'LBL_DEPTH
        '
        Me.LBL_DEPTH.AutoSize = True
        Me.LBL_DEPTH.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_DEPTH.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DEPTH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DEPTH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DEPTH.Location = New System.Drawing.Point(16, 72)
        Me.LBL_DEPTH.Name = "LBL_DEPTH"
        Me.LBL_DEPTH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DEPTH.Size = New System.Drawing.Size(105, 14)
        Me.LBL_DEPTH.TabIndex = 7
        Me.LBL_DEPTH.Text = "Depth Below Grade:"
        Me.LBL_DEPTH.Visible = False
        '
        'UNITS_NSM
        '
        Me.UNITS_NSM.AutoSize = True
        Me.UNITS_NSM.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_NSM.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_NSM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_NSM.ForeColor = System.Drawing.Color.Black
        Me.UNITS_NSM.Location = New System.Drawing.Point(648, 96)
        Me.UNITS_NSM.Name = "UNITS_NSM"
        Me.UNITS_NSM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_NSM.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_NSM.TabIndex = 28
        Me.UNITS_NSM.Text = "Units"
        '
        'LBL_FILL2
        '
        Me.LBL_FILL2.AutoSize = True
        Me.LBL_FILL2.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_FILL2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_FILL2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_FILL2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_FILL2.Location = New System.Drawing.Point(412, 72)
        Me.LBL_FILL2.Name = "LBL_FILL2"
        Me.LBL_FILL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_FILL2.Size = New System.Drawing.Size(107, 14)
        Me.LBL_FILL2.TabIndex = 21
        Me.LBL_FILL2.Text = "Backfill Soil Modulus:"
        Me.LBL_FILL2.Visible = False
        '
        'LBL_WIDTH
        '
        Me.LBL_WIDTH.AutoSize = True
        Me.LBL_WIDTH.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_WIDTH.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_WIDTH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_WIDTH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_WIDTH.Location = New System.Drawing.Point(16, 48)
        Me.LBL_WIDTH.Name = "LBL_WIDTH"
        Me.LBL_WIDTH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_WIDTH.Size = New System.Drawing.Size(74, 14)
        Me.LBL_WIDTH.TabIndex = 3
        Me.LBL_WIDTH.Text = "Trench Width:"
        Me.LBL_WIDTH.Visible = False
        '
        'LBL_NSM
        '
        Me.LBL_NSM.AutoSize = True
        Me.LBL_NSM.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_NSM.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_NSM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_NSM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_NSM.Location = New System.Drawing.Point(412, 96)
        Me.LBL_NSM.Name = "LBL_NSM"
        Me.LBL_NSM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_NSM.Size = New System.Drawing.Size(103, 14)
        Me.LBL_NSM.TabIndex = 25
        Me.LBL_NSM.Text = "Native Soil Modulus:"
        Me.LBL_NSM.Visible = False
        '
        'LBL_WATER
        '
        Me.LBL_WATER.AutoSize = True
        Me.LBL_WATER.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_WATER.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_WATER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_WATER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_WATER.Location = New System.Drawing.Point(16, 96)
        Me.LBL_WATER.Name = "LBL_WATER"
        Me.LBL_WATER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_WATER.Size = New System.Drawing.Size(98, 14)
        Me.LBL_WATER.TabIndex = 11
        Me.LBL_WATER.Text = "Water Table Depth:"
        Me.LBL_WATER.Visible = False
        '
        'CALC_LBL_WIDTH
        '
        Me.CALC_LBL_WIDTH.AutoSize = True
        Me.CALC_LBL_WIDTH.BackColor = System.Drawing.SystemColors.Control
        Me.CALC_LBL_WIDTH.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_WIDTH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_WIDTH.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_WIDTH.Location = New System.Drawing.Point(16, 48)
        Me.CALC_LBL_WIDTH.Name = "CALC_LBL_WIDTH"
        Me.CALC_LBL_WIDTH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_WIDTH.Size = New System.Drawing.Size(100, 14)
        Me.CALC_LBL_WIDTH.TabIndex = 4
        Me.CALC_LBL_WIDTH.Tag = "6"
        Me.CALC_LBL_WIDTH.Text = "Trench/Bore Width:"
        Me.TT.SetToolTip(Me.CALC_LBL_WIDTH, "Click To Indicate As Calculated Item")
        '
        'LBL_FACT
        '
        Me.LBL_FACT.AutoSize = True
        Me.LBL_FACT.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_FACT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_FACT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_FACT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_FACT.Location = New System.Drawing.Point(412, 24)
        Me.LBL_FACT.Name = "LBL_FACT"
        Me.LBL_FACT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_FACT.Size = New System.Drawing.Size(82, 14)
        Me.LBL_FACT.TabIndex = 14
        Me.LBL_FACT.Text = "Support Factor:"
        '
        'CALC_LBL_DEPTH
        '
        Me.CALC_LBL_DEPTH.AutoSize = True
        Me.CALC_LBL_DEPTH.BackColor = System.Drawing.SystemColors.Control
        Me.CALC_LBL_DEPTH.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_DEPTH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_DEPTH.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_DEPTH.Location = New System.Drawing.Point(16, 71)
        Me.CALC_LBL_DEPTH.Name = "CALC_LBL_DEPTH"
        Me.CALC_LBL_DEPTH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_DEPTH.Size = New System.Drawing.Size(105, 14)
        Me.CALC_LBL_DEPTH.TabIndex = 8
        Me.CALC_LBL_DEPTH.Tag = "7"
        Me.CALC_LBL_DEPTH.Text = "Depth Below Grade:"
        Me.TT.SetToolTip(Me.CALC_LBL_DEPTH, "Click To Indicate As Calculated Item")
        '
        'LBL_FILL1
        '
        Me.LBL_FILL1.AutoSize = True
        Me.LBL_FILL1.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_FILL1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_FILL1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_FILL1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_FILL1.Location = New System.Drawing.Point(412, 48)
        Me.LBL_FILL1.Name = "LBL_FILL1"
        Me.LBL_FILL1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_FILL1.Size = New System.Drawing.Size(70, 14)
        Me.LBL_FILL1.TabIndex = 16
        Me.LBL_FILL1.Text = "Backfill Type:"
        '
        'LBL_EXTYPE
        '
        Me.LBL_EXTYPE.AutoSize = True
        Me.LBL_EXTYPE.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_EXTYPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EXTYPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EXTYPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EXTYPE.Location = New System.Drawing.Point(16, 24)
        Me.LBL_EXTYPE.Name = "LBL_EXTYPE"
        Me.LBL_EXTYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EXTYPE.Size = New System.Drawing.Size(89, 14)
        Me.LBL_EXTYPE.TabIndex = 1
        Me.LBL_EXTYPE.Text = "Excavation Type:"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LN_1})
        Me.ShapeContainer2.Size = New System.Drawing.Size(749, 148)
        Me.ShapeContainer2.TabIndex = 0
        Me.ShapeContainer2.TabStop = False
        '
        'LN_1
        '
        Me.LN_1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_1.Enabled = False
        Me.LN_1.Name = "LN_1"
        Me.LN_1.X1 = 372
        Me.LN_1.X2 = 372
        Me.LN_1.Y1 = 7
        Me.LN_1.Y2 = 103
        '
        'TB_CROSS
        '
        Me.TB_CROSS.Controls.Add(Me.FRM_CROSS)
        Me.TB_CROSS.Location = New System.Drawing.Point(4, 22)
        Me.TB_CROSS.Name = "TB_CROSS"
        Me.TB_CROSS.Size = New System.Drawing.Size(763, 171)
        Me.TB_CROSS.TabIndex = 2
        Me.TB_CROSS.Text = "Crossing Data"
        '
        'FRM_CROSS
        '
        Me.FRM_CROSS.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_CROSS.Controls.Add(Me.UNITS_PPI_WD)
        Me.FRM_CROSS.Controls.Add(Me.LBL_PPI_LEN)
        Me.FRM_CROSS.Controls.Add(Me.LBL_PPI_WD)
        Me.FRM_CROSS.Controls.Add(Me.UNITS_PPI_LEN)
        Me.FRM_CROSS.Controls.Add(Me.DAT_PPI_WD)
        Me.FRM_CROSS.Controls.Add(Me.CMD_BACK3)
        Me.FRM_CROSS.Controls.Add(Me.CMD_NEXT3)
        Me.FRM_CROSS.Controls.Add(Me.CMD_LOAD)
        Me.FRM_CROSS.Controls.Add(Me.UNIT_LST_AREA)
        Me.FRM_CROSS.Controls.Add(Me.DAT_AREA)
        Me.FRM_CROSS.Controls.Add(Me.DAT_LOAD)
        Me.FRM_CROSS.Controls.Add(Me.LST_IMPACT)
        Me.FRM_CROSS.Controls.Add(Me.UNIT_LST_LOAD)
        Me.FRM_CROSS.Controls.Add(Me.FRM_CRTYPE)
        Me.FRM_CROSS.Controls.Add(Me.DAT_DIST)
        Me.FRM_CROSS.Controls.Add(Me.LBL_LOAD)
        Me.FRM_CROSS.Controls.Add(Me.LBL_AREA)
        Me.FRM_CROSS.Controls.Add(Me.LBL_IMPACT)
        Me.FRM_CROSS.Controls.Add(Me.CALC_LBL_LOAD)
        Me.FRM_CROSS.Controls.Add(Me.LBL_CRTYPE)
        Me.FRM_CROSS.Controls.Add(Me.LBL_DIST)
        Me.FRM_CROSS.Controls.Add(Me.UNITS_DIST)
        Me.FRM_CROSS.Controls.Add(Me.ShapeContainer3)
        Me.FRM_CROSS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_CROSS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_CROSS.Location = New System.Drawing.Point(8, 4)
        Me.FRM_CROSS.Name = "FRM_CROSS"
        Me.FRM_CROSS.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_CROSS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_CROSS.Size = New System.Drawing.Size(749, 161)
        Me.FRM_CROSS.TabIndex = 0
        Me.FRM_CROSS.TabStop = False
        '
        'UNITS_PPI_WD
        '
        Me.UNITS_PPI_WD.AutoSize = True
        Me.UNITS_PPI_WD.BackColor = System.Drawing.SystemColors.Control
        Me.UNITS_PPI_WD.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_PPI_WD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_PPI_WD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_PPI_WD.Location = New System.Drawing.Point(624, 25)
        Me.UNITS_PPI_WD.Name = "UNITS_PPI_WD"
        Me.UNITS_PPI_WD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_PPI_WD.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_PPI_WD.TabIndex = 94
        Me.UNITS_PPI_WD.Text = "Units"
        '
        'LBL_PPI_LEN
        '
        Me.LBL_PPI_LEN.AutoSize = True
        Me.LBL_PPI_LEN.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_PPI_LEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PPI_LEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PPI_LEN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_PPI_LEN.Location = New System.Drawing.Point(392, 49)
        Me.LBL_PPI_LEN.Name = "LBL_PPI_LEN"
        Me.LBL_PPI_LEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PPI_LEN.Size = New System.Drawing.Size(124, 14)
        Me.LBL_PPI_LEN.TabIndex = 93
        Me.LBL_PPI_LEN.Text = "Length Of Contact Area:"
        '
        'LBL_PPI_WD
        '
        Me.LBL_PPI_WD.AutoSize = True
        Me.LBL_PPI_WD.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_PPI_WD.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PPI_WD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PPI_WD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_PPI_WD.Location = New System.Drawing.Point(392, 24)
        Me.LBL_PPI_WD.Name = "LBL_PPI_WD"
        Me.LBL_PPI_WD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PPI_WD.Size = New System.Drawing.Size(118, 14)
        Me.LBL_PPI_WD.TabIndex = 92
        Me.LBL_PPI_WD.Text = "Width Of Contact Area:"
        '
        'UNITS_PPI_LEN
        '
        Me.UNITS_PPI_LEN.AutoSize = True
        Me.UNITS_PPI_LEN.BackColor = System.Drawing.SystemColors.Control
        Me.UNITS_PPI_LEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_PPI_LEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_PPI_LEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_PPI_LEN.Location = New System.Drawing.Point(624, 48)
        Me.UNITS_PPI_LEN.Name = "UNITS_PPI_LEN"
        Me.UNITS_PPI_LEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_PPI_LEN.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_PPI_LEN.TabIndex = 90
        Me.UNITS_PPI_LEN.Text = "Units"
        '
        'DAT_PPI_WD
        '
        Me.DAT_PPI_WD.AcceptsReturn = True
        Me.DAT_PPI_WD.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PPI_WD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PPI_WD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PPI_WD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PPI_WD.Location = New System.Drawing.Point(524, 21)
        Me.DAT_PPI_WD.MaxLength = 0
        Me.DAT_PPI_WD.Multiline = True
        Me.DAT_PPI_WD.Name = "DAT_PPI_WD"
        Me.DAT_PPI_WD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PPI_WD.Size = New System.Drawing.Size(93, 22)
        Me.DAT_PPI_WD.TabIndex = 8
        Me.TT.SetToolTip(Me.DAT_PPI_WD, "Type A Value")
        '
        'CMD_BACK3
        '
        Me.CMD_BACK3.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK3.Location = New System.Drawing.Point(16, 124)
        Me.CMD_BACK3.Name = "CMD_BACK3"
        Me.CMD_BACK3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK3.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK3.TabIndex = 15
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
        Me.CMD_NEXT3.Location = New System.Drawing.Point(676, 124)
        Me.CMD_NEXT3.Name = "CMD_NEXT3"
        Me.CMD_NEXT3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT3.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT3.TabIndex = 16
        Me.CMD_NEXT3.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT3, "Click To Display The Next Data Tab")
        Me.CMD_NEXT3.UseVisualStyleBackColor = False
        '
        'CMD_LOAD
        '
        Me.CMD_LOAD.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_LOAD.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_LOAD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_LOAD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_LOAD.Location = New System.Drawing.Point(205, 92)
        Me.CMD_LOAD.Name = "CMD_LOAD"
        Me.CMD_LOAD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_LOAD.Size = New System.Drawing.Size(13, 20)
        Me.CMD_LOAD.TabIndex = 12
        Me.CMD_LOAD.Text = "?"
        Me.TT.SetToolTip(Me.CMD_LOAD, "Click To Display A Selection Screen")
        Me.CMD_LOAD.UseVisualStyleBackColor = False
        Me.CMD_LOAD.Visible = False
        '
        'UNIT_LST_AREA
        '
        Me.UNIT_LST_AREA.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_AREA.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_AREA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_AREA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_AREA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_AREA.Location = New System.Drawing.Point(620, 44)
        Me.UNIT_LST_AREA.Name = "UNIT_LST_AREA"
        Me.UNIT_LST_AREA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_AREA.Size = New System.Drawing.Size(113, 22)
        Me.UNIT_LST_AREA.TabIndex = 10
        Me.TT.SetToolTip(Me.UNIT_LST_AREA, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_AREA
        '
        Me.DAT_AREA.AcceptsReturn = True
        Me.DAT_AREA.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_AREA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_AREA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_AREA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_AREA.Location = New System.Drawing.Point(524, 44)
        Me.DAT_AREA.MaxLength = 0
        Me.DAT_AREA.Multiline = True
        Me.DAT_AREA.Name = "DAT_AREA"
        Me.DAT_AREA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_AREA.Size = New System.Drawing.Size(93, 22)
        Me.DAT_AREA.TabIndex = 9
        Me.TT.SetToolTip(Me.DAT_AREA, "Type A Value")
        '
        'DAT_LOAD
        '
        Me.DAT_LOAD.AcceptsReturn = True
        Me.DAT_LOAD.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LOAD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_LOAD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LOAD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LOAD.Location = New System.Drawing.Point(220, 92)
        Me.DAT_LOAD.MaxLength = 0
        Me.DAT_LOAD.Multiline = True
        Me.DAT_LOAD.Name = "DAT_LOAD"
        Me.DAT_LOAD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LOAD.Size = New System.Drawing.Size(81, 22)
        Me.DAT_LOAD.TabIndex = 13
        Me.TT.SetToolTip(Me.DAT_LOAD, "Type A Value Or Click '?' To Display A Selection Screen")
        '
        'LST_IMPACT
        '
        Me.LST_IMPACT.BackColor = System.Drawing.SystemColors.Window
        Me.LST_IMPACT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_IMPACT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_IMPACT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_IMPACT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_IMPACT.Location = New System.Drawing.Point(524, 20)
        Me.LST_IMPACT.Name = "LST_IMPACT"
        Me.LST_IMPACT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_IMPACT.Size = New System.Drawing.Size(209, 22)
        Me.LST_IMPACT.TabIndex = 7
        Me.TT.SetToolTip(Me.LST_IMPACT, "Select An Item From The List")
        '
        'UNIT_LST_LOAD
        '
        Me.UNIT_LST_LOAD.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_LOAD.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_LOAD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_LOAD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_LOAD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_LOAD.Location = New System.Drawing.Point(304, 92)
        Me.UNIT_LST_LOAD.Name = "UNIT_LST_LOAD"
        Me.UNIT_LST_LOAD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_LOAD.Size = New System.Drawing.Size(113, 22)
        Me.UNIT_LST_LOAD.TabIndex = 14
        Me.TT.SetToolTip(Me.UNIT_LST_LOAD, "Dimensional Units - Select A Unit From The List")
        '
        'FRM_CRTYPE
        '
        Me.FRM_CRTYPE.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_CRTYPE.Controls.Add(Me.OPT_ROAD)
        Me.FRM_CRTYPE.Controls.Add(Me.OPT_RAIL)
        Me.FRM_CRTYPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.FRM_CRTYPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_CRTYPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_CRTYPE.Location = New System.Drawing.Point(100, 14)
        Me.FRM_CRTYPE.Name = "FRM_CRTYPE"
        Me.FRM_CRTYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_CRTYPE.Size = New System.Drawing.Size(334, 29)
        Me.FRM_CRTYPE.TabIndex = 2
        '
        'OPT_ROAD
        '
        Me.OPT_ROAD.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_ROAD.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_ROAD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_ROAD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_ROAD.Location = New System.Drawing.Point(8, 8)
        Me.OPT_ROAD.Name = "OPT_ROAD"
        Me.OPT_ROAD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_ROAD.Size = New System.Drawing.Size(149, 17)
        Me.OPT_ROAD.TabIndex = 0
        Me.OPT_ROAD.TabStop = True
        Me.OPT_ROAD.Text = "Roadway"
        Me.TT.SetToolTip(Me.OPT_ROAD, "Select The Desired Option")
        Me.OPT_ROAD.UseVisualStyleBackColor = False
        '
        'OPT_RAIL
        '
        Me.OPT_RAIL.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_RAIL.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_RAIL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_RAIL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_RAIL.Location = New System.Drawing.Point(164, 8)
        Me.OPT_RAIL.Name = "OPT_RAIL"
        Me.OPT_RAIL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_RAIL.Size = New System.Drawing.Size(165, 17)
        Me.OPT_RAIL.TabIndex = 1
        Me.OPT_RAIL.TabStop = True
        Me.OPT_RAIL.Text = "Railway"
        Me.TT.SetToolTip(Me.OPT_RAIL, "Select The Desired Option")
        Me.OPT_RAIL.UseVisualStyleBackColor = False
        '
        'DAT_DIST
        '
        Me.DAT_DIST.AcceptsReturn = True
        Me.DAT_DIST.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_DIST.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DIST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DIST.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DIST.Location = New System.Drawing.Point(220, 44)
        Me.DAT_DIST.MaxLength = 0
        Me.DAT_DIST.Multiline = True
        Me.DAT_DIST.Name = "DAT_DIST"
        Me.DAT_DIST.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DIST.Size = New System.Drawing.Size(81, 22)
        Me.DAT_DIST.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_DIST, "Type A Value")
        '
        'LBL_LOAD
        '
        Me.LBL_LOAD.AutoSize = True
        Me.LBL_LOAD.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_LOAD.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LOAD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_LOAD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_LOAD.Location = New System.Drawing.Point(16, 96)
        Me.LBL_LOAD.Name = "LBL_LOAD"
        Me.LBL_LOAD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LOAD.Size = New System.Drawing.Size(67, 14)
        Me.LBL_LOAD.TabIndex = 11
        Me.LBL_LOAD.Text = "Wheel Load:"
        '
        'LBL_AREA
        '
        Me.LBL_AREA.AutoSize = True
        Me.LBL_AREA.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_AREA.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_AREA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_AREA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_AREA.Location = New System.Drawing.Point(436, 48)
        Me.LBL_AREA.Name = "LBL_AREA"
        Me.LBL_AREA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_AREA.Size = New System.Drawing.Size(73, 14)
        Me.LBL_AREA.TabIndex = 8
        Me.LBL_AREA.Text = "Contact Area:"
        '
        'LBL_IMPACT
        '
        Me.LBL_IMPACT.AutoSize = True
        Me.LBL_IMPACT.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_IMPACT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_IMPACT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_IMPACT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_IMPACT.Location = New System.Drawing.Point(436, 24)
        Me.LBL_IMPACT.Name = "LBL_IMPACT"
        Me.LBL_IMPACT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_IMPACT.Size = New System.Drawing.Size(75, 14)
        Me.LBL_IMPACT.TabIndex = 6
        Me.LBL_IMPACT.Text = "Impact Factor:"
        '
        'CALC_LBL_LOAD
        '
        Me.CALC_LBL_LOAD.AutoSize = True
        Me.CALC_LBL_LOAD.BackColor = System.Drawing.SystemColors.Control
        Me.CALC_LBL_LOAD.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_LOAD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_LOAD.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_LOAD.Location = New System.Drawing.Point(16, 96)
        Me.CALC_LBL_LOAD.Name = "CALC_LBL_LOAD"
        Me.CALC_LBL_LOAD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_LOAD.Size = New System.Drawing.Size(67, 14)
        Me.CALC_LBL_LOAD.TabIndex = 87
        Me.CALC_LBL_LOAD.Tag = "13"
        Me.CALC_LBL_LOAD.Text = "Wheel Load:"
        Me.TT.SetToolTip(Me.CALC_LBL_LOAD, "Click To Indicate As Calculated Item")
        '
        'LBL_CRTYPE
        '
        Me.LBL_CRTYPE.AutoSize = True
        Me.LBL_CRTYPE.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_CRTYPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CRTYPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CRTYPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CRTYPE.Location = New System.Drawing.Point(16, 24)
        Me.LBL_CRTYPE.Name = "LBL_CRTYPE"
        Me.LBL_CRTYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CRTYPE.Size = New System.Drawing.Size(79, 14)
        Me.LBL_CRTYPE.TabIndex = 1
        Me.LBL_CRTYPE.Text = "Crossing Type:"
        '
        'LBL_DIST
        '
        Me.LBL_DIST.AutoSize = True
        Me.LBL_DIST.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_DIST.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DIST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DIST.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DIST.Location = New System.Drawing.Point(16, 48)
        Me.LBL_DIST.Name = "LBL_DIST"
        Me.LBL_DIST.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DIST.Size = New System.Drawing.Size(160, 14)
        Me.LBL_DIST.TabIndex = 3
        Me.LBL_DIST.Text = "Distance To Nearest Girth Weld:"
        '
        'UNITS_DIST
        '
        Me.UNITS_DIST.AutoSize = True
        Me.UNITS_DIST.BackColor = System.Drawing.SystemColors.Control
        Me.UNITS_DIST.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_DIST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_DIST.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_DIST.Location = New System.Drawing.Point(308, 48)
        Me.UNITS_DIST.Name = "UNITS_DIST"
        Me.UNITS_DIST.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_DIST.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_DIST.TabIndex = 5
        Me.UNITS_DIST.Text = "Units"
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LN_2})
        Me.ShapeContainer3.Size = New System.Drawing.Size(749, 148)
        Me.ShapeContainer3.TabIndex = 0
        Me.ShapeContainer3.TabStop = False
        '
        'LN_2
        '
        Me.LN_2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_2.Enabled = False
        Me.LN_2.Name = "LN_2"
        Me.LN_2.X1 = 12
        Me.LN_2.X2 = 732
        Me.LN_2.Y1 = 63
        Me.LN_2.Y2 = 63
        '
        'CMD_NOTE
        '
        Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NOTE.Location = New System.Drawing.Point(590, 420)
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(318, 448)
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
        Me.CMD_OPEN.Location = New System.Drawing.Point(163, 448)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(151, 25)
        Me.CMD_OPEN.TabIndex = 8
        Me.CMD_OPEN.Text = "&Open"
        Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
        Me.CMD_OPEN.UseVisualStyleBackColor = False
        '
        'DAT_PSMYS
        '
        Me.DAT_PSMYS.AcceptsReturn = True
        Me.DAT_PSMYS.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PSMYS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PSMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PSMYS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PSMYS.Location = New System.Drawing.Point(580, 20)
        Me.DAT_PSMYS.MaxLength = 0
        Me.DAT_PSMYS.Multiline = True
        Me.DAT_PSMYS.Name = "DAT_PSMYS"
        Me.DAT_PSMYS.ReadOnly = True
        Me.DAT_PSMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PSMYS.Size = New System.Drawing.Size(89, 22)
        Me.DAT_PSMYS.TabIndex = 5
        Me.TT.SetToolTip(Me.DAT_PSMYS, "Type A Value")
        '
        'DAT_COMBINE
        '
        Me.DAT_COMBINE.AcceptsReturn = True
        Me.DAT_COMBINE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_COMBINE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_COMBINE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_COMBINE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_COMBINE.Location = New System.Drawing.Point(140, 20)
        Me.DAT_COMBINE.MaxLength = 0
        Me.DAT_COMBINE.Multiline = True
        Me.DAT_COMBINE.Name = "DAT_COMBINE"
        Me.DAT_COMBINE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_COMBINE.Size = New System.Drawing.Size(89, 22)
        Me.DAT_COMBINE.TabIndex = 2
        Me.TT.SetToolTip(Me.DAT_COMBINE, "Type A Value")
        '
        'CALC_LBL_STRESS
        '
        Me.CALC_LBL_STRESS.AutoSize = True
        Me.CALC_LBL_STRESS.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_STRESS.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_STRESS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_STRESS.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_STRESS.Location = New System.Drawing.Point(16, 24)
        Me.CALC_LBL_STRESS.Name = "CALC_LBL_STRESS"
        Me.CALC_LBL_STRESS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_STRESS.Size = New System.Drawing.Size(92, 14)
        Me.CALC_LBL_STRESS.TabIndex = 1
        Me.CALC_LBL_STRESS.Tag = "100"
        Me.CALC_LBL_STRESS.Text = "Combined Stress:"
        Me.TT.SetToolTip(Me.CALC_LBL_STRESS, "Click To Indicate As Calculated Item")
        '
        'CMD_CALC
        '
        Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 420)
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(473, 448)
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(628, 448)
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
        Me.GRD.Location = New System.Drawing.Point(16, 64)
        Me.GRD.MultiSelect = False
        Me.GRD.Name = "GRD"
        Me.GRD.RowHeadersVisible = False
        Me.GRD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.GRD.Size = New System.Drawing.Size(737, 70)
        Me.GRD.StandardTab = True
        Me.GRD.TabIndex = 7
        Me.TT.SetToolTip(Me.GRD, "Calculated Values")
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(754, 448)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 12
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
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
        'FRM_CALC
        '
        Me.FRM_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_CALC.Controls.Add(Me.GRD)
        Me.FRM_CALC.Controls.Add(Me.DAT_PSMYS)
        Me.FRM_CALC.Controls.Add(Me.DAT_COMBINE)
        Me.FRM_CALC.Controls.Add(Me.LBL_COMBINE)
        Me.FRM_CALC.Controls.Add(Me.LBL_OTHER)
        Me.FRM_CALC.Controls.Add(Me.LBL_PSMYS)
        Me.FRM_CALC.Controls.Add(Me.UNITS_COMBINE)
        Me.FRM_CALC.Controls.Add(Me.CALC_LBL_STRESS)
        Me.FRM_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_CALC.Location = New System.Drawing.Point(8, 264)
        Me.FRM_CALC.Name = "FRM_CALC"
        Me.FRM_CALC.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_CALC.Size = New System.Drawing.Size(771, 149)
        Me.FRM_CALC.TabIndex = 2
        Me.FRM_CALC.TabStop = False
        Me.FRM_CALC.Text = "Calculated Values..."
        '
        'LBL_COMBINE
        '
        Me.LBL_COMBINE.AutoSize = True
        Me.LBL_COMBINE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_COMBINE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_COMBINE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COMBINE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_COMBINE.Location = New System.Drawing.Point(16, 24)
        Me.LBL_COMBINE.Name = "LBL_COMBINE"
        Me.LBL_COMBINE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_COMBINE.Size = New System.Drawing.Size(104, 14)
        Me.LBL_COMBINE.TabIndex = 0
        Me.LBL_COMBINE.Text = "Combined Pressure:"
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
        'LBL_PSMYS
        '
        Me.LBL_PSMYS.AutoSize = True
        Me.LBL_PSMYS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PSMYS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PSMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PSMYS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PSMYS.Location = New System.Drawing.Point(488, 24)
        Me.LBL_PSMYS.Name = "LBL_PSMYS"
        Me.LBL_PSMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PSMYS.Size = New System.Drawing.Size(80, 14)
        Me.LBL_PSMYS.TabIndex = 4
        Me.LBL_PSMYS.Text = "Percent SMYS:"
        '
        'UNITS_COMBINE
        '
        Me.UNITS_COMBINE.AutoSize = True
        Me.UNITS_COMBINE.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_COMBINE.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_COMBINE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_COMBINE.ForeColor = System.Drawing.Color.Black
        Me.UNITS_COMBINE.Location = New System.Drawing.Point(236, 24)
        Me.UNITS_COMBINE.Name = "UNITS_COMBINE"
        Me.UNITS_COMBINE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_COMBINE.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_COMBINE.TabIndex = 3
        Me.UNITS_COMBINE.Text = "Units"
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
        'CalcExternal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(786, 492)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.FRM_METHOD)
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
        Me.Name = "CalcExternal"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "External Loading..."
        Me.TB.ResumeLayout(False)
        Me.TB_PIPE.ResumeLayout(False)
        Me.FRM_PIPE.ResumeLayout(False)
        Me.FRM_PIPE.PerformLayout()
        Me.TB_TRENCH.ResumeLayout(False)
        Me.FRM_TRENCH.ResumeLayout(False)
        Me.FRM_TRENCH.PerformLayout()
        Me.FRM_EXTYPE.ResumeLayout(False)
        Me.TB_CROSS.ResumeLayout(False)
        Me.FRM_CROSS.ResumeLayout(False)
        Me.FRM_CROSS.PerformLayout()
        Me.FRM_CRTYPE.ResumeLayout(False)
        CType(Me.GRD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FRM_METHOD.ResumeLayout(False)
        Me.FRM_CALC.ResumeLayout(False)
        Me.FRM_CALC.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
