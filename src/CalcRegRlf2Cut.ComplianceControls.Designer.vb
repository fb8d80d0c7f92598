Partial Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

    Public WithEvents DAT_INT2 As TextBox
    Public WithEvents DAT_UP_SUP2 As TextBox
    Public WithEvents DAT_UP1_MAOP As TextBox
    Public WithEvents DAT_INT1_MAOP As TextBox
    Public WithEvents DAT_UP1_MAXC As TextBox
    Public WithEvents DAT_INT1_MAXC As TextBox
    Public WithEvents DAT_UP1_MAXA As TextBox
    Public WithEvents DAT_INT1_MAXA As TextBox
    Public WithEvents DAT_INT1 As TextBox
    Public WithEvents DAT_UP_SUP1 As TextBox
    Public WithEvents UNITS_5 As Label
    Public WithEvents UNITS_4 As Label
    Public WithEvents LBL_OUTLET As Label
    Public WithEvents LBL_INT2 As Label
    Public WithEvents LBL_UP_SUP2 As Label
    Public WithEvents LBL_PER_MAOP As Label
    Public WithEvents UNITS_3 As Label
    Public WithEvents LBL_MAX_CALC As Label
    Public WithEvents LBL_MAX_ALLOW As Label
    Public WithEvents UNITS_2 As Label
    Public WithEvents LBL_INT1 As Label
    Public WithEvents LBL_UP_SUP1 As Label
    Public WithEvents UNITS_1 As Label
    Public WithEvents LBL_MAOP As Label
    Public WithEvents FRM_PCOMP As GroupBox
    Public WithEvents TB_CMPL As TabPage
    Public WithEvents TB_TOP As TabControl
End Class
