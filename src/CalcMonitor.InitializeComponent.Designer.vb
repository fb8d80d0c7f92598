Partial Friend Class CalcMonitor
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcMonitor))
		Me.TT = New System.Windows.Forms.ToolTip(components)
		Me.CMD_HELP = New System.Windows.Forms.Button
		Me.CMD_CANCEL = New System.Windows.Forms.Button
		Me.CMD_CLEAR = New System.Windows.Forms.Button
		Me.IMG_DN_FAIL = New System.Windows.Forms.PictureBox
		Me.IMG_DN_CMON = New System.Windows.Forms.PictureBox
		Me.IMG_DN_PMON = New System.Windows.Forms.PictureBox
		Me.IMG_UP_WMON = New System.Windows.Forms.PictureBox
		Me.IMG_UP_FAIL = New System.Windows.Forms.PictureBox
		Me.IMG_UP_CMON = New System.Windows.Forms.PictureBox
		Me.IMG_UP_PMON = New System.Windows.Forms.PictureBox
		Me.LBL_DNPIPE = New System.Windows.Forms.Label
		Me.LBL_DNREG = New System.Windows.Forms.Label
		Me.IMG_DN_CTRL = New System.Windows.Forms.PictureBox
		Me.LBL_OUTLET = New System.Windows.Forms.Label
		Me.IMG_UP_CTRL = New System.Windows.Forms.PictureBox
		Me.LBL_UPREG = New System.Windows.Forms.Label
		Me.LBL_INT = New System.Windows.Forms.Label
		Me.LBL_SUPPLY = New System.Windows.Forms.Label
		Me.CMD_NOTE = New System.Windows.Forms.Button
		Me.TAB = New System.Windows.Forms.TabControl
		Me.TB_GENERAL = New System.Windows.Forms.TabPage
		Me.FRM_GENERAL = New System.Windows.Forms.GroupBox
		Me.LST_MODE = New System.Windows.Forms.ComboBox
		Me.DAT_PREVIOUS = New System.Windows.Forms.TextBox
		Me.CK_INCLUDE = New System.Windows.Forms.CheckBox
		Me.LST_CONFIG = New System.Windows.Forms.ComboBox
		Me.CMD_BACK1 = New System.Windows.Forms.Button
		Me.CMD_NEXT1 = New System.Windows.Forms.Button
		Me.CMD_CALCDATE = New System.Windows.Forms.Button
		Me.DAT_BY = New System.Windows.Forms.TextBox
		Me.DAT_NEXT = New System.Windows.Forms.TextBox
		Me.DAT_DATE = New System.Windows.Forms.TextBox
		Me.DAT_LOC = New System.Windows.Forms.TextBox
		Me.DAT_STA_DESC = New System.Windows.Forms.TextBox
		Me.DAT_LEGAL = New System.Windows.Forms.TextBox
		Me.DAT_DIST_ID = New System.Windows.Forms.TextBox
		Me.DAT_STA_ID = New System.Windows.Forms.TextBox
		Me.LBL_PREVIOUS = New System.Windows.Forms.Label
		Me.LBL_CONFIG = New System.Windows.Forms.Label
		Me.LBL_STYLE = New System.Windows.Forms.Label
		Me.LBL_BY = New System.Windows.Forms.Label
		Me.LBL_DATE = New System.Windows.Forms.Label
		Me.LBL_LOC = New System.Windows.Forms.Label
		Me.LBL_STA_DESC = New System.Windows.Forms.Label
		Me.LBL_LEGAL = New System.Windows.Forms.Label
		Me.LBL_DIST_ID = New System.Windows.Forms.Label
		Me.LBL_STA_ID = New System.Windows.Forms.Label
		Me.LBL_NEXT = New System.Windows.Forms.Label
		Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
		Me._Line1_19 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me._Line1_0 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.TB_SUPPLY = New System.Windows.Forms.TabPage
		Me.FRM_SUPPLY = New System.Windows.Forms.GroupBox
		Me.CMD_BACK2 = New System.Windows.Forms.Button
		Me.CMD_NEXT2 = New System.Windows.Forms.Button
		Me.DAT_POUT_S = New System.Windows.Forms.TextBox
		Me.UNIT_LST_PUS1 = New System.Windows.Forms.ComboBox
		Me.DAT_PIN_S = New System.Windows.Forms.TextBox
		Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox
		Me.DAT_Z = New System.Windows.Forms.TextBox
		Me.DAT_LST_EQ_S = New System.Windows.Forms.ComboBox
		Me.DAT_T_S = New System.Windows.Forms.TextBox
		Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox
		Me.COMP_SUPPLY = New System.Windows.Forms.ListBox
		Me.CMD_ADD_S = New System.Windows.Forms.Button
		Me.CMD_DEL_S = New System.Windows.Forms.Button
		Me.CMD_INS_S = New System.Windows.Forms.Button
		Me.CMD_CLR_S = New System.Windows.Forms.Button
		Me.DAT_EFF_S = New System.Windows.Forms.TextBox
		Me.UNIT_LST_EUS = New System.Windows.Forms.ComboBox
		Me.DAT_Q_S = New System.Windows.Forms.TextBox
		Me.DAT_VEL_S = New System.Windows.Forms.TextBox
		Me.UNIT_LST_VELUS = New System.Windows.Forms.ComboBox
		Me.DAT_TF_S = New System.Windows.Forms.TextBox
		Me.LBL_CALC_S = New System.Windows.Forms.Label
		Me.LBL_PIN_S = New System.Windows.Forms.Label
		Me.LBL_Z = New System.Windows.Forms.Label
		Me.LBL_EQ_S = New System.Windows.Forms.Label
		Me.LBL_T_S = New System.Windows.Forms.Label
		Me.LBL_COND_S = New System.Windows.Forms.Label
		Me.LBL_POUT_S = New System.Windows.Forms.Label
		Me.LBL_COMP_S = New System.Windows.Forms.Label
		Me.LBL_EFF_S = New System.Windows.Forms.Label
		Me.LBL_Q_S = New System.Windows.Forms.Label
		Me.LBL_VEL_S = New System.Windows.Forms.Label
		Me.LBL_TF_S = New System.Windows.Forms.Label
		Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
		Me._ln_9 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me._ln_12 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me._ln_17 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.TB_UPREG = New System.Windows.Forms.TabPage
		Me.FRM_UPREG = New System.Windows.Forms.GroupBox
		Me.LST_MDL = New System.Windows.Forms.ComboBox
		Me.CMD_BACK3 = New System.Windows.Forms.Button
		Me.CMD_NEXT3 = New System.Windows.Forms.Button
		Me.DAT_CGCALC_UP = New System.Windows.Forms.TextBox
		Me.DAT_CGRATE_UP = New System.Windows.Forms.TextBox
		Me.DAT_RATIO_UP = New System.Windows.Forms.TextBox
		Me.UNIT_LST_PUS2 = New System.Windows.Forms.ComboBox
		Me.DAT_PSET_UP = New System.Windows.Forms.TextBox
		Me.DAT_LST_UPREG = New System.Windows.Forms.ComboBox
		Me.DAT_Q_UP = New System.Windows.Forms.TextBox
		Me.DAT_PIN_UP = New System.Windows.Forms.TextBox
		Me.DAT_POUT_UP = New System.Windows.Forms.TextBox
		Me.CMD_SEL_UP = New System.Windows.Forms.Button
		Me.DAT_PMON_UP = New System.Windows.Forms.TextBox
		Me.UNIT_LST_PUS4 = New System.Windows.Forms.ComboBox
		Me.DAT_MODE_UP = New System.Windows.Forms.TextBox
		Me.DAT_VEL_UP = New System.Windows.Forms.TextBox
		Me.DAT_T_UP = New System.Windows.Forms.TextBox
		Me.DAT_SOUND_UP = New System.Windows.Forms.TextBox
		Me.CMD_UP_INFO = New System.Windows.Forms.Button
		Me.LBL_MDL = New System.Windows.Forms.Label
		Me.LBL_REQ_UP = New System.Windows.Forms.Label
		Me.LBL_FACTR_UP = New System.Windows.Forms.Label
		Me.LBL_RATE_UP = New System.Windows.Forms.Label
		Me.LBL_PSET_UP = New System.Windows.Forms.Label
		Me.LBL_PIN_UP = New System.Windows.Forms.Label
		Me.LBL_Q_UP = New System.Windows.Forms.Label
		Me.LBL_COND_UP = New System.Windows.Forms.Label
		Me.LBL_DATA_UP = New System.Windows.Forms.Label
		Me.LBL_POUT_UP = New System.Windows.Forms.Label
		Me.LBL_PMON_UP = New System.Windows.Forms.Label
		Me.LBL_MODE_UP = New System.Windows.Forms.Label
		Me.LBL_ST_UP = New System.Windows.Forms.Label
		Me.LBL_CALC_UP = New System.Windows.Forms.Label
		Me.LBL_VEL_UP = New System.Windows.Forms.Label
		Me.LBL_TOUT_UP = New System.Windows.Forms.Label
		Me.LBL_SOUND_UP = New System.Windows.Forms.Label
		Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
		Me._ln_3 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me._ln_6 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.TB_INT = New System.Windows.Forms.TabPage
		Me.FRM_INT = New System.Windows.Forms.GroupBox
		Me.CMD_BACK4 = New System.Windows.Forms.Button
		Me.CMD_NEXT4 = New System.Windows.Forms.Button
		Me.COMP_INT = New System.Windows.Forms.ListBox
		Me.CMD_ADD_I = New System.Windows.Forms.Button
		Me.CMD_DEL_I = New System.Windows.Forms.Button
		Me.CMD_INS_I = New System.Windows.Forms.Button
		Me.CMD_CLR_I = New System.Windows.Forms.Button
		Me.DAT_POUT_I = New System.Windows.Forms.TextBox
		Me.DAT_PIN_I = New System.Windows.Forms.TextBox
		Me.DAT_Q_I = New System.Windows.Forms.TextBox
		Me.DAT_VEL_I = New System.Windows.Forms.TextBox
		Me.DAT_TF_I = New System.Windows.Forms.TextBox
		Me.DAT_EFF_I = New System.Windows.Forms.TextBox
		Me.DAT_LST_EQ_I = New System.Windows.Forms.ComboBox
		Me.LBL_COMP_I = New System.Windows.Forms.Label
		Me.LBL_POUT_I = New System.Windows.Forms.Label
		Me.LBL_PIN_I = New System.Windows.Forms.Label
		Me.LBL_Q_I = New System.Windows.Forms.Label
		Me.LBL_CALC_I = New System.Windows.Forms.Label
		Me.LBL_VEL_I = New System.Windows.Forms.Label
		Me.LBL_TF_I = New System.Windows.Forms.Label
		Me.LBL_EFF_I = New System.Windows.Forms.Label
		Me.LBL_EQ_I = New System.Windows.Forms.Label
		Me.UNITS_E_INT = New System.Windows.Forms.Label
		Me.ShapeContainer5 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
		Me._ln_11 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me._ln_19 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.TB_DNREG = New System.Windows.Forms.TabPage
		Me.FRM_DNREG = New System.Windows.Forms.GroupBox
		Me.CMD_BACK5 = New System.Windows.Forms.Button
		Me.CMD_NEXT5 = New System.Windows.Forms.Button
		Me.DAT_RATIO_DN = New System.Windows.Forms.TextBox
		Me.DAT_CGRATE_DN = New System.Windows.Forms.TextBox
		Me.DAT_CGCALC_DN = New System.Windows.Forms.TextBox
		Me.UNIT_LST_PUS3 = New System.Windows.Forms.ComboBox
		Me.DAT_OPCONFIG = New System.Windows.Forms.TextBox
		Me.DAT_PSET_DN = New System.Windows.Forms.TextBox
		Me.DAT_PIN_DN = New System.Windows.Forms.TextBox
		Me.DAT_Q_DN = New System.Windows.Forms.TextBox
		Me.DAT_LST_DNREG = New System.Windows.Forms.ComboBox
		Me.DAT_POUT_DN = New System.Windows.Forms.TextBox
		Me.CMD_SEL_DN = New System.Windows.Forms.Button
		Me.DAT_MODE_DN = New System.Windows.Forms.TextBox
		Me.DAT_VEL_DN = New System.Windows.Forms.TextBox
		Me.DAT_T_DN = New System.Windows.Forms.TextBox
		Me.DAT_SOUND_DN = New System.Windows.Forms.TextBox
		Me.CMD_DN_INFO = New System.Windows.Forms.Button
		Me.LBL_RATE_DN = New System.Windows.Forms.Label
		Me.LBL_FACTR_DN = New System.Windows.Forms.Label
		Me.LBL_REQ_DN = New System.Windows.Forms.Label
		Me.LBL_OPCONFIG = New System.Windows.Forms.Label
		Me.LBL_PSET_DN = New System.Windows.Forms.Label
		Me.LBL_DATA_DN = New System.Windows.Forms.Label
		Me.LBL_COND_DN = New System.Windows.Forms.Label
		Me.LBL_Q_DN = New System.Windows.Forms.Label
		Me.LBL_PIN_DN = New System.Windows.Forms.Label
		Me.LBL_POUT_DN = New System.Windows.Forms.Label
		Me.LBL_MODE_DN = New System.Windows.Forms.Label
		Me.LBL_ST_DN = New System.Windows.Forms.Label
		Me.LBL_CALC_DN = New System.Windows.Forms.Label
		Me.LBL_VEL_DN = New System.Windows.Forms.Label
		Me.LBL_T_DN = New System.Windows.Forms.Label
		Me.LBL_SOUND_DN = New System.Windows.Forms.Label
		Me.ShapeContainer6 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
		Me._ln_0 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me._ln_15 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.TB_DNPIPE = New System.Windows.Forms.TabPage
		Me.FRM_DNPIPE = New System.Windows.Forms.GroupBox
		Me.CMD_BACK6 = New System.Windows.Forms.Button
		Me.CMD_NEXT6 = New System.Windows.Forms.Button
		Me.DAT_Q_D = New System.Windows.Forms.TextBox
		Me.DAT_PIN_D = New System.Windows.Forms.TextBox
		Me.DAT_POUT_D = New System.Windows.Forms.TextBox
		Me.CMD_CLR_D = New System.Windows.Forms.Button
		Me.CMD_INS_D = New System.Windows.Forms.Button
		Me.CMD_DEL_D = New System.Windows.Forms.Button
		Me.CMD_ADD_D = New System.Windows.Forms.Button
		Me.COMP_DOWN = New System.Windows.Forms.ListBox
		Me.DAT_LST_EQ_D = New System.Windows.Forms.ComboBox
		Me.DAT_VEL_D = New System.Windows.Forms.TextBox
		Me.DAT_TF_D = New System.Windows.Forms.TextBox
		Me.DAT_SOUND_D = New System.Windows.Forms.TextBox
		Me.DAT_EFF_D = New System.Windows.Forms.TextBox
		Me.LBL_CALC_D = New System.Windows.Forms.Label
		Me.LBL_Q_D = New System.Windows.Forms.Label
		Me.LBL_PIN_D = New System.Windows.Forms.Label
		Me.LBL_POUT_D = New System.Windows.Forms.Label
		Me.LBL_COMP_D = New System.Windows.Forms.Label
		Me.LBL_EQ_D = New System.Windows.Forms.Label
		Me.LBL_VEL_D = New System.Windows.Forms.Label
		Me.LBL_TF_D = New System.Windows.Forms.Label
		Me.LBL_SOUND_D = New System.Windows.Forms.Label
		Me.LBL_EFF_D = New System.Windows.Forms.Label
		Me.UNITS_E_DNP = New System.Windows.Forms.Label
		Me.ShapeContainer7 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
		Me._ln_18 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me._ln_10 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.TB_OUTLET = New System.Windows.Forms.TabPage
		Me.FRM_OUTLET = New System.Windows.Forms.GroupBox
		Me.CMD_BACK7 = New System.Windows.Forms.Button
		Me.CMD_NEXT7 = New System.Windows.Forms.Button
		Me.DAT_QREQ = New System.Windows.Forms.TextBox
		Me.DAT_PIN_O = New System.Windows.Forms.TextBox
		Me.DAT_POUT_O = New System.Windows.Forms.TextBox
		Me.CMD_CLR_O = New System.Windows.Forms.Button
		Me.CMD_INS_O = New System.Windows.Forms.Button
		Me.CMD_DEL_O = New System.Windows.Forms.Button
		Me.CMD_ADD_O = New System.Windows.Forms.Button
		Me.COMP_OUT = New System.Windows.Forms.ListBox
		Me.UNIT_LST_QUS = New System.Windows.Forms.ComboBox
		Me.DAT_Q_O = New System.Windows.Forms.TextBox
		Me.DAT_VEL_O = New System.Windows.Forms.TextBox
		Me.DAT_TF_O = New System.Windows.Forms.TextBox
		Me.LBL_Q_O = New System.Windows.Forms.Label
		Me.LBL_CALC_O = New System.Windows.Forms.Label
		Me.LBL_COND_O = New System.Windows.Forms.Label
		Me.LBL_QREQ = New System.Windows.Forms.Label
		Me.LBL_PIN_O = New System.Windows.Forms.Label
		Me.LBL_POUT_O = New System.Windows.Forms.Label
		Me.LBL_COMP_O = New System.Windows.Forms.Label
		Me.LBL_VEL_O = New System.Windows.Forms.Label
		Me.LBL_TF_O = New System.Windows.Forms.Label
		Me.ShapeContainer8 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
		Me._ln_13 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me._ln_8 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.TB_COMP = New System.Windows.Forms.TabPage
		Me.FRM_QCOMP = New System.Windows.Forms.GroupBox
		Me.DAT_MAXCAP = New System.Windows.Forms.TextBox
		Me.DAT_REQCAP = New System.Windows.Forms.TextBox
		Me.LBL_MAXCAP = New System.Windows.Forms.Label
		Me.LBL_REQCAP = New System.Windows.Forms.Label
		Me.FRM_PCOMP = New System.Windows.Forms.GroupBox
		Me.LST_CODE = New System.Windows.Forms.ComboBox
		Me.LBL_CODE = New System.Windows.Forms.Label
		Me.CMD_BACK8 = New System.Windows.Forms.Button
		Me.CMD_NEXT8 = New System.Windows.Forms.Button
		Me.DAT_PMAOPDN = New System.Windows.Forms.TextBox
		Me.DAT_PMAOPUP = New System.Windows.Forms.TextBox
		Me.DAT_PMAOPINT = New System.Windows.Forms.TextBox
		Me.DAT_CALCDN = New System.Windows.Forms.TextBox
		Me.DAT_CALCUP = New System.Windows.Forms.TextBox
		Me.DAT_CALCINT = New System.Windows.Forms.TextBox
		Me.DAT_ALLOWDN = New System.Windows.Forms.TextBox
		Me.DAT_ALLOWUP = New System.Windows.Forms.TextBox
		Me.DAT_ALLOWINT = New System.Windows.Forms.TextBox
		Me.DAT_MAOPINT = New System.Windows.Forms.TextBox
		Me.DAT_MAOPUP = New System.Windows.Forms.TextBox
		Me.DAT_MAOPDN = New System.Windows.Forms.TextBox
		Me.DAT_MAOPOUT = New System.Windows.Forms.TextBox
		Me.DAT_ALLOWOUT = New System.Windows.Forms.TextBox
		Me.DAT_CALCOUT = New System.Windows.Forms.TextBox
		Me.DAT_PMAOPOUT = New System.Windows.Forms.TextBox
		Me.UNITS_MAOP3 = New System.Windows.Forms.Label
		Me.UNITS_MAOP2 = New System.Windows.Forms.Label
		Me.UNITS_MAOP1 = New System.Windows.Forms.Label
		Me.LBL_PMAOP = New System.Windows.Forms.Label
		Me.LBL_MAXCALC = New System.Windows.Forms.Label
		Me.LBL_ALLOW = New System.Windows.Forms.Label
		Me.LBL_MAOPINT = New System.Windows.Forms.Label
		Me.LBL_MAOPUP = New System.Windows.Forms.Label
		Me.LBL_MAOP = New System.Windows.Forms.Label
		Me.LBL_MAOPDN = New System.Windows.Forms.Label
		Me.LBL_MAOPOUT = New System.Windows.Forms.Label
		Me.UNITS_MAOP4 = New System.Windows.Forms.Label
		Me.ShapeContainer9 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
		Me.TB_DESIGN = New System.Windows.Forms.TabPage
		Me.FRM_DESIGN = New System.Windows.Forms.GroupBox
		Me.LST_REQS = New System.Windows.Forms.ComboBox
		Me.DAT_REQS = New System.Windows.Forms.TextBox
		Me.DAT_LIMITS = New System.Windows.Forms.TextBox
		Me.GRD_REQS = New System.Windows.Forms.DataGridView
		Me.GRD_LIMITS = New System.Windows.Forms.DataGridView
		Me.CMD_BROWSE = New System.Windows.Forms.Button
		Me.DAT_DRAW = New System.Windows.Forms.TextBox
		Me.CMD_NEXT9 = New System.Windows.Forms.Button
		Me.CMD_BACK9 = New System.Windows.Forms.Button
		Me.LBL_DRAW = New System.Windows.Forms.Label
		Me.LBL_MINREQS = New System.Windows.Forms.Label
		Me.LBL_OPLIMITS = New System.Windows.Forms.Label
		Me.ShapeContainer10 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
		Me._Line1_2 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me._Line1_1 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.CMD_OPEN = New System.Windows.Forms.Button
		Me.CMD_BASE = New System.Windows.Forms.Button
		Me.CMD_CALC = New System.Windows.Forms.Button
		Me.CMD_PRINT = New System.Windows.Forms.Button
		Me.CMD_SAVE = New System.Windows.Forms.Button
		Me.CMD_CLOSE = New System.Windows.Forms.Button
		Me.CMD_CON_MEN = New System.Windows.Forms.Button
		Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
		Me.LN_OUT_GRAY = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.LN_INT_GRAY = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.LN_DN_GRAY = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.LN_SP_GRAY = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.LN_SNS_WK2 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.LN_SNS_WK1 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.LN_OUT = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.LN_DOWN = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.LN_INT = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.LN_SUPPLY = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.LN_SNS_DN1 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.LN_SNS_DN2 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.LN_SNS_UP3 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.LN_SNS_UP2 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.LN_SNS_UP1 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.TMR_1 = New System.Windows.Forms.Timer(components)
		Me.TMR_0 = New System.Windows.Forms.Timer(components)
		Me.FRM_SCHEMA = New System.Windows.Forms.GroupBox
		Me.IMG_DN_GRAY = New System.Windows.Forms.PictureBox
		Me.IMG_UP_GRAY = New System.Windows.Forms.PictureBox
		Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(components)
		Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem
		CType(Me.IMG_DN_FAIL, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_DN_CMON, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_DN_PMON, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_UP_WMON, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_UP_FAIL, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_UP_CMON, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_UP_PMON, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_DN_CTRL, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_UP_CTRL, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TAB.SuspendLayout()
		Me.TB_GENERAL.SuspendLayout()
		Me.FRM_GENERAL.SuspendLayout()
		Me.TB_SUPPLY.SuspendLayout()
		Me.FRM_SUPPLY.SuspendLayout()
		Me.TB_UPREG.SuspendLayout()
		Me.FRM_UPREG.SuspendLayout()
		Me.TB_INT.SuspendLayout()
		Me.FRM_INT.SuspendLayout()
		Me.TB_DNREG.SuspendLayout()
		Me.FRM_DNREG.SuspendLayout()
		Me.TB_DNPIPE.SuspendLayout()
		Me.FRM_DNPIPE.SuspendLayout()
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
		CType(Me.IMG_DN_GRAY, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.IMG_UP_GRAY, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.CON_MEN.SuspendLayout()
		Me.SuspendLayout()
		'
		'CMD_HELP
		'
		Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_HELP.Location = New System.Drawing.Point(464, 516)
		Me.CMD_HELP.Name = "CMD_HELP"
		Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_HELP.Size = New System.Drawing.Size(148, 25)
		Me.CMD_HELP.TabIndex = 18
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
		Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 544)
		Me.CMD_CANCEL.Name = "CMD_CANCEL"
		Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CANCEL.Size = New System.Drawing.Size(148, 25)
		Me.CMD_CANCEL.TabIndex = 20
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
		Me.CMD_CLEAR.Location = New System.Drawing.Point(312, 516)
		Me.CMD_CLEAR.Name = "CMD_CLEAR"
		Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLEAR.Size = New System.Drawing.Size(148, 25)
		Me.CMD_CLEAR.TabIndex = 17
		Me.CMD_CLEAR.Text = "Clea&r"
		Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
		Me.CMD_CLEAR.UseVisualStyleBackColor = False
		'
		'IMG_DN_FAIL
		'
		Me.IMG_DN_FAIL.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_DN_FAIL.Image = CType(resources.GetObject("IMG_DN_FAIL.Image"), System.Drawing.Image)
		Me.IMG_DN_FAIL.Location = New System.Drawing.Point(376, 36)
		Me.IMG_DN_FAIL.Name = "IMG_DN_FAIL"
		Me.IMG_DN_FAIL.Size = New System.Drawing.Size(32, 32)
		Me.IMG_DN_FAIL.TabIndex = 0
		Me.IMG_DN_FAIL.TabStop = False
		Me.TT.SetToolTip(Me.IMG_DN_FAIL, "Click To Display The Associated Data")
		'
		'IMG_DN_CMON
		'
		Me.IMG_DN_CMON.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_DN_CMON.Image = CType(resources.GetObject("IMG_DN_CMON.Image"), System.Drawing.Image)
		Me.IMG_DN_CMON.Location = New System.Drawing.Point(376, 36)
		Me.IMG_DN_CMON.Name = "IMG_DN_CMON"
		Me.IMG_DN_CMON.Size = New System.Drawing.Size(32, 32)
		Me.IMG_DN_CMON.TabIndex = 1
		Me.IMG_DN_CMON.TabStop = False
		Me.TT.SetToolTip(Me.IMG_DN_CMON, "Click To Display The Associated Data")
		'
		'IMG_DN_PMON
		'
		Me.IMG_DN_PMON.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_DN_PMON.Image = CType(resources.GetObject("IMG_DN_PMON.Image"), System.Drawing.Image)
		Me.IMG_DN_PMON.Location = New System.Drawing.Point(376, 36)
		Me.IMG_DN_PMON.Name = "IMG_DN_PMON"
		Me.IMG_DN_PMON.Size = New System.Drawing.Size(32, 32)
		Me.IMG_DN_PMON.TabIndex = 2
		Me.IMG_DN_PMON.TabStop = False
		Me.TT.SetToolTip(Me.IMG_DN_PMON, "Click To Display The Associated Data")
		'
		'IMG_UP_WMON
		'
		Me.IMG_UP_WMON.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_UP_WMON.Image = CType(resources.GetObject("IMG_UP_WMON.Image"), System.Drawing.Image)
		Me.IMG_UP_WMON.Location = New System.Drawing.Point(224, 36)
		Me.IMG_UP_WMON.Name = "IMG_UP_WMON"
		Me.IMG_UP_WMON.Size = New System.Drawing.Size(32, 32)
		Me.IMG_UP_WMON.TabIndex = 3
		Me.IMG_UP_WMON.TabStop = False
		Me.TT.SetToolTip(Me.IMG_UP_WMON, "Click To Display The Associated Data")
		'
		'IMG_UP_FAIL
		'
		Me.IMG_UP_FAIL.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_UP_FAIL.Image = CType(resources.GetObject("IMG_UP_FAIL.Image"), System.Drawing.Image)
		Me.IMG_UP_FAIL.Location = New System.Drawing.Point(224, 36)
		Me.IMG_UP_FAIL.Name = "IMG_UP_FAIL"
		Me.IMG_UP_FAIL.Size = New System.Drawing.Size(32, 32)
		Me.IMG_UP_FAIL.TabIndex = 4
		Me.IMG_UP_FAIL.TabStop = False
		Me.TT.SetToolTip(Me.IMG_UP_FAIL, "Click To Display The Associated Data")
		'
		'IMG_UP_CMON
		'
		Me.IMG_UP_CMON.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_UP_CMON.Image = CType(resources.GetObject("IMG_UP_CMON.Image"), System.Drawing.Image)
		Me.IMG_UP_CMON.Location = New System.Drawing.Point(224, 36)
		Me.IMG_UP_CMON.Name = "IMG_UP_CMON"
		Me.IMG_UP_CMON.Size = New System.Drawing.Size(32, 32)
		Me.IMG_UP_CMON.TabIndex = 5
		Me.IMG_UP_CMON.TabStop = False
		Me.TT.SetToolTip(Me.IMG_UP_CMON, "Click To Display The Associated Data")
		'
		'IMG_UP_PMON
		'
		Me.IMG_UP_PMON.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_UP_PMON.Image = CType(resources.GetObject("IMG_UP_PMON.Image"), System.Drawing.Image)
		Me.IMG_UP_PMON.Location = New System.Drawing.Point(224, 36)
		Me.IMG_UP_PMON.Name = "IMG_UP_PMON"
		Me.IMG_UP_PMON.Size = New System.Drawing.Size(32, 32)
		Me.IMG_UP_PMON.TabIndex = 6
		Me.IMG_UP_PMON.TabStop = False
		Me.TT.SetToolTip(Me.IMG_UP_PMON, "Click To Display The Associated Data")
		'
		'LBL_DNPIPE
		'
		Me.LBL_DNPIPE.AutoSize = True
		Me.LBL_DNPIPE.BackColor = System.Drawing.Color.Transparent
		Me.LBL_DNPIPE.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_DNPIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_DNPIPE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_DNPIPE.Location = New System.Drawing.Point(450, 64)
		Me.LBL_DNPIPE.Name = "LBL_DNPIPE"
		Me.LBL_DNPIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_DNPIPE.Size = New System.Drawing.Size(109, 14)
		Me.LBL_DNPIPE.TabIndex = 5
		Me.LBL_DNPIPE.Text = "Downstream Piping..."
		Me.TT.SetToolTip(Me.LBL_DNPIPE, "Click To Display The Associated Data")
		'
		'LBL_DNREG
		'
		Me.LBL_DNREG.AutoSize = True
		Me.LBL_DNREG.BackColor = System.Drawing.Color.Transparent
		Me.LBL_DNREG.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_DNREG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_DNREG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_DNREG.Location = New System.Drawing.Point(345, 80)
		Me.LBL_DNREG.Name = "LBL_DNREG"
		Me.LBL_DNREG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_DNREG.Size = New System.Drawing.Size(126, 14)
		Me.LBL_DNREG.TabIndex = 4
		Me.LBL_DNREG.Text = "Downstream Regulator..."
		Me.TT.SetToolTip(Me.LBL_DNREG, "Click To Display The Associated Data")
		'
		'IMG_DN_CTRL
		'
		Me.IMG_DN_CTRL.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_DN_CTRL.Image = CType(resources.GetObject("IMG_DN_CTRL.Image"), System.Drawing.Image)
		Me.IMG_DN_CTRL.Location = New System.Drawing.Point(376, 36)
		Me.IMG_DN_CTRL.Name = "IMG_DN_CTRL"
		Me.IMG_DN_CTRL.Size = New System.Drawing.Size(32, 32)
		Me.IMG_DN_CTRL.TabIndex = 108
		Me.IMG_DN_CTRL.TabStop = False
		Me.TT.SetToolTip(Me.IMG_DN_CTRL, "Click To Display The Associated Data")
		'
		'LBL_OUTLET
		'
		Me.LBL_OUTLET.AutoSize = True
		Me.LBL_OUTLET.BackColor = System.Drawing.Color.Transparent
		Me.LBL_OUTLET.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_OUTLET.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_OUTLET.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_OUTLET.Location = New System.Drawing.Point(580, 36)
		Me.LBL_OUTLET.Name = "LBL_OUTLET"
		Me.LBL_OUTLET.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_OUTLET.Size = New System.Drawing.Size(75, 14)
		Me.LBL_OUTLET.TabIndex = 6
		Me.LBL_OUTLET.Text = "Outlet Piping..."
		Me.TT.SetToolTip(Me.LBL_OUTLET, "Click To Display The Associated Data")
		'
		'IMG_UP_CTRL
		'
		Me.IMG_UP_CTRL.Cursor = System.Windows.Forms.Cursors.Default
		Me.IMG_UP_CTRL.Image = CType(resources.GetObject("IMG_UP_CTRL.Image"), System.Drawing.Image)
		Me.IMG_UP_CTRL.Location = New System.Drawing.Point(224, 36)
		Me.IMG_UP_CTRL.Name = "IMG_UP_CTRL"
		Me.IMG_UP_CTRL.Size = New System.Drawing.Size(32, 32)
		Me.IMG_UP_CTRL.TabIndex = 109
		Me.IMG_UP_CTRL.TabStop = False
		Me.TT.SetToolTip(Me.IMG_UP_CTRL, "Click To Display The Associated Data")
		'
		'LBL_UPREG
		'
		Me.LBL_UPREG.AutoSize = True
		Me.LBL_UPREG.BackColor = System.Drawing.Color.Transparent
		Me.LBL_UPREG.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_UPREG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_UPREG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_UPREG.Location = New System.Drawing.Point(180, 80)
		Me.LBL_UPREG.Name = "LBL_UPREG"
		Me.LBL_UPREG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_UPREG.Size = New System.Drawing.Size(110, 14)
		Me.LBL_UPREG.TabIndex = 2
		Me.LBL_UPREG.Text = "Upstream Regulator..."
		Me.LBL_UPREG.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.TT.SetToolTip(Me.LBL_UPREG, "Click To Display The Associated Data")
		'
		'LBL_INT
		'
		Me.LBL_INT.AutoSize = True
		Me.LBL_INT.BackColor = System.Drawing.Color.Transparent
		Me.LBL_INT.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_INT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_INT.Location = New System.Drawing.Point(268, 64)
		Me.LBL_INT.Name = "LBL_INT"
		Me.LBL_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_INT.Size = New System.Drawing.Size(105, 14)
		Me.LBL_INT.TabIndex = 3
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
		Me.LBL_SUPPLY.Location = New System.Drawing.Point(76, 36)
		Me.LBL_SUPPLY.Name = "LBL_SUPPLY"
		Me.LBL_SUPPLY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_SUPPLY.Size = New System.Drawing.Size(80, 14)
		Me.LBL_SUPPLY.TabIndex = 1
		Me.LBL_SUPPLY.Text = "Supply Piping..."
		Me.TT.SetToolTip(Me.LBL_SUPPLY, "Click To Display The Associated Data")
		'
		'CMD_NOTE
		'
		Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_NOTE.Location = New System.Drawing.Point(616, 516)
		Me.CMD_NOTE.Name = "CMD_NOTE"
		Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_NOTE.Size = New System.Drawing.Size(147, 25)
		Me.CMD_NOTE.TabIndex = 19
		Me.CMD_NOTE.Text = "No&tes"
		Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
		Me.CMD_NOTE.UseVisualStyleBackColor = False
		'
		'TAB
		'
		Me.TAB.Controls.Add(Me.TB_GENERAL)
		Me.TAB.Controls.Add(Me.TB_SUPPLY)
		Me.TAB.Controls.Add(Me.TB_UPREG)
		Me.TAB.Controls.Add(Me.TB_INT)
		Me.TAB.Controls.Add(Me.TB_DNREG)
		Me.TAB.Controls.Add(Me.TB_DNPIPE)
		Me.TAB.Controls.Add(Me.TB_OUTLET)
		Me.TAB.Controls.Add(Me.TB_COMP)
		Me.TAB.Controls.Add(Me.TB_DESIGN)
		Me.TAB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TAB.ItemSize = New System.Drawing.Size(42, 18)
		Me.TAB.Location = New System.Drawing.Point(8, 116)
		Me.TAB.Name = "TAB"
		Me.TAB.SelectedIndex = 0
		Me.TAB.Size = New System.Drawing.Size(755, 393)
		Me.TAB.TabIndex = 1
		Me.TT.SetToolTip(Me.TAB, "Click To Display The Associated Data")
		'
		'TB_GENERAL
		'
		Me.TB_GENERAL.Controls.Add(Me.FRM_GENERAL)
		Me.TB_GENERAL.Location = New System.Drawing.Point(4, 22)
		Me.TB_GENERAL.Name = "TB_GENERAL"
		Me.TB_GENERAL.Size = New System.Drawing.Size(747, 367)
		Me.TB_GENERAL.TabIndex = 0
		Me.TB_GENERAL.Text = "General"
		'
		'FRM_GENERAL
		'
		Me.FRM_GENERAL.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_GENERAL.Controls.Add(Me.LST_MODE)
		Me.FRM_GENERAL.Controls.Add(Me.DAT_PREVIOUS)
		Me.FRM_GENERAL.Controls.Add(Me.CK_INCLUDE)
		Me.FRM_GENERAL.Controls.Add(Me.LST_CONFIG)
		Me.FRM_GENERAL.Controls.Add(Me.CMD_BACK1)
		Me.FRM_GENERAL.Controls.Add(Me.CMD_NEXT1)
		Me.FRM_GENERAL.Controls.Add(Me.CMD_CALCDATE)
		Me.FRM_GENERAL.Controls.Add(Me.DAT_BY)
		Me.FRM_GENERAL.Controls.Add(Me.DAT_NEXT)
		Me.FRM_GENERAL.Controls.Add(Me.DAT_DATE)
		Me.FRM_GENERAL.Controls.Add(Me.DAT_LOC)
		Me.FRM_GENERAL.Controls.Add(Me.DAT_STA_DESC)
		Me.FRM_GENERAL.Controls.Add(Me.DAT_LEGAL)
		Me.FRM_GENERAL.Controls.Add(Me.DAT_DIST_ID)
		Me.FRM_GENERAL.Controls.Add(Me.DAT_STA_ID)
		Me.FRM_GENERAL.Controls.Add(Me.LBL_PREVIOUS)
		Me.FRM_GENERAL.Controls.Add(Me.LBL_CONFIG)
		Me.FRM_GENERAL.Controls.Add(Me.LBL_STYLE)
		Me.FRM_GENERAL.Controls.Add(Me.LBL_BY)
		Me.FRM_GENERAL.Controls.Add(Me.LBL_DATE)
		Me.FRM_GENERAL.Controls.Add(Me.LBL_LOC)
		Me.FRM_GENERAL.Controls.Add(Me.LBL_STA_DESC)
		Me.FRM_GENERAL.Controls.Add(Me.LBL_LEGAL)
		Me.FRM_GENERAL.Controls.Add(Me.LBL_DIST_ID)
		Me.FRM_GENERAL.Controls.Add(Me.LBL_STA_ID)
		Me.FRM_GENERAL.Controls.Add(Me.LBL_NEXT)
		Me.FRM_GENERAL.Controls.Add(Me.ShapeContainer2)
		Me.FRM_GENERAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_GENERAL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_GENERAL.Location = New System.Drawing.Point(8, 4)
		Me.FRM_GENERAL.Name = "FRM_GENERAL"
		Me.FRM_GENERAL.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_GENERAL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_GENERAL.Size = New System.Drawing.Size(732, 356)
		Me.FRM_GENERAL.TabIndex = 0
		Me.FRM_GENERAL.TabStop = False
		'
		'LST_MODE
		'
		Me.LST_MODE.BackColor = System.Drawing.SystemColors.Window
		Me.LST_MODE.Cursor = System.Windows.Forms.Cursors.Default
		Me.LST_MODE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.LST_MODE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LST_MODE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LST_MODE.Location = New System.Drawing.Point(148, 44)
		Me.LST_MODE.Name = "LST_MODE"
		Me.LST_MODE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LST_MODE.Size = New System.Drawing.Size(561, 22)
		Me.LST_MODE.TabIndex = 28
		Me.TT.SetToolTip(Me.LST_MODE, "Select An Item From The List")
		'
		'DAT_PREVIOUS
		'
		Me.DAT_PREVIOUS.AcceptsReturn = True
		Me.DAT_PREVIOUS.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_PREVIOUS.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_PREVIOUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_PREVIOUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_PREVIOUS.Location = New System.Drawing.Point(148, 252)
		Me.DAT_PREVIOUS.MaxLength = 0
		Me.DAT_PREVIOUS.Multiline = True
		Me.DAT_PREVIOUS.Name = "DAT_PREVIOUS"
		Me.DAT_PREVIOUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_PREVIOUS.Size = New System.Drawing.Size(129, 22)
		Me.DAT_PREVIOUS.TabIndex = 18
		Me.TT.SetToolTip(Me.DAT_PREVIOUS, "Enter A Date - MM/DD/YYYY")
		'
		'CK_INCLUDE
		'
		Me.CK_INCLUDE.BackColor = System.Drawing.SystemColors.Control
		Me.CK_INCLUDE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CK_INCLUDE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CK_INCLUDE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CK_INCLUDE.Location = New System.Drawing.Point(20, 288)
		Me.CK_INCLUDE.Name = "CK_INCLUDE"
		Me.CK_INCLUDE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CK_INCLUDE.Size = New System.Drawing.Size(301, 21)
		Me.CK_INCLUDE.TabIndex = 21
		Me.CK_INCLUDE.Text = "Include When Performing Station Matching"
		Me.TT.SetToolTip(Me.CK_INCLUDE, "Select To Include This Station In The Station MatchMaker Routine")
		Me.CK_INCLUDE.UseVisualStyleBackColor = False
		'
		'LST_CONFIG
		'
		Me.LST_CONFIG.BackColor = System.Drawing.SystemColors.Window
		Me.LST_CONFIG.Cursor = System.Windows.Forms.Cursors.Default
		Me.LST_CONFIG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.LST_CONFIG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LST_CONFIG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LST_CONFIG.Location = New System.Drawing.Point(148, 20)
		Me.LST_CONFIG.Name = "LST_CONFIG"
		Me.LST_CONFIG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LST_CONFIG.Size = New System.Drawing.Size(561, 22)
		Me.LST_CONFIG.TabIndex = 2
		Me.TT.SetToolTip(Me.LST_CONFIG, "Select An Item From The List")
		'
		'CMD_BACK1
		'
		Me.CMD_BACK1.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_BACK1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_BACK1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_BACK1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_BACK1.Location = New System.Drawing.Point(16, 320)
		Me.CMD_BACK1.Name = "CMD_BACK1"
		Me.CMD_BACK1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_BACK1.Size = New System.Drawing.Size(57, 25)
		Me.CMD_BACK1.TabIndex = 22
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
		Me.CMD_NEXT1.Location = New System.Drawing.Point(652, 320)
		Me.CMD_NEXT1.Name = "CMD_NEXT1"
		Me.CMD_NEXT1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_NEXT1.Size = New System.Drawing.Size(57, 25)
		Me.CMD_NEXT1.TabIndex = 23
		Me.CMD_NEXT1.Text = "Ne&xt>"
		Me.TT.SetToolTip(Me.CMD_NEXT1, "Click To Display The Next Data Tab")
		Me.CMD_NEXT1.UseVisualStyleBackColor = False
		'
		'CMD_CALCDATE
		'
		Me.CMD_CALCDATE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CALCDATE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CALCDATE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CALCDATE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CALCDATE.Location = New System.Drawing.Point(508, 252)
		Me.CMD_CALCDATE.Name = "CMD_CALCDATE"
		Me.CMD_CALCDATE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CALCDATE.Size = New System.Drawing.Size(202, 25)
		Me.CMD_CALCDATE.TabIndex = 20
		Me.CMD_CALCDATE.Text = "Calculate Next Review Date"
		Me.TT.SetToolTip(Me.CMD_CALCDATE, "Click To Calcuate The Next Code Required Check Date")
		Me.CMD_CALCDATE.UseVisualStyleBackColor = False
		'
		'DAT_BY
		'
		Me.DAT_BY.AcceptsReturn = True
		Me.DAT_BY.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_BY.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_BY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_BY.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_BY.Location = New System.Drawing.Point(372, 228)
		Me.DAT_BY.MaxLength = 0
		Me.DAT_BY.Multiline = True
		Me.DAT_BY.Name = "DAT_BY"
		Me.DAT_BY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_BY.Size = New System.Drawing.Size(337, 22)
		Me.DAT_BY.TabIndex = 17
		Me.TT.SetToolTip(Me.DAT_BY, "Type A Value")
		'
		'DAT_NEXT
		'
		Me.DAT_NEXT.AcceptsReturn = True
		Me.DAT_NEXT.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_NEXT.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_NEXT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_NEXT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_NEXT.Location = New System.Drawing.Point(372, 252)
		Me.DAT_NEXT.MaxLength = 0
		Me.DAT_NEXT.Multiline = True
		Me.DAT_NEXT.Name = "DAT_NEXT"
		Me.DAT_NEXT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_NEXT.Size = New System.Drawing.Size(129, 22)
		Me.DAT_NEXT.TabIndex = 19
		Me.TT.SetToolTip(Me.DAT_NEXT, "Enter A Date - MM/DD/YYYY")
		'
		'DAT_DATE
		'
		Me.DAT_DATE.AcceptsReturn = True
		Me.DAT_DATE.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_DATE.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_DATE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_DATE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_DATE.Location = New System.Drawing.Point(148, 228)
		Me.DAT_DATE.MaxLength = 0
		Me.DAT_DATE.Multiline = True
		Me.DAT_DATE.Name = "DAT_DATE"
		Me.DAT_DATE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_DATE.Size = New System.Drawing.Size(129, 22)
		Me.DAT_DATE.TabIndex = 16
		Me.TT.SetToolTip(Me.DAT_DATE, "Enter A Date - MM/DD/YYYY")
		'
		'DAT_LOC
		'
		Me.DAT_LOC.AcceptsReturn = True
		Me.DAT_LOC.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_LOC.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_LOC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_LOC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_LOC.Location = New System.Drawing.Point(148, 184)
		Me.DAT_LOC.MaxLength = 0
		Me.DAT_LOC.Multiline = True
		Me.DAT_LOC.Name = "DAT_LOC"
		Me.DAT_LOC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_LOC.Size = New System.Drawing.Size(561, 22)
		Me.DAT_LOC.TabIndex = 14
		Me.TT.SetToolTip(Me.DAT_LOC, "Type A Value")
		'
		'DAT_STA_DESC
		'
		Me.DAT_STA_DESC.AcceptsReturn = True
		Me.DAT_STA_DESC.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_STA_DESC.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_STA_DESC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_STA_DESC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_STA_DESC.Location = New System.Drawing.Point(148, 112)
		Me.DAT_STA_DESC.MaxLength = 0
		Me.DAT_STA_DESC.Multiline = True
		Me.DAT_STA_DESC.Name = "DAT_STA_DESC"
		Me.DAT_STA_DESC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_STA_DESC.Size = New System.Drawing.Size(561, 22)
		Me.DAT_STA_DESC.TabIndex = 8
		Me.TT.SetToolTip(Me.DAT_STA_DESC, "Type A Value")
		'
		'DAT_LEGAL
		'
		Me.DAT_LEGAL.AcceptsReturn = True
		Me.DAT_LEGAL.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_LEGAL.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_LEGAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_LEGAL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_LEGAL.Location = New System.Drawing.Point(148, 160)
		Me.DAT_LEGAL.MaxLength = 0
		Me.DAT_LEGAL.Multiline = True
		Me.DAT_LEGAL.Name = "DAT_LEGAL"
		Me.DAT_LEGAL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_LEGAL.Size = New System.Drawing.Size(561, 22)
		Me.DAT_LEGAL.TabIndex = 12
		Me.TT.SetToolTip(Me.DAT_LEGAL, "Type A Value")
		'
		'DAT_DIST_ID
		'
		Me.DAT_DIST_ID.AcceptsReturn = True
		Me.DAT_DIST_ID.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_DIST_ID.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_DIST_ID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_DIST_ID.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_DIST_ID.Location = New System.Drawing.Point(148, 136)
		Me.DAT_DIST_ID.MaxLength = 0
		Me.DAT_DIST_ID.Multiline = True
		Me.DAT_DIST_ID.Name = "DAT_DIST_ID"
		Me.DAT_DIST_ID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_DIST_ID.Size = New System.Drawing.Size(561, 22)
		Me.DAT_DIST_ID.TabIndex = 10
		Me.TT.SetToolTip(Me.DAT_DIST_ID, "Type A Value")
		'
		'DAT_STA_ID
		'
		Me.DAT_STA_ID.AcceptsReturn = True
		Me.DAT_STA_ID.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_STA_ID.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_STA_ID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_STA_ID.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_STA_ID.Location = New System.Drawing.Point(148, 88)
		Me.DAT_STA_ID.MaxLength = 0
		Me.DAT_STA_ID.Multiline = True
		Me.DAT_STA_ID.Name = "DAT_STA_ID"
		Me.DAT_STA_ID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_STA_ID.Size = New System.Drawing.Size(561, 22)
		Me.DAT_STA_ID.TabIndex = 6
		Me.TT.SetToolTip(Me.DAT_STA_ID, "Type A Value")
		'
		'LBL_PREVIOUS
		'
		Me.LBL_PREVIOUS.AutoSize = True
		Me.LBL_PREVIOUS.BackColor = System.Drawing.Color.Transparent
		Me.LBL_PREVIOUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_PREVIOUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_PREVIOUS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_PREVIOUS.Location = New System.Drawing.Point(16, 256)
		Me.LBL_PREVIOUS.Name = "LBL_PREVIOUS"
		Me.LBL_PREVIOUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_PREVIOUS.Size = New System.Drawing.Size(92, 14)
		Me.LBL_PREVIOUS.TabIndex = 17
		Me.LBL_PREVIOUS.Text = "Previous Review:"
		'
		'LBL_CONFIG
		'
		Me.LBL_CONFIG.AutoSize = True
		Me.LBL_CONFIG.BackColor = System.Drawing.Color.Transparent
		Me.LBL_CONFIG.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_CONFIG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_CONFIG.ForeColor = System.Drawing.SystemColors.ControlText
		InitializeComponentPart2()
		InitializeComponentPart3()
		InitializeComponentPart4()
		InitializeComponentPart5()
		InitializeComponentPart6()
	End Sub
#End Region 
End Class
