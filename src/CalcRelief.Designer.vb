Partial Class CalcRelief
    Inherits System.Windows.Forms.Form

    Public WithEvents UNIT_LST_TUS As ComboBox
    Public WithEvents DAT_PIN As TextBox
    Public WithEvents UNITS_P As Label
    Public WithEvents CALC_LBL_PI As Label
    Public WithEvents CALC_LBL_Q As Label
    Public WithEvents CALC_LBL_PO As Label
    Public WithEvents LBL_Z As Label
    Public WithEvents LBL_TIN As Label
    Public WithEvents FRM_OP As GroupBox
    Public WithEvents CMD_OPEN As Button
    Public WithEvents CMD_BASE As Button
    Public WithEvents DAT_TOUT As TextBox
    Public WithEvents DAT_MODE As TextBox
    Public WithEvents UNIT_LST_VELUS As ComboBox
    Public WithEvents DAT_RATIO As TextBox
    Public WithEvents DAT_DP As TextBox
    Public WithEvents DAT_VEL As TextBox
    Public WithEvents LBL_TOUT As Label
    Public WithEvents LBL_MODE As Label
    Public WithEvents LBL_RATIO As Label
    Public WithEvents LBL_VEL As Label
    Public WithEvents LBL_DP As Label
    Public WithEvents FRM_CALC As GroupBox
    Public WithEvents CMD_INFO As Button
    Public WithEvents CMD_SEL_RV As Button
    Public WithEvents UNIT_LST_AUS As ComboBox
    Public WithEvents DAT_CGCALC As TextBox
    Public WithEvents DAT_CGRATE As TextBox
    Public WithEvents LST_ST As ComboBox
    Public WithEvents LBL_ST As Label
    Public WithEvents CALC_LBL_CG As Label
    Public WithEvents LBL_CGRATE As Label
    Public WithEvents FRM_VALVE As GroupBox
    Public WithEvents CMD_CALC As Button
    Public WithEvents CMD_PRINT As Button
    Public WithEvents CMD_SAVE As Button
    Public WithEvents CMD_CLOSE As Button
End Class
