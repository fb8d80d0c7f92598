Partial Class CalcAnode
    Inherits System.Windows.Forms.Form

    Public WithEvents DAT_LANODE As System.Windows.Forms.TextBox

    Public WithEvents DAT_UFACT As System.Windows.Forms.TextBox
    Public WithEvents DAT_LST_NANODE As System.Windows.Forms.ComboBox

    Public WithEvents DAT_LIFE As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_WTUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_DANODE As System.Windows.Forms.TextBox
    Public WithEvents LST_TYPE As System.Windows.Forms.ComboBox
    Public WithEvents DAT_WEIGHT As System.Windows.Forms.TextBox
    Public WithEvents CALC_LBL_LIFE As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_UFACT As System.Windows.Forms.Label
    Public WithEvents LBL_SPACE As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_NANODE As System.Windows.Forms.Label
    Public WithEvents LBL_LANODE As System.Windows.Forms.Label
    Public WithEvents LBL_DANODE As System.Windows.Forms.Label
    Public WithEvents LBL_TYPE As System.Windows.Forms.Label
    Public WithEvents LBL_WT As System.Windows.Forms.Label
    Public WithEvents FRM_ANODE As System.Windows.Forms.GroupBox
    Public WithEvents UNIT_LST_IUS2 As System.Windows.Forms.ComboBox
    Public WithEvents DAT_IREQ As System.Windows.Forms.TextBox
    Public WithEvents LBL_IREQ As System.Windows.Forms.Label
    Public WithEvents FRM_CALC As System.Windows.Forms.GroupBox
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents LST_ORIENT As System.Windows.Forms.ComboBox
    Public WithEvents FRM_ORIENT As System.Windows.Forms.GroupBox
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents DAT_LST_OD As System.Windows.Forms.ComboBox
    Public WithEvents CMD_PIPE_INFO As System.Windows.Forms.Button
    Public WithEvents CMD_SEL_PIPE As System.Windows.Forms.Button
    Public WithEvents UNIT_LST_EUS1 As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_LUS1 As System.Windows.Forms.ComboBox
    Public WithEvents DAT_COAT As System.Windows.Forms.TextBox
    Public WithEvents DAT_LPIPE As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_DUS1 As System.Windows.Forms.ComboBox
    Public WithEvents LBL_COAT As System.Windows.Forms.Label
    Public WithEvents LBL_ODPIPE As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_LPIPE As System.Windows.Forms.Label
    Public WithEvents FRM_PIPE As System.Windows.Forms.GroupBox
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents UNIT_LST_IUS1 As System.Windows.Forms.ComboBox
    Public WithEvents DAT_ISOIL As System.Windows.Forms.TextBox
End Class
