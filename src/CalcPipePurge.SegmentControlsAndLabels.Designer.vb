Partial Class CalcPipePurge
    Inherits System.Windows.Forms.Form

    Public WithEvents UNIT_LST_EUS As ComboBox
    Public WithEvents DAT_EPIPE As TextBox
    Public WithEvents UNIT_LST_ZUS As ComboBox
    Public WithEvents DAT_Z As TextBox
    Public WithEvents DAT_T As TextBox
    Public WithEvents UNIT_LST_TUS As ComboBox
    Public WithEvents CMD_CLR1 As Button
    Public WithEvents CMD_INS1 As Button
    Public WithEvents CMD_DEL1 As Button
    Public WithEvents CMD_ADD1 As Button
    Public WithEvents COMP_SEG As ListBox
    Public WithEvents LBL_CALC2 As Label
    Public WithEvents UNITS_VEFF As Label
    Public WithEvents LBL_VEFF As Label
    Public WithEvents LBL_VEL As Label
    Public WithEvents UNITS_VEL As Label
    Public WithEvents UNITS_SUPP As Label
    Public WithEvents LBL_SUPP As Label
    Public WithEvents LBL_VSF As Label
    Public WithEvents LBL_TIMEUS As Label
    Public WithEvents LBL_VELUS As Label
    Public WithEvents LBL_QUS As Label
    Public WithEvents UNITS_PER2 As Label
    Public WithEvents LBL_SLUG As Label
    Public WithEvents LBL_DEFF As Label
    Public WithEvents LBL_OUTP As Label
    Public WithEvents LBL_VOLUS As Label
    Public WithEvents LBL_CALC1 As Label
    Public WithEvents LBL_NUM As Label
    Public WithEvents LBL_EQ As Label
    Public WithEvents LBL_PEFF As Label
    Public WithEvents LBL_VENT As Label
    Public WithEvents LBL_COND As Label
    Public WithEvents LBL_Z As Label
    Public WithEvents LBL_T As Label
    Public WithEvents LBL_SEG As Label
    Public WithEvents FRM_2 As GroupBox
    Public WithEvents CMD_NOTE As Button
    Public WithEvents CMD_OPEN As Button
    Public WithEvents CMD_BASE As Button
    Public WithEvents CMD_CALC As Button
    Public WithEvents CMD_PRINT As Button
    Public WithEvents CMD_SAVE As Button
    Public WithEvents CMD_CLOSE As Button
End Class
