Partial Class CalcOrifice
    Inherits System.Windows.Forms.Form

    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents DAT_ORF_VEL As System.Windows.Forms.TextBox
    Public WithEvents DAT_OTHER As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_VELUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_TUBE_VEL As System.Windows.Forms.TextBox
    Public WithEvents LBL_OTHER As System.Windows.Forms.Label
    Public WithEvents UNITS_ORF_VEL As System.Windows.Forms.Label
    Public WithEvents LBL_ORF_VEL As System.Windows.Forms.Label
    Public WithEvents LBL_VEL_TUBE As System.Windows.Forms.Label
    Public WithEvents FRM_CALC As System.Windows.Forms.GroupBox
    Public WithEvents CMD_INFO_TUBE As System.Windows.Forms.Button
    Public WithEvents CMD_SEL_TUBE As System.Windows.Forms.Button
    Public WithEvents CMD_SEL_XTUBE As System.Windows.Forms.Button
    Public WithEvents CMD_SEL_XORF As System.Windows.Forms.Button
    Public WithEvents DAT_ZF As System.Windows.Forms.TextBox
    Public WithEvents DAT_ZB As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_TRUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_XTUBE As System.Windows.Forms.TextBox
    Public WithEvents DAT_XORF As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_XUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_RT_TUBE As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_QUS As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_DPUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_ORF As System.Windows.Forms.TextBox
    Public WithEvents DAT_RT_ORF As System.Windows.Forms.TextBox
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
    Public WithEvents FRM_LOC As System.Windows.Forms.Panel
    Public WithEvents OPT_FLANGE As System.Windows.Forms.RadioButton
End Class
