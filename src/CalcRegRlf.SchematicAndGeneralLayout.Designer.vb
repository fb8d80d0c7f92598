Partial Class CalcRegRlf
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcRegRlf))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_BASE = New System.Windows.Forms.Button()
        Me.IMG_RLFOPEN = New System.Windows.Forms.PictureBox()
        Me.IMG_REGFAIL = New System.Windows.Forms.PictureBox()
        Me.LBL_OUTLET = New System.Windows.Forms.Label()
        Me.LBL_STACK = New System.Windows.Forms.Label()
        Me.LBL_RLF = New System.Windows.Forms.Label()
        Me.IMG_RLFCLOSED = New System.Windows.Forms.PictureBox()
        Me.IMG_REGNORM = New System.Windows.Forms.PictureBox()
        Me.LBL_REG = New System.Windows.Forms.Label()
        Me.LBL_INT = New System.Windows.Forms.Label()
        Me.LBL_SUPPLY = New System.Windows.Forms.Label()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.TAB = New System.Windows.Forms.TabControl()
        Me.TB_GENERAL = New System.Windows.Forms.TabPage()
        Me.FRM_GENERAL = New System.Windows.Forms.GroupBox()
        Me.DAT_PREVIOUS = New System.Windows.Forms.TextBox()
        Me.CK_INCLUDE = New System.Windows.Forms.CheckBox()
        Me.LST_MODE = New System.Windows.Forms.ComboBox()
        Me.CMD_BACK1 = New System.Windows.Forms.Button()
        Me.CMD_NEXT1 = New System.Windows.Forms.Button()
        Me.DAT_STA_ID = New System.Windows.Forms.TextBox()
        Me.DAT_DIST_ID = New System.Windows.Forms.TextBox()
        Me.DAT_LEGAL = New System.Windows.Forms.TextBox()
        Me.DAT_STA_DESC = New System.Windows.Forms.TextBox()
        Me.DAT_LOC = New System.Windows.Forms.TextBox()
        Me.DAT_DATE = New System.Windows.Forms.TextBox()
        Me.DAT_NEXT = New System.Windows.Forms.TextBox()
        Me.DAT_BY = New System.Windows.Forms.TextBox()
        Me.CMD_CALCDATE = New System.Windows.Forms.Button()
        Me.LBL_PREVIOUS = New System.Windows.Forms.Label()
        Me.LBL_STYLE = New System.Windows.Forms.Label()
        Me.LBL_STA_ID = New System.Windows.Forms.Label()
        Me.LBL_DIST_ID = New System.Windows.Forms.Label()
        Me.LBL_LEGAL = New System.Windows.Forms.Label()
        Me.LBL_STA_DESC = New System.Windows.Forms.Label()
        Me.LBL_LOC = New System.Windows.Forms.Label()
        Me.LBL_DATE = New System.Windows.Forms.Label()
        Me.LBL_NEXT = New System.Windows.Forms.Label()
        Me.LBL_BY = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me._Line1_19 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._Line1_9 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_SUPPLY = New System.Windows.Forms.TabPage()
        Me.FRM_SUPPLY = New System.Windows.Forms.GroupBox()
        Me.DAT_Q_SUP = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_EUS = New System.Windows.Forms.ComboBox()
        Me.DAT_EFF_SUP = New System.Windows.Forms.TextBox()
        Me.CMD_CLR_SUP = New System.Windows.Forms.Button()
        Me.CMD_INS_SUP = New System.Windows.Forms.Button()
        Me.CMD_DEL_SUP = New System.Windows.Forms.Button()
        Me.CMD_ADD_SUP = New System.Windows.Forms.Button()
        Me.COMP_SUPPLY = New System.Windows.Forms.ListBox()
        Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox()
        Me.DAT_T_SUP = New System.Windows.Forms.TextBox()
        Me.DAT_Z = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
        Me.DAT_PMAX_SUP = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_PUS1 = New System.Windows.Forms.ComboBox()
        Me.DAT_POUT_SUP = New System.Windows.Forms.TextBox()
        Me.DAT_LST_EQ_SUP = New System.Windows.Forms.ComboBox()
        Me.DAT_VEL_SUP = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_VELUS = New System.Windows.Forms.ComboBox()
        Me.DAT_PMIN_SUP = New System.Windows.Forms.TextBox()
        Me.DAT_PIN_SUP = New System.Windows.Forms.TextBox()
        Me.CMD_BACK2 = New System.Windows.Forms.Button()
        Me.CMD_NEXT2 = New System.Windows.Forms.Button()
        Me.LBL_Q_SUP = New System.Windows.Forms.Label()
        Me.LBL_EFF_SUP = New System.Windows.Forms.Label()
        Me.LBL_COMP_SUP = New System.Windows.Forms.Label()
        Me.LBL_POUT_SUP = New System.Windows.Forms.Label()
        Me.LBL_COND_SUP = New System.Windows.Forms.Label()
        Me.LBL_T_SUP = New System.Windows.Forms.Label()
        Me.LBL_Z = New System.Windows.Forms.Label()
        Me.LBL_PMAX_SUP = New System.Windows.Forms.Label()
        Me.LBL_EQ_SUP = New System.Windows.Forms.Label()
        Me.LBL_CALC_SUP = New System.Windows.Forms.Label()
        Me.LBL_VEL_SUP = New System.Windows.Forms.Label()
        Me.LBL_PMIN_SUP = New System.Windows.Forms.Label()
        Me.UNITS_PMAX = New System.Windows.Forms.Label()
        Me.LBL_PIN_SUP = New System.Windows.Forms.Label()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me._Line1_0 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._Line1_2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_REG = New System.Windows.Forms.TabPage()
        Me.FRM_REG = New System.Windows.Forms.GroupBox()
        Me.DAT_POUT_REG = New System.Windows.Forms.TextBox()
        Me.DAT_PIN_REG = New System.Windows.Forms.TextBox()
        Me.DAT_Q_REG = New System.Windows.Forms.TextBox()
        Me.DAT_LST_REG = New System.Windows.Forms.ComboBox()
        Me.DAT_CGRATE = New System.Windows.Forms.TextBox()
        Me.DAT_PSET_REG = New System.Windows.Forms.TextBox()
        Me.CMD_SEL_REG = New System.Windows.Forms.Button()
        Me.UNIT_LST_PUS2 = New System.Windows.Forms.ComboBox()
        Me.DAT_VEL_REG = New System.Windows.Forms.TextBox()
        Me.DAT_T_REG = New System.Windows.Forms.TextBox()
        Me.DAT_SOUND_REG = New System.Windows.Forms.TextBox()
        Me.DAT_CGCALC = New System.Windows.Forms.TextBox()
        Me.DAT_CGRATIO = New System.Windows.Forms.TextBox()
        Me.CMD_REG_INFO = New System.Windows.Forms.Button()
        Me.DAT_MODE_REG = New System.Windows.Forms.TextBox()
        Me.CMD_BACK3 = New System.Windows.Forms.Button()
        Me.CMD_NEXT3 = New System.Windows.Forms.Button()
        Me.LBL_POUT_REG = New System.Windows.Forms.Label()
        Me.LBL_DATA_REG = New System.Windows.Forms.Label()
        Me.LBL_CALC_REG = New System.Windows.Forms.Label()
        Me.LBL_Q_REG = New System.Windows.Forms.Label()
        Me.LBL_PIN_REG = New System.Windows.Forms.Label()
        Me.LBL_CGRATE = New System.Windows.Forms.Label()
        Me.LBL_PSET_REG = New System.Windows.Forms.Label()
        Me.LBL_ST_REG = New System.Windows.Forms.Label()
        Me.LBL_VEL_REG = New System.Windows.Forms.Label()
        Me.LBL_T_REG = New System.Windows.Forms.Label()
        Me.LBL_SOUND_REG = New System.Windows.Forms.Label()
        Me.LBL_CGCALC = New System.Windows.Forms.Label()
        Me.LBL_CGRATIO = New System.Windows.Forms.Label()
        Me.LBL_MODE_REG = New System.Windows.Forms.Label()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me._ln_3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_INT = New System.Windows.Forms.TabPage()
        Me.FRM_INT = New System.Windows.Forms.GroupBox()
        Me.DAT_Q_INT = New System.Windows.Forms.TextBox()
        Me.DAT_PIN_INT = New System.Windows.Forms.TextBox()
        Me.DAT_POUT_INT = New System.Windows.Forms.TextBox()
        Me.CMD_CLR_INT = New System.Windows.Forms.Button()
        Me.CMD_INS_INT = New System.Windows.Forms.Button()
        Me.CMD_DEL_INT = New System.Windows.Forms.Button()
        Me.CMD_ADD_INT = New System.Windows.Forms.Button()
        Me.COMP_INT = New System.Windows.Forms.ListBox()
        Me.DAT_LST_EQ_INT = New System.Windows.Forms.ComboBox()
        Me.DAT_VEL_INT = New System.Windows.Forms.TextBox()
        Me.DAT_EFF_INT = New System.Windows.Forms.TextBox()
        Me.DAT_T_INT = New System.Windows.Forms.TextBox()
        Me.CMD_BACK4 = New System.Windows.Forms.Button()
        Me.CMD_NEXT4 = New System.Windows.Forms.Button()
        Me.LBL_CALC_INT = New System.Windows.Forms.Label()
        Me.LBL_Q_INT = New System.Windows.Forms.Label()
        Me.LBL_PIN_INT = New System.Windows.Forms.Label()
        Me.LBL_POUT_INT = New System.Windows.Forms.Label()
        Me.LBL_COMP_INT = New System.Windows.Forms.Label()
        Me.LBL_EQ_INT = New System.Windows.Forms.Label()
        Me.LBL_VEL_INT = New System.Windows.Forms.Label()
        Me.LBL_EFF_INT = New System.Windows.Forms.Label()
        Me.LBL_T_INT = New System.Windows.Forms.Label()
        Me.UNITS_EFF_INT = New System.Windows.Forms.Label()
        Me.ShapeContainer5 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me._Line1_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_RLF = New System.Windows.Forms.TabPage()
        Me.FRM_RLF = New System.Windows.Forms.GroupBox()
        Me.DAT_LST_NV = New System.Windows.Forms.ComboBox()
        Me.DAT_POUT_RLF = New System.Windows.Forms.TextBox()
        Me.DAT_LST_RLF = New System.Windows.Forms.ComboBox()
        Me.DAT_Q_RLF = New System.Windows.Forms.TextBox()
        Me.DAT_PIN_RLF = New System.Windows.Forms.TextBox()
        Me.DAT_PSET_RLF = New System.Windows.Forms.TextBox()
        Me.DAT_STATUS = New System.Windows.Forms.TextBox()
        Me.DAT_CG_RLF = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_AUS = New System.Windows.Forms.ComboBox()
        Me.DAT_BUILDUP = New System.Windows.Forms.TextBox()
        Me.CMD_SEL_RLF = New System.Windows.Forms.Button()
        Me.UNIT_LST_PUS3 = New System.Windows.Forms.ComboBox()
        Me.DAT_VEL_RLF = New System.Windows.Forms.TextBox()
        Me.DAT_T_RLF = New System.Windows.Forms.TextBox()
        Me.DAT_SOUND_RLF = New System.Windows.Forms.TextBox()
        Me.CMD_RLF_INFO = New System.Windows.Forms.Button()
        Me.CMD_BACK5 = New System.Windows.Forms.Button()
        Me.CMD_NEXT5 = New System.Windows.Forms.Button()
        Me.LBL_POUT_RLF = New System.Windows.Forms.Label()
        Me.LBL_PIN_RLF = New System.Windows.Forms.Label()
        Me.LBL_Q_RLF = New System.Windows.Forms.Label()
        Me.LBL_CALC_RLF = New System.Windows.Forms.Label()
        Me.LBL_DATA_RLF = New System.Windows.Forms.Label()
        Me.LBL_PSET_RLF = New System.Windows.Forms.Label()
        Me.LBL_STATUS = New System.Windows.Forms.Label()
        Me.LBL_CG_RLF = New System.Windows.Forms.Label()
        Me.LBL_NV = New System.Windows.Forms.Label()
        Me.UNITS_BUILDUP = New System.Windows.Forms.Label()
        Me.LBL_BUILDUP = New System.Windows.Forms.Label()
        Me.LBL_ST_RLF = New System.Windows.Forms.Label()
        Me.LBL_VEL_RLF = New System.Windows.Forms.Label()
        Me.LBL_T_RLF = New System.Windows.Forms.Label()
        Me.LBL_SOUND_RLF = New System.Windows.Forms.Label()
        Me.ShapeContainer6 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me._ln_0 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._ln_6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_STACK = New System.Windows.Forms.TabPage()
        Me.FRM_STACK = New System.Windows.Forms.GroupBox()
        Me.CMD_INS_STK = New System.Windows.Forms.Button()
        Me.DAT_Q_STK = New System.Windows.Forms.TextBox()
        Me.DAT_PIN_STK = New System.Windows.Forms.TextBox()
        Me.CMD_CLR_STK = New System.Windows.Forms.Button()
        Me.CMD_DEL_STK = New System.Windows.Forms.Button()
        Me.CMD_ADD_STK = New System.Windows.Forms.Button()
        Me.COMP_STACK = New System.Windows.Forms.ListBox()
        Me.DAT_PVENT = New System.Windows.Forms.TextBox()
        Me.CK_PATM = New System.Windows.Forms.CheckBox()
        Me.DAT_LST_EQ_STK = New System.Windows.Forms.ComboBox()
        Me.DAT_VEL_STK = New System.Windows.Forms.TextBox()
        Me.DAT_EFF_STK = New System.Windows.Forms.TextBox()
        Me.DAT_POUT_STK = New System.Windows.Forms.TextBox()
        Me.DAT_T_STK = New System.Windows.Forms.TextBox()
        Me.CMD_BACK6 = New System.Windows.Forms.Button()
        Me.CMD_NEXT6 = New System.Windows.Forms.Button()
        Me.LBL_COND_STK = New System.Windows.Forms.Label()
        Me.LBL_Q_STK = New System.Windows.Forms.Label()
        Me.LBL_PIN_STK = New System.Windows.Forms.Label()
        Me.LBL_PVENT = New System.Windows.Forms.Label()
        Me.LBL_COMP_STK = New System.Windows.Forms.Label()
        Me.UNITS_PVENT = New System.Windows.Forms.Label()
        Me.LBL_EQ_STK = New System.Windows.Forms.Label()
        Me.LBL_VEL_STK = New System.Windows.Forms.Label()
        Me.LBL_CALC_STK = New System.Windows.Forms.Label()
        Me.LBL_EFF_STK = New System.Windows.Forms.Label()
        Me.LBL_POUT_STK = New System.Windows.Forms.Label()
        Me.LBL_T_STK = New System.Windows.Forms.Label()
        Me.UNITS_EFF_STK = New System.Windows.Forms.Label()
        Me.ShapeContainer7 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me._Line1_3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._Line1_8 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_OUTLET = New System.Windows.Forms.TabPage()
        Me.FRM_OUTLET = New System.Windows.Forms.GroupBox()
        Me.UNIT_LST_QUS = New System.Windows.Forms.ComboBox()
        Me.DAT_QMIN_OUT = New System.Windows.Forms.TextBox()
        Me.COMP_OUT = New System.Windows.Forms.ListBox()
        Me.CMD_ADD_OUT = New System.Windows.Forms.Button()
        Me.CMD_DEL_OUT = New System.Windows.Forms.Button()
        Me.CMD_INS_OUT = New System.Windows.Forms.Button()
        Me.CMD_CLR_OUT = New System.Windows.Forms.Button()
        Me.DAT_POUT_OUT = New System.Windows.Forms.TextBox()
        Me.DAT_PIN_OUT = New System.Windows.Forms.TextBox()
        Me.DAT_Q_OUT = New System.Windows.Forms.TextBox()
        Me.DAT_QMAX_OUT = New System.Windows.Forms.TextBox()
        Me.DAT_VEL_OUT = New System.Windows.Forms.TextBox()
        Me.DAT_T_OUT = New System.Windows.Forms.TextBox()
        Me.CMD_BACK7 = New System.Windows.Forms.Button()
        Me.CMD_NEXT7 = New System.Windows.Forms.Button()
        Me.LBL_QMAX_OUT = New System.Windows.Forms.Label()
        Me.LBL_COMP_OUT = New System.Windows.Forms.Label()
        Me.LBL_POUT_OUT = New System.Windows.Forms.Label()
        Me.LBL_PIN_OUT = New System.Windows.Forms.Label()
        Me.LBL_CALC_OUT = New System.Windows.Forms.Label()
        Me.LBL_Q_DOWN = New System.Windows.Forms.Label()
        Me.LBL_Q_OUT = New System.Windows.Forms.Label()
        Me.LBL_QMIN_OUT = New System.Windows.Forms.Label()
        Me.UNITS_Q_OUT = New System.Windows.Forms.Label()
        Me.LBL_VEL_OUT = New System.Windows.Forms.Label()
        Me.LBL_T_OUT = New System.Windows.Forms.Label()
        Me.ShapeContainer8 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me._Line1_6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._Line1_7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_COMP = New System.Windows.Forms.TabPage()
        Me.FRM_QCOMP = New System.Windows.Forms.GroupBox()
        Me.DAT_REGCAP = New System.Windows.Forms.TextBox()
        Me.DAT_RLFCAP = New System.Windows.Forms.TextBox()
        Me.LBL_REGCAP = New System.Windows.Forms.Label()
        Me.LBL_RLFCAP = New System.Windows.Forms.Label()
        Me.FRM_PCOMP = New System.Windows.Forms.GroupBox()
        Me.LST_CODE = New System.Windows.Forms.ComboBox()
        Me.LBL_CODE = New System.Windows.Forms.Label()
        Me.DAT_PMAOPOUT = New System.Windows.Forms.TextBox()
        Me.DAT_PMAOPUP = New System.Windows.Forms.TextBox()
        Me.DAT_PMAOPINT = New System.Windows.Forms.TextBox()
        Me.DAT_CALCOUT = New System.Windows.Forms.TextBox()
        Me.DAT_CALCUP = New System.Windows.Forms.TextBox()
        Me.DAT_CALCINT = New System.Windows.Forms.TextBox()
        Me.DAT_ALLOWOUT = New System.Windows.Forms.TextBox()
        Me.DAT_ALLOWUP = New System.Windows.Forms.TextBox()
        Me.DAT_ALLOWINT = New System.Windows.Forms.TextBox()
        Me.DAT_MAOPINT = New System.Windows.Forms.TextBox()
        Me.DAT_MAOPUP = New System.Windows.Forms.TextBox()
        Me.DAT_MAOPOUT = New System.Windows.Forms.TextBox()
        Me.CMD_BACK8 = New System.Windows.Forms.Button()
        Me.CMD_NEXT8 = New System.Windows.Forms.Button()
        Me.LBL_PMAOP = New System.Windows.Forms.Label()
        Me.UNITS_MAOPOUT = New System.Windows.Forms.Label()
        Me.LBL_MAXCALC = New System.Windows.Forms.Label()
        Me.LBL_MAXALLOW = New System.Windows.Forms.Label()
        Me.UNITS_MAOPINT = New System.Windows.Forms.Label()
        Me.LBL_MAOPINT = New System.Windows.Forms.Label()
        Me.LBL_MAOPUP = New System.Windows.Forms.Label()
        Me.UNITS_MAOPUP = New System.Windows.Forms.Label()
        Me.LBL_MAOP = New System.Windows.Forms.Label()
        Me.LBL_MAOPOUT = New System.Windows.Forms.Label()
        Me.ShapeContainer9 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.TB_DESIGN = New System.Windows.Forms.TabPage()
        Me.FRM_DESIGN = New System.Windows.Forms.GroupBox()
        Me.DAT_REQS = New System.Windows.Forms.TextBox()
        Me.LST_REQS = New System.Windows.Forms.ComboBox()
        Me.DAT_LIMITS = New System.Windows.Forms.TextBox()
        Me.GRD_REQS = New System.Windows.Forms.DataGridView()
        Me.GRD_LIMITS = New System.Windows.Forms.DataGridView()
        Me.CMD_BACK9 = New System.Windows.Forms.Button()
        Me.CMD_NEXT9 = New System.Windows.Forms.Button()
        Me.DAT_DRAWING = New System.Windows.Forms.TextBox()
        Me.CMD_BROWSE = New System.Windows.Forms.Button()
        Me.LBL_OPLIMITS = New System.Windows.Forms.Label()
        Me.LBL_MINREQS = New System.Windows.Forms.Label()
        Me.LBL_DRAWING = New System.Windows.Forms.Label()
        Me.ShapeContainer10 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me._Line1_10 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._Line1_5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LN_STK_GRAY = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_OUT_GRAY = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_INT_GRAY = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_SP_GRAY = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_SNS_DN1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_SNS_UP2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_SNS_DN2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_SNS_UP1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_OUT = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_STACK = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_INT = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_SUPPLY = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TMR_1 = New System.Windows.Forms.Timer(Me.components)
        Me.TMR_0 = New System.Windows.Forms.Timer(Me.components)
        Me.FRM_SCHEMA = New System.Windows.Forms.GroupBox()
        Me.IMG_RLF_GRAY = New System.Windows.Forms.PictureBox()
        Me.IMG_REG_GRAY = New System.Windows.Forms.PictureBox()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.IMG_RLFOPEN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_REGFAIL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_RLFCLOSED, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_REGNORM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TAB.SuspendLayout()
        Me.TB_GENERAL.SuspendLayout()
        Me.FRM_GENERAL.SuspendLayout()
        Me.TB_SUPPLY.SuspendLayout()
        Me.FRM_SUPPLY.SuspendLayout()
        Me.TB_REG.SuspendLayout()
        Me.FRM_REG.SuspendLayout()
        Me.TB_INT.SuspendLayout()
        Me.FRM_INT.SuspendLayout()
        Me.TB_RLF.SuspendLayout()
        Me.FRM_RLF.SuspendLayout()
        Me.TB_STACK.SuspendLayout()
        Me.FRM_STACK.SuspendLayout()
        Me.TB_OUTLET.SuspendLayout()
        Me.FRM_OUTLET.SuspendLayout()
        Me.TB_COMP.SuspendLayout()
        Me.FRM_QCOMP.SuspendLayout()
        Me.FRM_PCOMP.SuspendLayout()
        Me.TB_DESIGN.SuspendLayout()
        Me.FRM_DESIGN.SuspendLayout()
        CType(Me.GRD_REQS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GRD_LIMITS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FRM_SCHEMA.SuspendLayout()
        CType(Me.IMG_RLF_GRAY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_REG_GRAY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(464, 524)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(148, 25)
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
        Me.CMD_CLEAR.Location = New System.Drawing.Point(312, 524)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(148, 25)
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 552)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(148, 25)
        Me.CMD_CANCEL.TabIndex = 19
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'CMD_BASE
        '
        Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BASE.Location = New System.Drawing.Point(160, 524)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(148, 25)
        Me.CMD_BASE.TabIndex = 15
        Me.CMD_BASE.Text = "&Base Conditions"
        Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
        Me.CMD_BASE.UseVisualStyleBackColor = False
        '
        'IMG_RLFOPEN
        '
        Me.IMG_RLFOPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_RLFOPEN.Image = CType(resources.GetObject("IMG_RLFOPEN.Image"), System.Drawing.Image)
        Me.IMG_RLFOPEN.Location = New System.Drawing.Point(436, 64)
        Me.IMG_RLFOPEN.Name = "IMG_RLFOPEN"
        Me.IMG_RLFOPEN.Size = New System.Drawing.Size(32, 32)
        Me.IMG_RLFOPEN.TabIndex = 0
        Me.IMG_RLFOPEN.TabStop = False
        Me.TT.SetToolTip(Me.IMG_RLFOPEN, "Click To Display The Associated Data")
        '
        'IMG_REGFAIL
        '
        Me.IMG_REGFAIL.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_REGFAIL.Image = CType(resources.GetObject("IMG_REGFAIL.Image"), System.Drawing.Image)
        Me.IMG_REGFAIL.Location = New System.Drawing.Point(252, 80)
        Me.IMG_REGFAIL.Name = "IMG_REGFAIL"
        Me.IMG_REGFAIL.Size = New System.Drawing.Size(32, 32)
        Me.IMG_REGFAIL.TabIndex = 1
        Me.IMG_REGFAIL.TabStop = False
        Me.TT.SetToolTip(Me.IMG_REGFAIL, "Click To Display The Associated Data")
        '
        'LBL_OUTLET
        '
        Me.LBL_OUTLET.AutoSize = True
        Me.LBL_OUTLET.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OUTLET.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OUTLET.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OUTLET.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_OUTLET.Location = New System.Drawing.Point(556, 108)
        Me.LBL_OUTLET.Name = "LBL_OUTLET"
        Me.LBL_OUTLET.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OUTLET.Size = New System.Drawing.Size(75, 14)
        Me.LBL_OUTLET.TabIndex = 109
        Me.LBL_OUTLET.Text = "Outlet Piping..."
        Me.TT.SetToolTip(Me.LBL_OUTLET, "Click To Display The Associated Data")
        '
        'LBL_STACK
        '
        Me.LBL_STACK.AutoSize = True
        Me.LBL_STACK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_STACK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_STACK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_STACK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_STACK.Location = New System.Drawing.Point(476, 24)
        Me.LBL_STACK.Name = "LBL_STACK"
        Me.LBL_STACK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_STACK.Size = New System.Drawing.Size(74, 14)
        Me.LBL_STACK.TabIndex = 108
        Me.LBL_STACK.Text = "Stack Piping..."
        Me.TT.SetToolTip(Me.LBL_STACK, "Click To Display The Associated Data")
        '
        'LBL_RLF
        '
        Me.LBL_RLF.AutoSize = True
        Me.LBL_RLF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_RLF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_RLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_RLF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_RLF.Location = New System.Drawing.Point(476, 72)
        Me.LBL_RLF.Name = "LBL_RLF"
        Me.LBL_RLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_RLF.Size = New System.Drawing.Size(73, 14)
        Me.LBL_RLF.TabIndex = 107
        Me.LBL_RLF.Text = "Relief Valve..."
        Me.TT.SetToolTip(Me.LBL_RLF, "Click To Display The Associated Data")
        '
        'IMG_RLFCLOSED
        '
        Me.IMG_RLFCLOSED.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_RLFCLOSED.Image = CType(resources.GetObject("IMG_RLFCLOSED.Image"), System.Drawing.Image)
        Me.IMG_RLFCLOSED.Location = New System.Drawing.Point(436, 64)
        Me.IMG_RLFCLOSED.Name = "IMG_RLFCLOSED"
        Me.IMG_RLFCLOSED.Size = New System.Drawing.Size(32, 32)
        Me.IMG_RLFCLOSED.TabIndex = 110
        Me.IMG_RLFCLOSED.TabStop = False
        Me.TT.SetToolTip(Me.IMG_RLFCLOSED, "Click To Display The Associated Data")
        '
        'IMG_REGNORM
        '
        Me.IMG_REGNORM.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_REGNORM.Image = CType(resources.GetObject("IMG_REGNORM.Image"), System.Drawing.Image)
        Me.IMG_REGNORM.Location = New System.Drawing.Point(252, 80)
        Me.IMG_REGNORM.Name = "IMG_REGNORM"
        Me.IMG_REGNORM.Size = New System.Drawing.Size(32, 32)
        Me.IMG_REGNORM.TabIndex = 111
        Me.IMG_REGNORM.TabStop = False
        Me.TT.SetToolTip(Me.IMG_REGNORM, "Click To Display The Associated Data")
        '
        'LBL_REG
        '
        Me.LBL_REG.AutoSize = True
        Me.LBL_REG.BackColor = System.Drawing.Color.Transparent
        Me.LBL_REG.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_REG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_REG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_REG.Location = New System.Drawing.Point(240, 116)
        Me.LBL_REG.Name = "LBL_REG"
        Me.LBL_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_REG.Size = New System.Drawing.Size(61, 14)
        Me.LBL_REG.TabIndex = 106
        Me.LBL_REG.Text = "Regulator..."
        Me.TT.SetToolTip(Me.LBL_REG, "Click To Display The Associated Data")
        '
        'LBL_INT
        '
        Me.LBL_INT.AutoSize = True
        Me.LBL_INT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_INT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_INT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_INT.Location = New System.Drawing.Point(328, 108)
        Me.LBL_INT.Name = "LBL_INT"
        Me.LBL_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_INT.Size = New System.Drawing.Size(105, 14)
        Me.LBL_INT.TabIndex = 105
        Me.LBL_INT.Text = "Intermediate Piping..."
        Me.TT.SetToolTip(Me.LBL_INT, "Click To Display The Associated Data")
        '
        'LBL_SUPPLY
        '
        Me.LBL_SUPPLY.AutoSize = True
        Me.LBL_SUPPLY.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SUPPLY.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SUPPLY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SUPPLY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_SUPPLY.Location = New System.Drawing.Point(48, 80)
        Me.LBL_SUPPLY.Name = "LBL_SUPPLY"
        Me.LBL_SUPPLY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SUPPLY.Size = New System.Drawing.Size(80, 14)
        Me.LBL_SUPPLY.TabIndex = 104
        Me.LBL_SUPPLY.Text = "Supply Piping..."
        Me.TT.SetToolTip(Me.LBL_SUPPLY, "Click To Display The Associated Data")
        '
        'CMD_NOTE
        '
        Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NOTE.Location = New System.Drawing.Point(616, 524)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(147, 25)
        Me.CMD_NOTE.TabIndex = 18
        Me.CMD_NOTE.Text = "No&tes"
        Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
        Me.CMD_NOTE.UseVisualStyleBackColor = False
        '
        'TAB
        '
        Me.TAB.Controls.Add(Me.TB_GENERAL)
        Me.TAB.Controls.Add(Me.TB_SUPPLY)
        Me.TAB.Controls.Add(Me.TB_REG)
        Me.TAB.Controls.Add(Me.TB_INT)
        Me.TAB.Controls.Add(Me.TB_RLF)
        Me.TAB.Controls.Add(Me.TB_STACK)
        Me.TAB.Controls.Add(Me.TB_OUTLET)
        Me.TAB.Controls.Add(Me.TB_COMP)
        Me.TAB.Controls.Add(Me.TB_DESIGN)
        Me.TAB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TAB.ItemSize = New System.Drawing.Size(42, 18)
        Me.TAB.Location = New System.Drawing.Point(8, 152)
        Me.TAB.Name = "TAB"
        Me.TAB.SelectedIndex = 0
        Me.TAB.Size = New System.Drawing.Size(755, 365)
        Me.TAB.TabIndex = 1
        Me.TT.SetToolTip(Me.TAB, "Click To Display The Associated Data")
        '
        'TB_GENERAL
        '
        Me.TB_GENERAL.Controls.Add(Me.FRM_GENERAL)
        Me.TB_GENERAL.Location = New System.Drawing.Point(4, 22)
        Me.TB_GENERAL.Name = "TB_GENERAL"
        Me.TB_GENERAL.Size = New System.Drawing.Size(747, 339)
        Me.TB_GENERAL.TabIndex = 0
        Me.TB_GENERAL.Text = "General"
        '
        'FRM_GENERAL
        '
        Me.FRM_GENERAL.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_GENERAL.Controls.Add(Me.DAT_PREVIOUS)
        Me.FRM_GENERAL.Controls.Add(Me.CK_INCLUDE)
        Me.FRM_GENERAL.Controls.Add(Me.LST_MODE)
        Me.FRM_GENERAL.Controls.Add(Me.CMD_BACK1)
        Me.FRM_GENERAL.Controls.Add(Me.CMD_NEXT1)
        Me.FRM_GENERAL.Controls.Add(Me.DAT_STA_ID)
        Me.FRM_GENERAL.Controls.Add(Me.DAT_DIST_ID)
        Me.FRM_GENERAL.Controls.Add(Me.DAT_LEGAL)
        Me.FRM_GENERAL.Controls.Add(Me.DAT_STA_DESC)
        Me.FRM_GENERAL.Controls.Add(Me.DAT_LOC)
        Me.FRM_GENERAL.Controls.Add(Me.DAT_DATE)
        Me.FRM_GENERAL.Controls.Add(Me.DAT_NEXT)
        Me.FRM_GENERAL.Controls.Add(Me.DAT_BY)
        Me.FRM_GENERAL.Controls.Add(Me.CMD_CALCDATE)
        Me.FRM_GENERAL.Controls.Add(Me.LBL_PREVIOUS)
        Me.FRM_GENERAL.Controls.Add(Me.LBL_STYLE)
        Me.FRM_GENERAL.Controls.Add(Me.LBL_STA_ID)
        Me.FRM_GENERAL.Controls.Add(Me.LBL_DIST_ID)
        Me.FRM_GENERAL.Controls.Add(Me.LBL_LEGAL)
        Me.FRM_GENERAL.Controls.Add(Me.LBL_STA_DESC)
        Me.FRM_GENERAL.Controls.Add(Me.LBL_LOC)
        Me.FRM_GENERAL.Controls.Add(Me.LBL_DATE)
        Me.FRM_GENERAL.Controls.Add(Me.LBL_NEXT)
        Me.FRM_GENERAL.Controls.Add(Me.LBL_BY)
        Me.FRM_GENERAL.Controls.Add(Me.ShapeContainer2)
        Me.FRM_GENERAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_GENERAL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_GENERAL.Location = New System.Drawing.Point(8, 4)
        Me.FRM_GENERAL.Name = "FRM_GENERAL"
        Me.FRM_GENERAL.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_GENERAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_GENERAL.Size = New System.Drawing.Size(733, 328)
        Me.FRM_GENERAL.TabIndex = 0
        Me.FRM_GENERAL.TabStop = False
        '
        'DAT_PREVIOUS
        '
        Me.DAT_PREVIOUS.AcceptsReturn = True
        Me.DAT_PREVIOUS.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PREVIOUS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PREVIOUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PREVIOUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PREVIOUS.Location = New System.Drawing.Point(148, 228)
        Me.DAT_PREVIOUS.MaxLength = 0
        Me.DAT_PREVIOUS.Multiline = True
        Me.DAT_PREVIOUS.Name = "DAT_PREVIOUS"
        Me.DAT_PREVIOUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PREVIOUS.Size = New System.Drawing.Size(129, 22)
        Me.DAT_PREVIOUS.TabIndex = 16
        Me.TT.SetToolTip(Me.DAT_PREVIOUS, "Enter A Date - MM/DD/YYYY - Or Double-Click To Use Review Date")
        '
        'CK_INCLUDE
        '
        Me.CK_INCLUDE.BackColor = System.Drawing.SystemColors.Control
        Me.CK_INCLUDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_INCLUDE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_INCLUDE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_INCLUDE.Location = New System.Drawing.Point(16, 260)
        Me.CK_INCLUDE.Name = "CK_INCLUDE"
        Me.CK_INCLUDE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_INCLUDE.Size = New System.Drawing.Size(353, 21)
        Me.CK_INCLUDE.TabIndex = 22
        Me.CK_INCLUDE.Text = "Include When Performing Station Matching"
        Me.TT.SetToolTip(Me.CK_INCLUDE, "Select To Include This Station In The Station MatchMaker Routine")
        Me.CK_INCLUDE.UseVisualStyleBackColor = False
        '
        'LST_MODE
        '
        Me.LST_MODE.BackColor = System.Drawing.SystemColors.Window
        Me.LST_MODE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_MODE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_MODE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_MODE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_MODE.Location = New System.Drawing.Point(148, 20)
        Me.LST_MODE.Name = "LST_MODE"
        Me.LST_MODE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_MODE.Size = New System.Drawing.Size(561, 22)
        Me.LST_MODE.TabIndex = 2
        Me.TT.SetToolTip(Me.LST_MODE, "Select A Mode From The List")
        '
        'CMD_BACK1
        '
        Me.CMD_BACK1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK1.Location = New System.Drawing.Point(16, 292)
        Me.CMD_BACK1.Name = "CMD_BACK1"
        Me.CMD_BACK1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK1.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK1.TabIndex = 23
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
        Me.CMD_NEXT1.Location = New System.Drawing.Point(652, 292)
        Me.CMD_NEXT1.Name = "CMD_NEXT1"
        Me.CMD_NEXT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT1.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT1.TabIndex = 24
        Me.CMD_NEXT1.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT1, "Click To Display The Next Data Tab")
        Me.CMD_NEXT1.UseVisualStyleBackColor = False
        '
        'DAT_STA_ID
        '
        Me.DAT_STA_ID.AcceptsReturn = True
        Me.DAT_STA_ID.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_STA_ID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_STA_ID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_STA_ID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_STA_ID.Location = New System.Drawing.Point(148, 64)
        Me.DAT_STA_ID.MaxLength = 0
        Me.DAT_STA_ID.Multiline = True
        Me.DAT_STA_ID.Name = "DAT_STA_ID"
        Me.DAT_STA_ID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_STA_ID.Size = New System.Drawing.Size(561, 22)
        Me.DAT_STA_ID.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_STA_ID, "Type A Value")
        '
        'DAT_DIST_ID
        '
        Me.DAT_DIST_ID.AcceptsReturn = True
        Me.DAT_DIST_ID.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_DIST_ID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DIST_ID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DIST_ID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DIST_ID.Location = New System.Drawing.Point(148, 112)
        Me.DAT_DIST_ID.MaxLength = 0
        Me.DAT_DIST_ID.Multiline = True
        Me.DAT_DIST_ID.Name = "DAT_DIST_ID"
        Me.DAT_DIST_ID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DIST_ID.Size = New System.Drawing.Size(561, 22)
        Me.DAT_DIST_ID.TabIndex = 8
        Me.TT.SetToolTip(Me.DAT_DIST_ID, "Type A Value")
        '
        'DAT_LEGAL
        '
        Me.DAT_LEGAL.AcceptsReturn = True
        Me.DAT_LEGAL.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LEGAL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_LEGAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LEGAL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LEGAL.Location = New System.Drawing.Point(148, 136)
        Me.DAT_LEGAL.MaxLength = 0
        Me.DAT_LEGAL.Multiline = True
        Me.DAT_LEGAL.Name = "DAT_LEGAL"
        Me.DAT_LEGAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LEGAL.Size = New System.Drawing.Size(561, 22)
        Me.DAT_LEGAL.TabIndex = 10
        Me.TT.SetToolTip(Me.DAT_LEGAL, "Type A Value")
        '
        'DAT_STA_DESC
        '
        Me.DAT_STA_DESC.AcceptsReturn = True
        Me.DAT_STA_DESC.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_STA_DESC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_STA_DESC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_STA_DESC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_STA_DESC.Location = New System.Drawing.Point(148, 88)
        Me.DAT_STA_DESC.MaxLength = 0
        Me.DAT_STA_DESC.Multiline = True
        Me.DAT_STA_DESC.Name = "DAT_STA_DESC"
        Me.DAT_STA_DESC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_STA_DESC.Size = New System.Drawing.Size(561, 22)
        Me.DAT_STA_DESC.TabIndex = 6
        Me.TT.SetToolTip(Me.DAT_STA_DESC, "Type A Value")
        '
        'DAT_LOC
        '
        Me.DAT_LOC.AcceptsReturn = True
        Me.DAT_LOC.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LOC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_LOC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LOC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LOC.Location = New System.Drawing.Point(148, 160)
        Me.DAT_LOC.MaxLength = 0
        Me.DAT_LOC.Multiline = True
        Me.DAT_LOC.Name = "DAT_LOC"
        Me.DAT_LOC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LOC.Size = New System.Drawing.Size(561, 22)
        Me.DAT_LOC.TabIndex = 12
        Me.TT.SetToolTip(Me.DAT_LOC, "Type A Value")
        '
        'DAT_DATE
        '
        Me.DAT_DATE.AcceptsReturn = True
        Me.DAT_DATE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_DATE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DATE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DATE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DATE.Location = New System.Drawing.Point(148, 204)
        Me.DAT_DATE.MaxLength = 0
        Me.DAT_DATE.Multiline = True
        Me.DAT_DATE.Name = "DAT_DATE"
        Me.DAT_DATE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DATE.Size = New System.Drawing.Size(129, 22)
        Me.DAT_DATE.TabIndex = 14
        Me.TT.SetToolTip(Me.DAT_DATE, "Enter A Date - MM/DD/YYYY")
        '
        'DAT_NEXT
        '
        Me.DAT_NEXT.AcceptsReturn = True
        Me.DAT_NEXT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_NEXT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_NEXT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_NEXT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_NEXT.Location = New System.Drawing.Point(372, 228)
        Me.DAT_NEXT.MaxLength = 0
        Me.DAT_NEXT.Multiline = True
        Me.DAT_NEXT.Name = "DAT_NEXT"
        Me.DAT_NEXT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_NEXT.Size = New System.Drawing.Size(129, 22)
        Me.DAT_NEXT.TabIndex = 20
        Me.TT.SetToolTip(Me.DAT_NEXT, "Enter A Date - MM/DD/YYYY")
        '
        'DAT_BY
        '
        Me.DAT_BY.AcceptsReturn = True
        Me.DAT_BY.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_BY.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_BY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_BY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_BY.Location = New System.Drawing.Point(372, 204)
        Me.DAT_BY.MaxLength = 0
        Me.DAT_BY.Multiline = True
        Me.DAT_BY.Name = "DAT_BY"
        Me.DAT_BY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_BY.Size = New System.Drawing.Size(337, 22)
        Me.DAT_BY.TabIndex = 18
        Me.TT.SetToolTip(Me.DAT_BY, "Type A Value")
        '
        'CMD_CALCDATE
        '
        Me.CMD_CALCDATE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALCDATE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALCDATE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALCDATE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALCDATE.Location = New System.Drawing.Point(508, 228)
        Me.CMD_CALCDATE.Name = "CMD_CALCDATE"
        Me.CMD_CALCDATE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALCDATE.Size = New System.Drawing.Size(202, 22)
        Me.CMD_CALCDATE.TabIndex = 21
        Me.CMD_CALCDATE.Text = "Calculate Next Review &Date"
        Me.TT.SetToolTip(Me.CMD_CALCDATE, "Click To Calculate The Next Code Required Check Date")
        Me.CMD_CALCDATE.UseVisualStyleBackColor = False
        '
        'LBL_PREVIOUS
        '
        Me.LBL_PREVIOUS.AutoSize = True
        Me.LBL_PREVIOUS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PREVIOUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PREVIOUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PREVIOUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PREVIOUS.Location = New System.Drawing.Point(16, 232)
        Me.LBL_PREVIOUS.Name = "LBL_PREVIOUS"
        Me.LBL_PREVIOUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PREVIOUS.Size = New System.Drawing.Size(92, 14)
        Me.LBL_PREVIOUS.TabIndex = 15
        Me.LBL_PREVIOUS.Text = "Previous Review:"
        '
        'LBL_STYLE
        '
        Me.LBL_STYLE.AutoSize = True
        Me.LBL_STYLE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_STYLE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_STYLE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_STYLE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_STYLE.Location = New System.Drawing.Point(16, 24)
        Me.LBL_STYLE.Name = "LBL_STYLE"
        Me.LBL_STYLE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_STYLE.Size = New System.Drawing.Size(86, 14)
        Me.LBL_STYLE.TabIndex = 1
        Me.LBL_STYLE.Text = "Operating Mode:"
        '
        'LBL_STA_ID
        '
        Me.LBL_STA_ID.AutoSize = True
        Me.LBL_STA_ID.BackColor = System.Drawing.Color.Transparent
        Me.LBL_STA_ID.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_STA_ID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_STA_ID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_STA_ID.Location = New System.Drawing.Point(16, 68)
        Me.LBL_STA_ID.Name = "LBL_STA_ID"
        Me.LBL_STA_ID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_STA_ID.Size = New System.Drawing.Size(106, 14)
        Me.LBL_STA_ID.TabIndex = 3
        Me.LBL_STA_ID.Text = "Station Identification:"
        '
        'LBL_DIST_ID
        '
        Me.LBL_DIST_ID.AutoSize = True
        Me.LBL_DIST_ID.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DIST_ID.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DIST_ID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DIST_ID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DIST_ID.Location = New System.Drawing.Point(16, 116)
        Me.LBL_DIST_ID.Name = "LBL_DIST_ID"
        Me.LBL_DIST_ID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DIST_ID.Size = New System.Drawing.Size(106, 14)
        Me.LBL_DIST_ID.TabIndex = 7
        Me.LBL_DIST_ID.Text = "District Identification:"
        '
        'LBL_LEGAL
        '
        Me.LBL_LEGAL.AutoSize = True
        Me.LBL_LEGAL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_LEGAL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LEGAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_LEGAL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_LEGAL.Location = New System.Drawing.Point(16, 140)
        Me.LBL_LEGAL.Name = "LBL_LEGAL"
        Me.LBL_LEGAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LEGAL.Size = New System.Drawing.Size(93, 14)
        Me.LBL_LEGAL.TabIndex = 9
        Me.LBL_LEGAL.Text = "Legal Description:"
        '
        'LBL_STA_DESC
        '
        Me.LBL_STA_DESC.AutoSize = True
        Me.LBL_STA_DESC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_STA_DESC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_STA_DESC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_STA_DESC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_STA_DESC.Location = New System.Drawing.Point(16, 92)
        Me.LBL_STA_DESC.Name = "LBL_STA_DESC"
        Me.LBL_STA_DESC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_STA_DESC.Size = New System.Drawing.Size(100, 14)
        Me.LBL_STA_DESC.TabIndex = 5
        Me.LBL_STA_DESC.Text = "Station Description:"
        '
        'LBL_LOC
        '
        Me.LBL_LOC.AutoSize = True
        Me.LBL_LOC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_LOC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LOC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_LOC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_LOC.Location = New System.Drawing.Point(16, 164)
        Me.LBL_LOC.Name = "LBL_LOC"
        Me.LBL_LOC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LOC.Size = New System.Drawing.Size(51, 14)
        Me.LBL_LOC.TabIndex = 11
        Me.LBL_LOC.Text = "Location:"
        '
        'LBL_DATE
        '
        Me.LBL_DATE.AutoSize = True
        Me.LBL_DATE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DATE.Cursor = System.Windows.Forms.Cursors.Default
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub


End Class
