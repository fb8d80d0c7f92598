Partial Class CalcHeater
    Inherits System.Windows.Forms.Form

    Public WithEvents DAT_E As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_ZUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_TIN As System.Windows.Forms.TextBox
    Public WithEvents LST_METHOD As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_Q As System.Windows.Forms.TextBox
    Public WithEvents DAT_POUT As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_QUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_HTR As System.Windows.Forms.TextBox
    Public WithEvents DAT_Z As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_HTUS As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_TUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_PIN As System.Windows.Forms.TextBox
    Public WithEvents UNITS_TUS As System.Windows.Forms.Label
    Public WithEvents LBL_TIN As System.Windows.Forms.Label
    Public WithEvents UNITS_HUS As System.Windows.Forms.Label
    Public WithEvents LBL_TOUT As System.Windows.Forms.Label
    Public WithEvents LBL_HIN As System.Windows.Forms.Label
    Public WithEvents LBL_JT As System.Windows.Forms.Label
    Public WithEvents LBL_HOUT As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_E As System.Windows.Forms.Label
    Public WithEvents LBL_Z As System.Windows.Forms.Label
    Public WithEvents UNITS_PUS As System.Windows.Forms.Label
    Public WithEvents LBL_PIN As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_Q As System.Windows.Forms.Label
    Public WithEvents LBL_POUT As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_HTR As System.Windows.Forms.Label
    Public WithEvents FRM_DATA As System.Windows.Forms.GroupBox
    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents DAT_HOT As System.Windows.Forms.TextBox
    Public WithEvents DAT_FUEL As System.Windows.Forms.TextBox
    Public WithEvents DAT_HEATREQ As System.Windows.Forms.TextBox
    Public WithEvents LBL_HOT As System.Windows.Forms.Label
    Public WithEvents LBL_HEATREQ As System.Windows.Forms.Label
    Public WithEvents LBL_FUEL As System.Windows.Forms.Label
    Public WithEvents FRM_CALC As System.Windows.Forms.GroupBox
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
End Class
