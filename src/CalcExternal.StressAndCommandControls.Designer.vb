Friend Partial Class CalcExternal
    Inherits System.Windows.Forms.Form

    Public WithEvents LBL_AREA As System.Windows.Forms.Label
    Public WithEvents LBL_IMPACT As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_LOAD As System.Windows.Forms.Label
    Public WithEvents LBL_CRTYPE As System.Windows.Forms.Label
    Public WithEvents LBL_DIST As System.Windows.Forms.Label
    Public WithEvents UNITS_DIST As System.Windows.Forms.Label
    Public WithEvents FRM_CROSS As System.Windows.Forms.GroupBox
    Public WithEvents TB_CROSS As System.Windows.Forms.TabPage
    Public WithEvents TB As System.Windows.Forms.TabControl
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents DAT_PSMYS As System.Windows.Forms.TextBox
    Public WithEvents DAT_COMBINE As System.Windows.Forms.TextBox
    Public WithEvents LBL_COMBINE As System.Windows.Forms.Label
    Public WithEvents LBL_OTHER As System.Windows.Forms.Label
    Public WithEvents LBL_PSMYS As System.Windows.Forms.Label
    Public WithEvents UNITS_COMBINE As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_STRESS As System.Windows.Forms.Label
    Public WithEvents FRM_CALC As System.Windows.Forms.GroupBox
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
End Class
