Partial Class CalcCompressor
    Inherits System.Windows.Forms.Form

    Public WithEvents DAT_TIN As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_Q As System.Windows.Forms.TextBox
    Public WithEvents DAT_POUT As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_QUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_POWER As System.Windows.Forms.TextBox
    Public WithEvents DAT_E As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_POWER As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_TUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_PIN As System.Windows.Forms.TextBox
    Public WithEvents UNITS_C1 As System.Windows.Forms.Label
    Public WithEvents LBL_Z As System.Windows.Forms.Label
    Public WithEvents LBL_C1 As System.Windows.Forms.Label
    Public WithEvents LBL_C3 As System.Windows.Forms.Label
    Public WithEvents LBL_C2 As System.Windows.Forms.Label
    Public WithEvents LBL_FR As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_E As System.Windows.Forms.Label
    Public WithEvents UNITS_POUT As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_PIN As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_Q As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_POUT As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_POWER As System.Windows.Forms.Label
    Public WithEvents LBL_TIN As System.Windows.Forms.Label
    Public WithEvents FRM_DATA As System.Windows.Forms.GroupBox
    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents DAT_TOUT As System.Windows.Forms.TextBox
    Public WithEvents DAT_FUELC As System.Windows.Forms.TextBox
    Public WithEvents DAT_COMPR As System.Windows.Forms.TextBox
    Public WithEvents LBL_TOUT As System.Windows.Forms.Label
    Public WithEvents LBL_COMPR As System.Windows.Forms.Label
    Public WithEvents LBL_FUELC As System.Windows.Forms.Label
    Public WithEvents FRM_CALC As System.Windows.Forms.GroupBox
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
End Class
