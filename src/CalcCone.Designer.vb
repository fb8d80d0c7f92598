Partial Class CalcCone
    Inherits System.Windows.Forms.Form

    Public WithEvents DAT_VELTHROAT As System.Windows.Forms.TextBox
    Public WithEvents DAT_VELTUBE As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_VELUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_OTHER As System.Windows.Forms.TextBox
    Public WithEvents LBL_OTHER As System.Windows.Forms.Label
    Public WithEvents UNITS_TVEL As System.Windows.Forms.Label
    Public WithEvents LBL_TVEL As System.Windows.Forms.Label
    Public WithEvents LBL_MVEL As System.Windows.Forms.Label
    Public WithEvents FRM_CALC As System.Windows.Forms.GroupBox
    Public WithEvents CMD_SEL_TUBE As System.Windows.Forms.Button
    Public WithEvents CMD_TUBE_INFO As System.Windows.Forms.Button
    Public WithEvents DAT_MFACTOR As System.Windows.Forms.TextBox
    Public WithEvents CMD_XCONE As System.Windows.Forms.Button
    Public WithEvents CMD_XTUBE As System.Windows.Forms.Button
    Public WithEvents UNIT_LST_TRUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_XTUBE As System.Windows.Forms.TextBox
    Public WithEvents DAT_XCONE As System.Windows.Forms.TextBox
    Public WithEvents DAT_TR_CONE As System.Windows.Forms.TextBox
    Public WithEvents DAT_TR_TUBE As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_XUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_ZF As System.Windows.Forms.TextBox
    Public WithEvents DAT_ZB As System.Windows.Forms.TextBox
    Public WithEvents DAT_METER As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_QUS As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_DPUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_CONE As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_TUS As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_ZUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_TF As System.Windows.Forms.TextBox
    Public WithEvents DAT_Z As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_SP As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_DUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_LST_TUBE As System.Windows.Forms.ComboBox
    Public WithEvents DAT_DP As System.Windows.Forms.TextBox
    Public WithEvents DAT_Q As System.Windows.Forms.TextBox
    Public WithEvents LBL_MFACTOR As System.Windows.Forms.Label
    Public WithEvents UNITS_XTUBE As System.Windows.Forms.Label
    Public WithEvents LBL_TR_CONE As System.Windows.Forms.Label
    Public WithEvents UNITS_TR_TUBE As System.Windows.Forms.Label
    Public WithEvents LBL_TR_TUBE As System.Windows.Forms.Label
    Public WithEvents LBL_XCONE As System.Windows.Forms.Label
End Class
