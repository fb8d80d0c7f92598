Partial Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcRegRlf2Cut))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.CMD_BASE = New System.Windows.Forms.Button()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.IMG_RLF2_OPEN = New System.Windows.Forms.PictureBox()
        Me.IMG_RLF1_OPEN = New System.Windows.Forms.PictureBox()
        Me.IMG_REG2_FAIL = New System.Windows.Forms.PictureBox()
        Me.IMG_REG1_FAIL = New System.Windows.Forms.PictureBox()
        Me.LBL_SCH_OUT = New System.Windows.Forms.Label()
        Me.LBL_SCH_INT1 = New System.Windows.Forms.Label()
        Me.LBL_SCH_INT2 = New System.Windows.Forms.Label()
        Me.LBL_SCH_SUP1 = New System.Windows.Forms.Label()
        Me.LBL_SCH_REG1 = New System.Windows.Forms.Label()
        Me.IMG_REG1_NORM = New System.Windows.Forms.PictureBox()
        Me.IMG_RLF1_NORM = New System.Windows.Forms.PictureBox()
        Me.LBL_SCH_RLF1 = New System.Windows.Forms.Label()
        Me.LBL_SCH_STK1 = New System.Windows.Forms.Label()
        Me.LBL_SCH_STK2 = New System.Windows.Forms.Label()
        Me.LBL_SCH_RLF2 = New System.Windows.Forms.Label()
        Me.IMG_RLF2_NORM = New System.Windows.Forms.PictureBox()
        Me.IMG_REG2_NORM = New System.Windows.Forms.PictureBox()
        Me.LBL_SCH_REG2 = New System.Windows.Forms.Label()
        Me.LBL_SCH_SUP2 = New System.Windows.Forms.Label()
        Me.TB_TOP = New System.Windows.Forms.TabControl()
        Me.TB_GENERAL = New System.Windows.Forms.TabPage()
        Me.FRM_GEN = New System.Windows.Forms.GroupBox()
        Me.DAT_PREV_REV = New System.Windows.Forms.TextBox()
        Me.CMD_BACK_GEN = New System.Windows.Forms.Button()
        Me.CMD_NEXT_GEN = New System.Windows.Forms.Button()
        Me.LST_MODE = New System.Windows.Forms.ComboBox()
        Me.DAT_STA_ID = New System.Windows.Forms.TextBox()
        Me.DAT_DIST_ID = New System.Windows.Forms.TextBox()
        Me.DAT_LEGAL = New System.Windows.Forms.TextBox()
        Me.DAT_STA_DESC = New System.Windows.Forms.TextBox()
        Me.DAT_LOC = New System.Windows.Forms.TextBox()
        Me.DAT_REV_DATE = New System.Windows.Forms.TextBox()
        Me.DAT_NEXT_REV = New System.Windows.Forms.TextBox()
        Me.DAT_REV_BY = New System.Windows.Forms.TextBox()
        Me.CMD_REV_DATE = New System.Windows.Forms.Button()
        Me.LBL_PREV_REV = New System.Windows.Forms.Label()
        Me.LBL_NEXT_REV = New System.Windows.Forms.Label()
        Me.LBL_STA_ID = New System.Windows.Forms.Label()
        Me.LBL_DIST_ID = New System.Windows.Forms.Label()
        Me.LBL_LEGAL = New System.Windows.Forms.Label()
        Me.LBL_STA_DESC = New System.Windows.Forms.Label()
        Me.LBL_LOC = New System.Windows.Forms.Label()
        Me.LBL_REV_DATE = New System.Windows.Forms.Label()
        Me.LBL_OPMODE = New System.Windows.Forms.Label()
        Me.LBL_REV_BY = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LINE_GEN2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LINE_GEN1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_STAGE1 = New System.Windows.Forms.TabPage()
        Me.TB_BOTTOM1 = New System.Windows.Forms.TabControl()
        Me.TB_SUP1 = New System.Windows.Forms.TabPage()
        Me.FRM_SUP1 = New System.Windows.Forms.GroupBox()
        Me.CMD_NEXT_SUP1 = New System.Windows.Forms.Button()
        Me.CMD_BACK_SUP1 = New System.Windows.Forms.Button()
        Me.UNIT_LST_VELUS = New System.Windows.Forms.ComboBox()
        Me.DAT_INP_SUP1 = New System.Windows.Forms.TextBox()
        Me.DAT_MAXVEL_SUP1 = New System.Windows.Forms.TextBox()
        Me.DAT_Q_SUP1 = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_EUS_SUP1 = New System.Windows.Forms.ComboBox()
        Me.DAT_EFF_SUP1 = New System.Windows.Forms.TextBox()
        Me.CMD_CLR_SUP1 = New System.Windows.Forms.Button()
        Me.CMD_INS_SUP1 = New System.Windows.Forms.Button()
        Me.CMD_DEL_SUP1 = New System.Windows.Forms.Button()
        Me.CMD_ADD_SUP1 = New System.Windows.Forms.Button()
        Me.COMP_SUP1 = New System.Windows.Forms.ListBox()
        Me.UNIT_LST_TUS_SUP1 = New System.Windows.Forms.ComboBox()
        Me.DAT_TEMP_SUP1 = New System.Windows.Forms.TextBox()
        Me.DAT_ELEV_SUP1 = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_ZUS_SUP1 = New System.Windows.Forms.ComboBox()
        Me.DAT_MAXP_SUP1 = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_PUS_SUP1 = New System.Windows.Forms.ComboBox()
        Me.DAT_OUTP_SUP1 = New System.Windows.Forms.TextBox()
        Me.DAT_LST_EQN_SUP1 = New System.Windows.Forms.ComboBox()
        Me.DAT_MINP_SUP1 = New System.Windows.Forms.TextBox()
        Me.LBL_INP_SUP1 = New System.Windows.Forms.Label()
        Me.LBL_MAXVEL_SUP1 = New System.Windows.Forms.Label()
        Me.LBL_Q_SUP1 = New System.Windows.Forms.Label()
        Me.LBL_EFF_SUP1 = New System.Windows.Forms.Label()
        Me.LBL_COMP_SUP1 = New System.Windows.Forms.Label()
        Me.LBL_OUTP_SUP1 = New System.Windows.Forms.Label()
        Me.LBL_QCOND_SUP1 = New System.Windows.Forms.Label()
        Me.LBL_TEMP_SUP1 = New System.Windows.Forms.Label()
        Me.LBL_ELEV_SUP1 = New System.Windows.Forms.Label()
        Me.LBL_MAXP_SUP1 = New System.Windows.Forms.Label()
        Me.LBL_EQN_SUP1 = New System.Windows.Forms.Label()
        Me.LBL_CALC_SUP1 = New System.Windows.Forms.Label()
        Me.LBL_MINP_SUP1 = New System.Windows.Forms.Label()
        Me.UNITS_PUS_SUP1 = New System.Windows.Forms.Label()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LINE_SUP1_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LINE_SUP1_2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_REG1 = New System.Windows.Forms.TabPage()
        Me.FRM_REG1 = New System.Windows.Forms.GroupBox()
        Me.CMD_BACK_REG1 = New System.Windows.Forms.Button()
        Me.CMD_NEXT_REG1 = New System.Windows.Forms.Button()
        Me.CMD_INFO_REG1 = New System.Windows.Forms.Button()
        Me.DAT_CFACT_REG1 = New System.Windows.Forms.TextBox()
        Me.OPT_NORM_REG1 = New System.Windows.Forms.RadioButton()
        Me.OPT_FAIL_REG1 = New System.Windows.Forms.RadioButton()
        Me.CMD_SEL_REG1 = New System.Windows.Forms.Button()
        Me.DAT_SETP_REG1 = New System.Windows.Forms.TextBox()
        Me.DAT_WFACT_REG1 = New System.Windows.Forms.TextBox()
        Me.DAT_LST_REG1 = New System.Windows.Forms.ComboBox()
        Me.DAT_Q_REG1 = New System.Windows.Forms.TextBox()
        Me.DAT_INP_REG1 = New System.Windows.Forms.TextBox()
        Me.DAT_OUTP_REG1 = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_PUS_REG1 = New System.Windows.Forms.ComboBox()
        Me.LBL_CFACT_REG1 = New System.Windows.Forms.Label()
        Me.LBL_OP_REG1 = New System.Windows.Forms.Label()
        Me.LBL_SETP_REG1 = New System.Windows.Forms.Label()
        Me.LBL_WFACT_REG1 = New System.Windows.Forms.Label()
        Me.LBL_STC_REG1 = New System.Windows.Forms.Label()
        Me.LBL_INP_REG1 = New System.Windows.Forms.Label()
        Me.LBL_Q_REG1 = New System.Windows.Forms.Label()
        Me.LBL_CALC_REG1 = New System.Windows.Forms.Label()
        Me.LBL_VLV_REG1 = New System.Windows.Forms.Label()
        Me.LBL_OUTP_REG1 = New System.Windows.Forms.Label()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LINE_REG1_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_REG1_2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LINE_REG1_3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_INT1 = New System.Windows.Forms.TabPage()
        Me.FRM_INT1 = New System.Windows.Forms.GroupBox()
        Me.CMD_BACK_INT1 = New System.Windows.Forms.Button()
        Me.CMD_NEXT_INT1 = New System.Windows.Forms.Button()
        Me.DAT_MAXVEL_INT1 = New System.Windows.Forms.TextBox()
        Me.COMP_INT1 = New System.Windows.Forms.ListBox()
        Me.CMD_ADD_INT1 = New System.Windows.Forms.Button()
        Me.CMD_DEL_INT1 = New System.Windows.Forms.Button()
        Me.CMD_INS_INT1 = New System.Windows.Forms.Button()
        Me.CMD_CLR_INT1 = New System.Windows.Forms.Button()
        Me.DAT_OUTP_INT1 = New System.Windows.Forms.TextBox()
        Me.DAT_INP_INT1 = New System.Windows.Forms.TextBox()
        Me.DAT_Q_INT1 = New System.Windows.Forms.TextBox()
        Me.DAT_LST_EQN_INT1 = New System.Windows.Forms.ComboBox()
        Me.DAT_EFF_INT1 = New System.Windows.Forms.TextBox()
        Me.LBL_MAXVEL_INT1 = New System.Windows.Forms.Label()
        Me.LBL_COMP_INT1 = New System.Windows.Forms.Label()
        Me.LBL_OUTP_INT1 = New System.Windows.Forms.Label()
        Me.LBL_INP_INT1 = New System.Windows.Forms.Label()
        Me.LBL_Q_INT1 = New System.Windows.Forms.Label()
        Me.LBL_CALC_INT1 = New System.Windows.Forms.Label()
        Me.LBL_QEQN_INT1 = New System.Windows.Forms.Label()
        Me.LBL_EFF_INT1 = New System.Windows.Forms.Label()
        Me.UNITS_EUS_INT1 = New System.Windows.Forms.Label()
        Me.ShapeContainer5 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LINE_INT1_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_RLF1 = New System.Windows.Forms.TabPage()
        Me.FRM_RLF1 = New System.Windows.Forms.GroupBox()
        Me.DAT_LST_NO_RLF1 = New System.Windows.Forms.ComboBox()
        Me.CMD_BACK_RLF1 = New System.Windows.Forms.Button()
        Me.CMD_NEXT_RLF1 = New System.Windows.Forms.Button()
        Me.CMD_INFO_RLF1 = New System.Windows.Forms.Button()
        Me.CMD_SEL_RLF1 = New System.Windows.Forms.Button()
        Me.UNIT_LST_AUS_RLF1 = New System.Windows.Forms.ComboBox()
        Me.DAT_FACTOR_RLF1 = New System.Windows.Forms.TextBox()
        Me.DAT_OP_RLF1 = New System.Windows.Forms.TextBox()
        Me.DAT_SETP_RLF1 = New System.Windows.Forms.TextBox()
        Me.DAT_INP_RLF1 = New System.Windows.Forms.TextBox()
        Me.DAT_Q_RLF1 = New System.Windows.Forms.TextBox()
        Me.DAT_LST_RLF1 = New System.Windows.Forms.ComboBox()
        Me.DAT_OUTP_RLF1 = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_PUS_RLF1 = New System.Windows.Forms.ComboBox()
        Me.DAT_BUILD_RLF1 = New System.Windows.Forms.TextBox()
        Me.LBL_BUILD_RLF1 = New System.Windows.Forms.Label()
        Me.LBL_FACT_RLF1 = New System.Windows.Forms.Label()
        Me.LBL_OP_RLF1 = New System.Windows.Forms.Label()
        Me.LBL_SETP_RLF1 = New System.Windows.Forms.Label()
        Me.LBL_VLV_RLF1 = New System.Windows.Forms.Label()
        Me.LBL_CALC_RLF1 = New System.Windows.Forms.Label()
        Me.LBL_Q_RLF1 = New System.Windows.Forms.Label()
        Me.LBL_INP_RLF1 = New System.Windows.Forms.Label()
        Me.LBL_STC_RLF1 = New System.Windows.Forms.Label()
        Me.LBL_OUTP_RLF1 = New System.Windows.Forms.Label()
        Me.LBL_NO_RLF1 = New System.Windows.Forms.Label()
        Me.UNITS_BUILD_RLF1 = New System.Windows.Forms.Label()
        Me.ShapeContainer6 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LN_RLF1_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_RLF1_2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_STK1 = New System.Windows.Forms.TabPage()
        Me.FRM_STK1 = New System.Windows.Forms.GroupBox()
        Me.CMD_BACK_STK1 = New System.Windows.Forms.Button()
        Me.CMD_NEXT_STK1 = New System.Windows.Forms.Button()
        Me.DAT_QOUTP_STK1 = New System.Windows.Forms.TextBox()
        Me.CK_ATMP_STK1 = New System.Windows.Forms.CheckBox()
        Me.DAT_LST_EQN_STK1 = New System.Windows.Forms.ComboBox()
        Me.COMP_STK1 = New System.Windows.Forms.ListBox()
        Me.CMD_ADD_STK1 = New System.Windows.Forms.Button()
        Me.CMD_DEL_STK1 = New System.Windows.Forms.Button()
        Me.CMD_INS_STK1 = New System.Windows.Forms.Button()
        Me.CMD_CLR_STK1 = New System.Windows.Forms.Button()
        Me.DAT_MAXVEL_STK1 = New System.Windows.Forms.TextBox()
        Me.DAT_INP_STK1 = New System.Windows.Forms.TextBox()
        Me.DAT_Q_STK1 = New System.Windows.Forms.TextBox()
        Me.DAT_EFF_STK1 = New System.Windows.Forms.TextBox()
        Me.DAT_OUTP_STK1 = New System.Windows.Forms.TextBox()
        Me.LBL_CALC_STK1 = New System.Windows.Forms.Label()
        Me.LBL_Q_OUTP_STK1 = New System.Windows.Forms.Label()
        Me.UNITS_PUS_STK1 = New System.Windows.Forms.Label()
        Me.LBL_EQN_STK1 = New System.Windows.Forms.Label()
        Me.LBL_COMP_STK1 = New System.Windows.Forms.Label()
        Me.LBL_MAXVEL_STK1 = New System.Windows.Forms.Label()
        Me.LBL_INP_STK1 = New System.Windows.Forms.Label()
        Me.LBL_Q_STK1 = New System.Windows.Forms.Label()
        Me.LBL_QCOND_STK1 = New System.Windows.Forms.Label()
        Me.LBL_EFF_STK1 = New System.Windows.Forms.Label()
        Me.UNITS_EUS_STK1 = New System.Windows.Forms.Label()
        Me.LBL_OUTP_STK1 = New System.Windows.Forms.Label()
        Me.ShapeContainer7 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LINE_STK1_2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LINE_STK1_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_STAGE2 = New System.Windows.Forms.TabPage()
        Me.TB_BOTTOM2 = New System.Windows.Forms.TabControl()
        Me.TB_SUP2 = New System.Windows.Forms.TabPage()
        Me.FRM_SUP2 = New System.Windows.Forms.GroupBox()
        Me.CMD_BACK_SUP2 = New System.Windows.Forms.Button()
        Me.CMD_NEXT_SUP2 = New System.Windows.Forms.Button()
        Me.DAT_OUTP_SUP2 = New System.Windows.Forms.TextBox()
        Me.COMP_SUP2 = New System.Windows.Forms.ListBox()
        Me.CMD_ADD_SUP2 = New System.Windows.Forms.Button()
        Me.CMD_DEL_SUP2 = New System.Windows.Forms.Button()
        Me.CMD_INS_SUP2 = New System.Windows.Forms.Button()
        Me.CMD_CLR_SUP2 = New System.Windows.Forms.Button()
        Me.DAT_Q_SUP2 = New System.Windows.Forms.TextBox()
        Me.DAT_MAXVEL_SUP2 = New System.Windows.Forms.TextBox()
        Me.DAT_INP_SUP2 = New System.Windows.Forms.TextBox()
        Me.LBL_CALC_SUP2 = New System.Windows.Forms.Label()
        Me.LBL_OUTP_SUP2 = New System.Windows.Forms.Label()
        Me.LBL_COMP_SUP2 = New System.Windows.Forms.Label()
        Me.LBL_Q_SUP2 = New System.Windows.Forms.Label()
        Me.LBL_MAXVEL_SUP2 = New System.Windows.Forms.Label()
        Me.LBL_INP_SUP2 = New System.Windows.Forms.Label()
        Me.ShapeContainer8 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LINE_SUP2_2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LINE_SUP2_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_REG2 = New System.Windows.Forms.TabPage()
        Me.FRM_REG2 = New System.Windows.Forms.GroupBox()
        Me.CMD_BACK_REG2 = New System.Windows.Forms.Button()
        Me.CMD_NEXT_REG2 = New System.Windows.Forms.Button()
        Me.CMD_INFO_REG2 = New System.Windows.Forms.Button()
        Me.DAT_CFACT_REG2 = New System.Windows.Forms.TextBox()
        Me.OPT_NORM_REG2 = New System.Windows.Forms.RadioButton()
        Me.OPT_FAIL_REG2 = New System.Windows.Forms.RadioButton()
        Me.CMD_SEL_REG2 = New System.Windows.Forms.Button()
        Me.DAT_SETP_REG2 = New System.Windows.Forms.TextBox()
        Me.DAT_WFACT_REG2 = New System.Windows.Forms.TextBox()
        Me.DAT_LST_REG2 = New System.Windows.Forms.ComboBox()
        Me.DAT_Q_REG2 = New System.Windows.Forms.TextBox()
        Me.DAT_INP_REG2 = New System.Windows.Forms.TextBox()
        Me.DAT_OUTP_REG2 = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_PUS_REG2 = New System.Windows.Forms.ComboBox()
        Me.LBL_CFACT_REG2 = New System.Windows.Forms.Label()
        Me.LBL_OP_REG2 = New System.Windows.Forms.Label()
        Me.LBL_SETP_REG2 = New System.Windows.Forms.Label()
        Me.LBL_WFACT_REG2 = New System.Windows.Forms.Label()
        Me.LBL_STC_REG2 = New System.Windows.Forms.Label()
        Me.LBL_INP_REG2 = New System.Windows.Forms.Label()
        Me.LBL_Q_REG2 = New System.Windows.Forms.Label()
        Me.LBL_CALC_REG2 = New System.Windows.Forms.Label()
        Me.LBL_VLV_REG2 = New System.Windows.Forms.Label()
        Me.LBL_OUTP_REG2 = New System.Windows.Forms.Label()
        Me.ShapeContainer9 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LINE_REG2_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_REG2_2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LINE_REG2_3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_INT2 = New System.Windows.Forms.TabPage()
        Me.FRM_INT2 = New System.Windows.Forms.GroupBox()
        Me.CMD_BACK_INT2 = New System.Windows.Forms.Button()
        Me.CMD_NEXT_INT2 = New System.Windows.Forms.Button()
        Me.DAT_LST_EQN_INT2 = New System.Windows.Forms.ComboBox()
        Me.DAT_MAXVEL_INT2 = New System.Windows.Forms.TextBox()
        Me.COMP_INT2 = New System.Windows.Forms.ListBox()
        Me.CMD_ADD_INT2 = New System.Windows.Forms.Button()
        Me.CMD_DEL_INT2 = New System.Windows.Forms.Button()
        Me.CMD_INS_INT2 = New System.Windows.Forms.Button()
        Me.CMD_CLR_INT2 = New System.Windows.Forms.Button()
        Me.DAT_OUTP_INT2 = New System.Windows.Forms.TextBox()
        Me.DAT_INP_INT2 = New System.Windows.Forms.TextBox()
        Me.DAT_Q_INT2 = New System.Windows.Forms.TextBox()
        Me.DAT_EFF_INT2 = New System.Windows.Forms.TextBox()
        Me.LBL_EQN_INT2 = New System.Windows.Forms.Label()
        Me.LBL_MAXVEL_INT2 = New System.Windows.Forms.Label()
        Me.LBL_COMP_INT2 = New System.Windows.Forms.Label()
        Me.LBL_OUTP_INT2 = New System.Windows.Forms.Label()
        Me.LBL_INP_INT2 = New System.Windows.Forms.Label()
        Me.LBL_Q_INT2 = New System.Windows.Forms.Label()
        Me.LBL_CALC_INT2 = New System.Windows.Forms.Label()
        Me.LBL_EFF_INT2 = New System.Windows.Forms.Label()
        Me.UNITS_EFF_INT2 = New System.Windows.Forms.Label()
        Me.ShapeContainer10 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LINE_INT2_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LINE_INT2_2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_RLF2 = New System.Windows.Forms.TabPage()
        Me.FRM_RLF2 = New System.Windows.Forms.GroupBox()
        Me.DAT_LST_NO_RLF2 = New System.Windows.Forms.ComboBox()
        Me.CMD_BACK_RLF2 = New System.Windows.Forms.Button()
        Me.CMD_NEXT_RLF2 = New System.Windows.Forms.Button()
        Me.CMD_INFO_RLF2 = New System.Windows.Forms.Button()
        Me.CMD_SEL_RLF2 = New System.Windows.Forms.Button()
        Me.UNIT_LST_AUS_RLF2 = New System.Windows.Forms.ComboBox()
        Me.DAT_FACT_RLF2 = New System.Windows.Forms.TextBox()
        Me.DAT_OP_RLF2 = New System.Windows.Forms.TextBox()
        Me.DAT_SETP_RLF2 = New System.Windows.Forms.TextBox()
        Me.DAT_INP_RLF2 = New System.Windows.Forms.TextBox()
        Me.DAT_Q_RLF2 = New System.Windows.Forms.TextBox()
        Me.DAT_LST_RLF2 = New System.Windows.Forms.ComboBox()
        Me.DAT_OUTP_RLF2 = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_PUS_RLF2 = New System.Windows.Forms.ComboBox()
        Me.DAT_BUILD_RLF2 = New System.Windows.Forms.TextBox()
        Me.LBL_BUILD_RLF2 = New System.Windows.Forms.Label()
        Me.LBL_FACTOR_RLF2 = New System.Windows.Forms.Label()
        Me.LBL_OP_RLF2 = New System.Windows.Forms.Label()
        Me.LBL_SETP_RLF2 = New System.Windows.Forms.Label()
        Me.LBL_VLV_RLF2 = New System.Windows.Forms.Label()
        Me.LBL_CALC_RLF2 = New System.Windows.Forms.Label()
        Me.LBL_Q_RLF2 = New System.Windows.Forms.Label()
        Me.LBL_INP_RLF2 = New System.Windows.Forms.Label()
        Me.LBL_STC_RLF2 = New System.Windows.Forms.Label()
        Me.LBL_OUTP_RLF2 = New System.Windows.Forms.Label()
        Me.LBL_NO_RLF2 = New System.Windows.Forms.Label()
        Me.UNITS_BUILD_RLF2 = New System.Windows.Forms.Label()
        Me.ShapeContainer11 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LN_RLF2_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_RLF2_2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_STK2 = New System.Windows.Forms.TabPage()
        Me.FRM_STK2 = New System.Windows.Forms.GroupBox()
        Me.CMD_BACK_STK2 = New System.Windows.Forms.Button()
        Me.CMD_NEXT_STK2 = New System.Windows.Forms.Button()
        Me.DAT_Q_STK2 = New System.Windows.Forms.TextBox()
        Me.DAT_INP_STK2 = New System.Windows.Forms.TextBox()
        Me.DAT_MAXVEL_STK2 = New System.Windows.Forms.TextBox()
        Me.CMD_CLR_STK2 = New System.Windows.Forms.Button()
        Me.CMD_INS_STK2 = New System.Windows.Forms.Button()
        Me.CMD_DEL_STK2 = New System.Windows.Forms.Button()
        Me.CMD_ADD_STK2 = New System.Windows.Forms.Button()
        Me.COMP_STK2 = New System.Windows.Forms.ListBox()
        Me.CK_ATMP_STK2 = New System.Windows.Forms.CheckBox()
        Me.DAT_QOUTP_STK2 = New System.Windows.Forms.TextBox()
        Me.DAT_OUTP_STK2 = New System.Windows.Forms.TextBox()
        Me.LBL_QCOND_STK2 = New System.Windows.Forms.Label()
        Me.LBL_Q_STK2 = New System.Windows.Forms.Label()
        Me.LBL_INP_STK2 = New System.Windows.Forms.Label()
        Me.LBL_MAXVEL_STK2 = New System.Windows.Forms.Label()
        Me.LBL_COMP_STK2 = New System.Windows.Forms.Label()
        Me.UNITS_PUS_STK2 = New System.Windows.Forms.Label()
        Me.LBL_QOUTP_STK2 = New System.Windows.Forms.Label()
        Me.LBL_CALC_STK2 = New System.Windows.Forms.Label()
        Me.LBL_OUTP_STK2 = New System.Windows.Forms.Label()
        Me.ShapeContainer12 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LINE_STK2_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LINE_STK2_2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_OUTLET = New System.Windows.Forms.TabPage()
        Me.FRM_OUTLET = New System.Windows.Forms.GroupBox()
        Me.CMD_BACK_OUT = New System.Windows.Forms.Button()
        Me.CMD_NEXT_OUT = New System.Windows.Forms.Button()
        Me.DAT_MAXVEL_DOWN = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_QUS = New System.Windows.Forms.ComboBox()
        Me.DAT_MINQ_DOWN = New System.Windows.Forms.TextBox()
        Me.DAT_MAXQ_DOWN = New System.Windows.Forms.TextBox()
        Me.COMP_OUTLET = New System.Windows.Forms.ListBox()
        Me.CMD_ADD_OUT = New System.Windows.Forms.Button()
        Me.CMD_DEL_OUT = New System.Windows.Forms.Button()
        Me.CMD_INS_OUT = New System.Windows.Forms.Button()
        Me.CMD_CLR_OUT = New System.Windows.Forms.Button()
        Me.DAT_Q_DOWN = New System.Windows.Forms.TextBox()
        Me.DAT_INP_DOWN = New System.Windows.Forms.TextBox()
        Me.DAT_OUTP_DOWN = New System.Windows.Forms.TextBox()
        Me.LBL_MAXVEL_DOWN = New System.Windows.Forms.Label()
        Me.LBL_MAXQ_DOWN = New System.Windows.Forms.Label()
        Me.LBL_DOWNQ = New System.Windows.Forms.Label()
        Me.LBL_MINQ_DOWN = New System.Windows.Forms.Label()
        Me.UNITS_QUS_OUT = New System.Windows.Forms.Label()
        Me.LBL_COMP_OUT = New System.Windows.Forms.Label()
        Me.LBL_OUTP_DOWN = New System.Windows.Forms.Label()
        Me.LBL_INP_DOWN = New System.Windows.Forms.Label()
        Me.LBL_Q_DOWN = New System.Windows.Forms.Label()
        Me.LBL_CALC_OUT = New System.Windows.Forms.Label()
        Me.ShapeContainer13 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LINE_OUT2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LINE_OUT1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_CMPL = New System.Windows.Forms.TabPage()
        Me.FRM_QCOMP = New System.Windows.Forms.GroupBox()
        Me.DAT_REG1 = New System.Windows.Forms.TextBox()
        Me.DAT_RLFV1 = New System.Windows.Forms.TextBox()
        Me.DAT_RLFV2 = New System.Windows.Forms.TextBox()
        Me.DAT_REG2 = New System.Windows.Forms.TextBox()
        Me.LBL_REG1 = New System.Windows.Forms.Label()
        Me.LBL_RLFV1 = New System.Windows.Forms.Label()
        Me.LBL_RLFV2 = New System.Windows.Forms.Label()
        Me.LBL_REG2 = New System.Windows.Forms.Label()
        Me.FRM_PCOMP = New System.Windows.Forms.GroupBox()
        Me.LST_CODE = New System.Windows.Forms.ComboBox()
        Me.LBL_CODE = New System.Windows.Forms.Label()
        Me.CMD_BACK_COMP = New System.Windows.Forms.Button()
        Me.CMD_NEXT_COMP = New System.Windows.Forms.Button()
        Me.DAT_OUT_MAOP = New System.Windows.Forms.TextBox()
        Me.DAT_OUT_MAXC = New System.Windows.Forms.TextBox()
        Me.DAT_OUT_MAXA = New System.Windows.Forms.TextBox()
        Me.DAT_OUTLET = New System.Windows.Forms.TextBox()
        Me.DAT_UP2_MAOP = New System.Windows.Forms.TextBox()
        Me.DAT_INT2_MAOP = New System.Windows.Forms.TextBox()
        Me.DAT_UP2_MAXC = New System.Windows.Forms.TextBox()
        Me.DAT_INT2_MAXC = New System.Windows.Forms.TextBox()
        Me.DAT_UP2_MAXA = New System.Windows.Forms.TextBox()
        Me.DAT_INT2_MAXA = New System.Windows.Forms.TextBox()
        Me.DAT_INT2 = New System.Windows.Forms.TextBox()
        Me.DAT_UP_SUP2 = New System.Windows.Forms.TextBox()
        Me.DAT_UP1_MAOP = New System.Windows.Forms.TextBox()
        Me.DAT_INT1_MAOP = New System.Windows.Forms.TextBox()
        Me.DAT_UP1_MAXC = New System.Windows.Forms.TextBox()
        Me.DAT_INT1_MAXC = New System.Windows.Forms.TextBox()
        Me.DAT_UP1_MAXA = New System.Windows.Forms.TextBox()
        Me.DAT_INT1_MAXA = New System.Windows.Forms.TextBox()
        Me.DAT_INT1 = New System.Windows.Forms.TextBox()
        Me.DAT_UP_SUP1 = New System.Windows.Forms.TextBox()
        Me.UNITS_5 = New System.Windows.Forms.Label()
        Me.UNITS_4 = New System.Windows.Forms.Label()
        Me.LBL_OUTLET = New System.Windows.Forms.Label()
        Me.LBL_INT2 = New System.Windows.Forms.Label()
        Me.LBL_UP_SUP2 = New System.Windows.Forms.Label()
        Me.LBL_PER_MAOP = New System.Windows.Forms.Label()
        Me.UNITS_3 = New System.Windows.Forms.Label()
        Me.LBL_MAX_CALC = New System.Windows.Forms.Label()
        Me.LBL_MAX_ALLOW = New System.Windows.Forms.Label()
        Me.UNITS_2 = New System.Windows.Forms.Label()
        Me.LBL_INT1 = New System.Windows.Forms.Label()
        Me.LBL_UP_SUP1 = New System.Windows.Forms.Label()
        Me.UNITS_1 = New System.Windows.Forms.Label()
        Me.LBL_MAOP = New System.Windows.Forms.Label()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LN_STK2_GRAY = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_STK1_GRAY = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_OUT_GRAY = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_INT2_GRAY = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_SUP2_GRAY = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_INT1_GRAY = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_SUP1_GRAY = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_OUTLET = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_INT2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_SUPPLY2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_INT1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_SUPPLY1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_STACK1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_STACK2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TMR_1 = New System.Windows.Forms.Timer(Me.components)
        Me.TMR_0 = New System.Windows.Forms.Timer(Me.components)
        Me.FRM_SCHE = New System.Windows.Forms.GroupBox()
        Me.IMG_RLF2_GRAY = New System.Windows.Forms.PictureBox()
        Me.IMG_RLF1_GRAY = New System.Windows.Forms.PictureBox()
        Me.IMG_REG2_GRAY = New System.Windows.Forms.PictureBox()
        Me.IMG_REG1_GRAY = New System.Windows.Forms.PictureBox()
        Me.ShapeContainer14 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.IMG_RLF2_OPEN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_RLF1_OPEN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_REG2_FAIL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_REG1_FAIL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_REG1_NORM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_RLF1_NORM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_RLF2_NORM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_REG2_NORM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TB_TOP.SuspendLayout()
        Me.TB_GENERAL.SuspendLayout()
        Me.FRM_GEN.SuspendLayout()
        Me.TB_STAGE1.SuspendLayout()
        Me.TB_BOTTOM1.SuspendLayout()
        Me.TB_SUP1.SuspendLayout()
        Me.FRM_SUP1.SuspendLayout()
        Me.TB_REG1.SuspendLayout()
        Me.FRM_REG1.SuspendLayout()
        Me.TB_INT1.SuspendLayout()
        Me.FRM_INT1.SuspendLayout()
        Me.TB_RLF1.SuspendLayout()
        Me.FRM_RLF1.SuspendLayout()
        Me.TB_STK1.SuspendLayout()
        Me.FRM_STK1.SuspendLayout()
        Me.TB_STAGE2.SuspendLayout()
        Me.TB_BOTTOM2.SuspendLayout()
        Me.TB_SUP2.SuspendLayout()
        Me.FRM_SUP2.SuspendLayout()
        Me.TB_REG2.SuspendLayout()
        Me.FRM_REG2.SuspendLayout()
        Me.TB_INT2.SuspendLayout()
        Me.FRM_INT2.SuspendLayout()
        Me.TB_RLF2.SuspendLayout()
        Me.FRM_RLF2.SuspendLayout()
        Me.TB_STK2.SuspendLayout()
        Me.FRM_STK2.SuspendLayout()
        Me.TB_OUTLET.SuspendLayout()
        Me.FRM_OUTLET.SuspendLayout()
        Me.TB_CMPL.SuspendLayout()
        Me.FRM_QCOMP.SuspendLayout()
        Me.FRM_PCOMP.SuspendLayout()
        Me.FRM_SCHE.SuspendLayout()
        CType(Me.IMG_RLF2_GRAY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_RLF1_GRAY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_REG2_GRAY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_REG1_GRAY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(425, 507)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(135, 25)
        Me.CMD_HELP.TabIndex = 16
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 535)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(135, 25)
        Me.CMD_CANCEL.TabIndex = 18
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
        Me.CMD_CLEAR.Location = New System.Drawing.Point(286, 507)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(135, 25)
        Me.CMD_CLEAR.TabIndex = 15
        Me.CMD_CLEAR.Text = "Clea&r"
        Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
        Me.CMD_CLEAR.UseVisualStyleBackColor = False
        '
        'CMD_PRINT
        '
        Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PRINT.Location = New System.Drawing.Point(425, 535)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(135, 25)
        Me.CMD_PRINT.TabIndex = 21
        Me.CMD_PRINT.Text = "&Print"
        Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print The Current Data & Results")
        Me.CMD_PRINT.UseVisualStyleBackColor = False
        '
        'CMD_NOTE
        '
        Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NOTE.Location = New System.Drawing.Point(564, 507)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(133, 25)
        Me.CMD_NOTE.TabIndex = 17
        Me.CMD_NOTE.Text = "No&tes"
        Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
        Me.CMD_NOTE.UseVisualStyleBackColor = False
        '
        'CMD_CLOSE
        '
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(564, 535)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(104, 25)
        Me.CMD_CLOSE.TabIndex = 22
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(286, 535)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(135, 25)
        Me.CMD_SAVE.TabIndex = 20
        Me.CMD_SAVE.Text = "&Save"
        Me.TT.SetToolTip(Me.CMD_SAVE, "Click To Save The Current Data To A File")
        Me.CMD_SAVE.UseVisualStyleBackColor = False
        '
        'CMD_CALC
        '
        Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 507)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(135, 25)
        Me.CMD_CALC.TabIndex = 13
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        '
        'CMD_BASE
        '
        Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BASE.Location = New System.Drawing.Point(147, 507)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(135, 25)
        Me.CMD_BASE.TabIndex = 14
        Me.CMD_BASE.Text = "&Base Conditions"
        Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
        Me.CMD_BASE.UseVisualStyleBackColor = False
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(147, 535)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(135, 25)
        Me.CMD_OPEN.TabIndex = 19
        Me.CMD_OPEN.Text = "&Open"
        Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
        Me.CMD_OPEN.UseVisualStyleBackColor = False
        '
        'IMG_RLF2_OPEN
        '
        Me.IMG_RLF2_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_RLF2_OPEN.Image = CType(resources.GetObject("IMG_RLF2_OPEN.Image"), System.Drawing.Image)
        Me.IMG_RLF2_OPEN.Location = New System.Drawing.Point(476, 60)
        Me.IMG_RLF2_OPEN.Name = "IMG_RLF2_OPEN"
        Me.IMG_RLF2_OPEN.Size = New System.Drawing.Size(32, 32)
        Me.IMG_RLF2_OPEN.TabIndex = 0
        Me.IMG_RLF2_OPEN.TabStop = False
        Me.TT.SetToolTip(Me.IMG_RLF2_OPEN, "Click To Display The Associated Data")
        '
        'IMG_RLF1_OPEN
        '
        Me.IMG_RLF1_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_RLF1_OPEN.Image = CType(resources.GetObject("IMG_RLF1_OPEN.Image"), System.Drawing.Image)
        Me.IMG_RLF1_OPEN.Location = New System.Drawing.Point(224, 60)
        Me.IMG_RLF1_OPEN.Name = "IMG_RLF1_OPEN"
        Me.IMG_RLF1_OPEN.Size = New System.Drawing.Size(32, 32)
        Me.IMG_RLF1_OPEN.TabIndex = 1
        Me.IMG_RLF1_OPEN.TabStop = False
        Me.TT.SetToolTip(Me.IMG_RLF1_OPEN, "Click To Display The Associated Data")
        '
        'IMG_REG2_FAIL
        '
        Me.IMG_REG2_FAIL.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_REG2_FAIL.Image = CType(resources.GetObject("IMG_REG2_FAIL.Image"), System.Drawing.Image)
        Me.IMG_REG2_FAIL.Location = New System.Drawing.Point(392, 80)
        Me.IMG_REG2_FAIL.Name = "IMG_REG2_FAIL"
        Me.IMG_REG2_FAIL.Size = New System.Drawing.Size(32, 32)
        Me.IMG_REG2_FAIL.TabIndex = 2
        Me.IMG_REG2_FAIL.TabStop = False
        Me.TT.SetToolTip(Me.IMG_REG2_FAIL, "Click To Display The Associated Data")
        '
        'IMG_REG1_FAIL
        '
        Me.IMG_REG1_FAIL.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_REG1_FAIL.Image = CType(resources.GetObject("IMG_REG1_FAIL.Image"), System.Drawing.Image)
        Me.IMG_REG1_FAIL.Location = New System.Drawing.Point(136, 80)
        Me.IMG_REG1_FAIL.Name = "IMG_REG1_FAIL"
        Me.IMG_REG1_FAIL.Size = New System.Drawing.Size(32, 32)
        Me.IMG_REG1_FAIL.TabIndex = 3
        Me.IMG_REG1_FAIL.TabStop = False
        Me.TT.SetToolTip(Me.IMG_REG1_FAIL, "Click To Display The Associated Data")
        '
        'LBL_SCH_OUT
        '
        Me.LBL_SCH_OUT.AutoSize = True
        Me.LBL_SCH_OUT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SCH_OUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SCH_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SCH_OUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_SCH_OUT.Location = New System.Drawing.Point(524, 80)
        Me.LBL_SCH_OUT.Name = "LBL_SCH_OUT"
        Me.LBL_SCH_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SCH_OUT.Size = New System.Drawing.Size(44, 14)
        Me.LBL_SCH_OUT.TabIndex = 7
        Me.LBL_SCH_OUT.Text = "Outlet..."
        Me.TT.SetToolTip(Me.LBL_SCH_OUT, "Click To Display The Associated Data")
        '
        'LBL_SCH_INT1
        '
        Me.LBL_SCH_INT1.AutoSize = True
        Me.LBL_SCH_INT1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SCH_INT1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SCH_INT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SCH_INT1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_SCH_INT1.Location = New System.Drawing.Point(180, 108)
        Me.LBL_SCH_INT1.Name = "LBL_SCH_INT1"
        Me.LBL_SCH_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SCH_INT1.Size = New System.Drawing.Size(80, 14)
        Me.LBL_SCH_INT1.TabIndex = 8
        Me.LBL_SCH_INT1.Text = "Intermediate 1..."
        Me.TT.SetToolTip(Me.LBL_SCH_INT1, "Click To Display The Associated Data")
        '
        'LBL_SCH_INT2
        '
        Me.LBL_SCH_INT2.AutoSize = True
        Me.LBL_SCH_INT2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SCH_INT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SCH_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SCH_INT2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_SCH_INT2.Location = New System.Drawing.Point(436, 108)
        Me.LBL_SCH_INT2.Name = "LBL_SCH_INT2"
        Me.LBL_SCH_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SCH_INT2.Size = New System.Drawing.Size(83, 14)
        Me.LBL_SCH_INT2.TabIndex = 9
        Me.LBL_SCH_INT2.Text = "Intermediate 2..."
        Me.TT.SetToolTip(Me.LBL_SCH_INT2, "Click To Display The Associated Data")
        '
        'LBL_SCH_SUP1
        '
        Me.LBL_SCH_SUP1.AutoSize = True
        Me.LBL_SCH_SUP1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SCH_SUP1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SCH_SUP1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SCH_SUP1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_SCH_SUP1.Location = New System.Drawing.Point(16, 84)
        Me.LBL_SCH_SUP1.Name = "LBL_SCH_SUP1"
        Me.LBL_SCH_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SCH_SUP1.Size = New System.Drawing.Size(58, 14)
        Me.LBL_SCH_SUP1.TabIndex = 5
        Me.LBL_SCH_SUP1.Text = "Supply 1..."
        Me.TT.SetToolTip(Me.LBL_SCH_SUP1, "Click To Display The Associated Data")
        '
        'LBL_SCH_REG1
        '
        Me.LBL_SCH_REG1.AutoSize = True
        Me.LBL_SCH_REG1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SCH_REG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SCH_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SCH_REG1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_SCH_REG1.Location = New System.Drawing.Point(100, 120)
        Me.LBL_SCH_REG1.Name = "LBL_SCH_REG1"
        Me.LBL_SCH_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SCH_REG1.Size = New System.Drawing.Size(98, 14)
        Me.LBL_SCH_REG1.TabIndex = 10
        Me.LBL_SCH_REG1.Text = "1st Cut Regulator..."
        Me.TT.SetToolTip(Me.LBL_SCH_REG1, "Click To Display The Associated Data")
        '
        'IMG_REG1_NORM
        '
        Me.IMG_REG1_NORM.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_REG1_NORM.Image = CType(resources.GetObject("IMG_REG1_NORM.Image"), System.Drawing.Image)
        Me.IMG_REG1_NORM.Location = New System.Drawing.Point(136, 80)
        Me.IMG_REG1_NORM.Name = "IMG_REG1_NORM"
        Me.IMG_REG1_NORM.Size = New System.Drawing.Size(32, 32)
        Me.IMG_REG1_NORM.TabIndex = 156
        Me.IMG_REG1_NORM.TabStop = False
        Me.TT.SetToolTip(Me.IMG_REG1_NORM, "Click To Display The Associated Data")
        '
        'IMG_RLF1_NORM
        '
        Me.IMG_RLF1_NORM.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_RLF1_NORM.Image = CType(resources.GetObject("IMG_RLF1_NORM.Image"), System.Drawing.Image)
        Me.IMG_RLF1_NORM.Location = New System.Drawing.Point(224, 60)
        Me.IMG_RLF1_NORM.Name = "IMG_RLF1_NORM"
        Me.IMG_RLF1_NORM.Size = New System.Drawing.Size(32, 32)
        Me.IMG_RLF1_NORM.TabIndex = 157
        Me.IMG_RLF1_NORM.TabStop = False
        Me.TT.SetToolTip(Me.IMG_RLF1_NORM, "Click To Display The Associated Data")
        '
        'LBL_SCH_RLF1
        '
        Me.LBL_SCH_RLF1.AutoSize = True
        Me.LBL_SCH_RLF1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SCH_RLF1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SCH_RLF1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SCH_RLF1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_SCH_RLF1.Location = New System.Drawing.Point(260, 60)
        Me.LBL_SCH_RLF1.Name = "LBL_SCH_RLF1"
        Me.LBL_SCH_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SCH_RLF1.Size = New System.Drawing.Size(52, 14)
        Me.LBL_SCH_RLF1.TabIndex = 3
        Me.LBL_SCH_RLF1.Text = "Relief Valve 1..."
        Me.TT.SetToolTip(Me.LBL_SCH_RLF1, "Click To Display The Associated Data")
        '
        'LBL_SCH_STK1
        '
        Me.LBL_SCH_STK1.AutoSize = True
        Me.LBL_SCH_STK1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SCH_STK1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SCH_STK1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SCH_STK1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_SCH_STK1.Location = New System.Drawing.Point(260, 16)
        Me.LBL_SCH_STK1.Name = "LBL_SCH_STK1"
        Me.LBL_SCH_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SCH_STK1.Size = New System.Drawing.Size(52, 14)
        Me.LBL_SCH_STK1.TabIndex = 1
        Me.LBL_SCH_STK1.Text = "Stack 1..."
        Me.TT.SetToolTip(Me.LBL_SCH_STK1, "Click To Display The Associated Data")
        '
        'LBL_SCH_STK2
        '
        Me.LBL_SCH_STK2.AutoSize = True
        Me.LBL_SCH_STK2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SCH_STK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SCH_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SCH_STK2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_SCH_STK2.Location = New System.Drawing.Point(512, 16)
        Me.LBL_SCH_STK2.Name = "LBL_SCH_STK2"
        Me.LBL_SCH_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SCH_STK2.Size = New System.Drawing.Size(52, 14)
        Me.LBL_SCH_STK2.TabIndex = 2
        Me.LBL_SCH_STK2.Text = "Stack 2..."
        Me.TT.SetToolTip(Me.LBL_SCH_STK2, "Click To Display The Associated Data")
        '
        'LBL_SCH_RLF2
        '
        Me.LBL_SCH_RLF2.AutoSize = True
        Me.LBL_SCH_RLF2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SCH_RLF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SCH_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SCH_RLF2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_SCH_RLF2.Location = New System.Drawing.Point(512, 56)
        Me.LBL_SCH_RLF2.Name = "LBL_SCH_RLF2"
        Me.LBL_SCH_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SCH_RLF2.Size = New System.Drawing.Size(52, 14)
        Me.LBL_SCH_RLF2.TabIndex = 4
        Me.LBL_SCH_RLF2.Text = "Relief Valve 2..."
        Me.TT.SetToolTip(Me.LBL_SCH_RLF2, "Click To Display The Associated Data")
        '
        'IMG_RLF2_NORM
        '
        Me.IMG_RLF2_NORM.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_RLF2_NORM.Image = CType(resources.GetObject("IMG_RLF2_NORM.Image"), System.Drawing.Image)
        Me.IMG_RLF2_NORM.Location = New System.Drawing.Point(476, 60)
        Me.IMG_RLF2_NORM.Name = "IMG_RLF2_NORM"
        Me.IMG_RLF2_NORM.Size = New System.Drawing.Size(32, 32)
        Me.IMG_RLF2_NORM.TabIndex = 158
        Me.IMG_RLF2_NORM.TabStop = False
        Me.TT.SetToolTip(Me.IMG_RLF2_NORM, "Click To Display The Associated Data")
        '
        'IMG_REG2_NORM
        '
        Me.IMG_REG2_NORM.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_REG2_NORM.Image = CType(resources.GetObject("IMG_REG2_NORM.Image"), System.Drawing.Image)
        Me.IMG_REG2_NORM.Location = New System.Drawing.Point(392, 80)
        Me.IMG_REG2_NORM.Name = "IMG_REG2_NORM"
        Me.IMG_REG2_NORM.Size = New System.Drawing.Size(32, 32)
        Me.IMG_REG2_NORM.TabIndex = 159
        Me.IMG_REG2_NORM.TabStop = False
        Me.TT.SetToolTip(Me.IMG_REG2_NORM, "Click To Display The Associated Data")
        '
        'LBL_SCH_REG2
        '
        Me.LBL_SCH_REG2.AutoSize = True
        Me.LBL_SCH_REG2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SCH_REG2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SCH_REG2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SCH_REG2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_SCH_REG2.Location = New System.Drawing.Point(352, 120)
        Me.LBL_SCH_REG2.Name = "LBL_SCH_REG2"
        Me.LBL_SCH_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SCH_REG2.Size = New System.Drawing.Size(101, 14)
        Me.LBL_SCH_REG2.TabIndex = 11
        Me.LBL_SCH_REG2.Text = "2nd Cut Regulator..."
        Me.TT.SetToolTip(Me.LBL_SCH_REG2, "Click To Display The Associated Data")
        '
        'LBL_SCH_SUP2
        '
        Me.LBL_SCH_SUP2.AutoSize = True
        Me.LBL_SCH_SUP2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SCH_SUP2.Cursor = System.Windows.Forms.Cursors.Default
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
    End Sub

End Class
