Partial Class CalcExternal
    Inherits System.Windows.Forms.Form

    Public WithEvents UNIT_LST_FILL2 As System.Windows.Forms.ComboBox
    Public WithEvents DAT_NSM As System.Windows.Forms.TextBox
    Public WithEvents DAT_FILL1 As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_FILL1 As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_WATER As System.Windows.Forms.ComboBox
    Public WithEvents DAT_WATER As System.Windows.Forms.TextBox
    Public WithEvents LST_FACT As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_WIDTH As System.Windows.Forms.ComboBox
    Public WithEvents DAT_DEPTH As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_DEPTH As System.Windows.Forms.ComboBox
    Public WithEvents DAT_WIDTH As System.Windows.Forms.TextBox
    Public WithEvents LST_FILL As System.Windows.Forms.ComboBox
    Public WithEvents OPT_BORE As System.Windows.Forms.RadioButton
    Public WithEvents OPT_TRENCH As System.Windows.Forms.RadioButton
    Public WithEvents FRM_EXTYPE As System.Windows.Forms.Panel
    Public WithEvents LBL_DEPTH As System.Windows.Forms.Label
    Public WithEvents UNITS_NSM As System.Windows.Forms.Label
    Public WithEvents LBL_FILL2 As System.Windows.Forms.Label
    Public WithEvents LBL_WIDTH As System.Windows.Forms.Label
    Public WithEvents LBL_NSM As System.Windows.Forms.Label
    Public WithEvents LBL_WATER As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_WIDTH As System.Windows.Forms.Label
    Public WithEvents LBL_FACT As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_DEPTH As System.Windows.Forms.Label
    Public WithEvents LBL_FILL1 As System.Windows.Forms.Label
    Public WithEvents LBL_EXTYPE As System.Windows.Forms.Label
    Public WithEvents FRM_TRENCH As System.Windows.Forms.GroupBox
    Public WithEvents TB_TRENCH As System.Windows.Forms.TabPage
    Public WithEvents CMD_BACK3 As System.Windows.Forms.Button
    Public WithEvents CMD_NEXT3 As System.Windows.Forms.Button
    Public WithEvents CMD_LOAD As System.Windows.Forms.Button
    Public WithEvents UNIT_LST_AREA As System.Windows.Forms.ComboBox
    Public WithEvents DAT_AREA As System.Windows.Forms.TextBox
    Public WithEvents DAT_LOAD As System.Windows.Forms.TextBox
    Public WithEvents LST_IMPACT As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_LOAD As System.Windows.Forms.ComboBox
    Public WithEvents OPT_ROAD As System.Windows.Forms.RadioButton
    Public WithEvents OPT_RAIL As System.Windows.Forms.RadioButton
    Public WithEvents FRM_CRTYPE As System.Windows.Forms.Panel
    Public WithEvents DAT_DIST As System.Windows.Forms.TextBox
    Public WithEvents LBL_LOAD As System.Windows.Forms.Label
End Class
