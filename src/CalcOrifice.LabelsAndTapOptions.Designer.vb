Partial Class CalcOrifice
    Inherits System.Windows.Forms.Form


    Public WithEvents OPT_PIPE As RadioButton
    Public WithEvents OPT_CORNER As RadioButton
    Public WithEvents FRM_TAP As Panel
    Public WithEvents LBL_ZF As Label
    Public WithEvents LBL_ZB As Label
    Public WithEvents UNITS_XTUBE As Label
    Public WithEvents LBL_XTUBE As Label
    Public WithEvents LBL_XORF As Label
    Public WithEvents LBL_LOC As Label
    Public WithEvents LBL_TR_TUBE As Label
    Public WithEvents UNITS_RT_TUBE As Label
    Public WithEvents UNITS_ORF As Label
    Public WithEvents LBL_TR_ORF As Label
    Public WithEvents LBL_TAP As Label
    Public WithEvents LBL_TF As Label
    Public WithEvents LBL_Z As Label
    Public WithEvents LBL_SP As Label
    Public WithEvents CALC_LBL_DP As Label
    Public WithEvents CALC_LBL_Q As Label
    Public WithEvents CALC_LBL_ORF As Label
    Public WithEvents LBL_TUBE As Label
    Public WithEvents CMD_CALC As Button
    Public WithEvents CMD_PRINT As Button
    Public WithEvents CMD_SAVE As Button
    Public WithEvents CMD_CLOSE As Button
End Class
