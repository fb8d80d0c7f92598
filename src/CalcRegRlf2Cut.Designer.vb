Partial Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

    Public WithEvents DAT_LOC As System.Windows.Forms.TextBox
    Public WithEvents DAT_REV_DATE As System.Windows.Forms.TextBox
    Public WithEvents DAT_NEXT_REV As System.Windows.Forms.TextBox
    Public WithEvents DAT_REV_BY As System.Windows.Forms.TextBox
    Public WithEvents CMD_REV_DATE As System.Windows.Forms.Button
    Public WithEvents LBL_PREV_REV As System.Windows.Forms.Label
    Public WithEvents LBL_NEXT_REV As System.Windows.Forms.Label
    Public WithEvents LBL_STA_ID As System.Windows.Forms.Label
    Public WithEvents LBL_DIST_ID As System.Windows.Forms.Label
    Public WithEvents LBL_LEGAL As System.Windows.Forms.Label
    Public WithEvents LBL_STA_DESC As System.Windows.Forms.Label
    Public WithEvents LBL_LOC As System.Windows.Forms.Label
    Public WithEvents LBL_REV_DATE As System.Windows.Forms.Label
    Public WithEvents LBL_OPMODE As System.Windows.Forms.Label
    Public WithEvents LBL_REV_BY As System.Windows.Forms.Label
    Public WithEvents FRM_GEN As System.Windows.Forms.GroupBox
    Public WithEvents TB_GENERAL As System.Windows.Forms.TabPage
    Public WithEvents CMD_NEXT_SUP1 As System.Windows.Forms.Button
    Public WithEvents CMD_BACK_SUP1 As System.Windows.Forms.Button
    Public WithEvents UNIT_LST_VELUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_INP_SUP1 As System.Windows.Forms.TextBox
    Public WithEvents DAT_MAXVEL_SUP1 As System.Windows.Forms.TextBox
    Public WithEvents DAT_Q_SUP1 As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_EUS_SUP1 As System.Windows.Forms.ComboBox
    Public WithEvents DAT_EFF_SUP1 As System.Windows.Forms.TextBox
    Public WithEvents CMD_CLR_SUP1 As System.Windows.Forms.Button
    Public WithEvents CMD_INS_SUP1 As System.Windows.Forms.Button
    Public WithEvents CMD_DEL_SUP1 As System.Windows.Forms.Button
    Public WithEvents CMD_ADD_SUP1 As System.Windows.Forms.Button
    Public WithEvents COMP_SUP1 As System.Windows.Forms.ListBox
    Public WithEvents UNIT_LST_TUS_SUP1 As System.Windows.Forms.ComboBox
    Public WithEvents DAT_TEMP_SUP1 As System.Windows.Forms.TextBox
    Public WithEvents DAT_ELEV_SUP1 As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_ZUS_SUP1 As System.Windows.Forms.ComboBox
    Public WithEvents DAT_MAXP_SUP1 As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_PUS_SUP1 As System.Windows.Forms.ComboBox
    Public WithEvents DAT_OUTP_SUP1 As System.Windows.Forms.TextBox
    Public WithEvents DAT_LST_EQN_SUP1 As System.Windows.Forms.ComboBox
    Public WithEvents DAT_MINP_SUP1 As System.Windows.Forms.TextBox
    Public WithEvents LBL_INP_SUP1 As System.Windows.Forms.Label
    Public WithEvents LBL_MAXVEL_SUP1 As System.Windows.Forms.Label
    Public WithEvents LBL_Q_SUP1 As System.Windows.Forms.Label
    Public WithEvents LBL_EFF_SUP1 As System.Windows.Forms.Label
    Public WithEvents LBL_COMP_SUP1 As System.Windows.Forms.Label
End Class
