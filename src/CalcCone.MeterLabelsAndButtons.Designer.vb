Partial Class CalcCone
    Inherits System.Windows.Forms.Form

    Public WithEvents LBL_XTUBE As Label
    Public WithEvents LBL_ZF As Label
    Public WithEvents LBL_ZB As Label
    Public WithEvents LBL_METER As Label
    Public WithEvents UNITS_CONE As Label
    Public WithEvents LBL_TF As Label
    Public WithEvents LBL_Z As Label
    Public WithEvents LBL_SP As Label
    Public WithEvents CALC_LBL_DP As Label
    Public WithEvents CALC_LBL_Q As Label
    Public WithEvents CALC_LBL_CONE As Label
    Public WithEvents LBL_TUBE As Label
    Public WithEvents FRM_METER As GroupBox
    Public WithEvents CMD_CALC As Button
    Public WithEvents CMD_PRINT As Button
    Public WithEvents CMD_SAVE As Button
    Public WithEvents CMD_CLOSE As Button
End Class
