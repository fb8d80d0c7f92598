Partial Class CalcThermal
    Inherits System.Windows.Forms.Form

    Public WithEvents DAT_MOE As TextBox
    Public WithEvents DAT_SMYS As TextBox
    Public WithEvents UNIT_LST_SUS2 As ComboBox
    Public WithEvents DAT_PSMYS As TextBox
    Public WithEvents UNIT_LST_SUS1 As ComboBox
    Public WithEvents LBL_MOE As Label
    Public WithEvents CALC_LBL_PSMYS As Label
    Public WithEvents CALC_LBL_SMYS As Label
    Public WithEvents FRM_STRESS As GroupBox
    Public WithEvents CMD_OPEN As Button
    Public WithEvents CMD_CLOSE As Button
    Public WithEvents CMD_SAVE As Button
    Public WithEvents CMD_PRINT As Button
    Public WithEvents CMD_CALC As Button
    Public WithEvents CMD_SEL_XC As Button
    Public WithEvents DAT_XCOEFF As TextBox
    Public WithEvents UNIT_LST_LUS2 As ComboBox
    Public WithEvents DAT_DLMIN As TextBox
    Public WithEvents UNIT_LST_XUS As ComboBox
    Public WithEvents DAT_OL As TextBox
    Public WithEvents UNIT_LST_LUS1 As ComboBox
    Public WithEvents LBL_DLMIN As Label
    Public WithEvents CALC_LBL_OL As Label
    Public WithEvents LBL_XCOEFF As Label
    Public WithEvents FRM_PIPE As GroupBox
End Class
