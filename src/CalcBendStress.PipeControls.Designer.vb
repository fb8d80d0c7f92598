Partial Class CalcBendStress
    Inherits System.Windows.Forms.Form

    Public WithEvents CMD_SEL_PIPE As System.Windows.Forms.Button
    Public WithEvents CMD_SEL_DEN As System.Windows.Forms.Button
    Public WithEvents DAT_DEN As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_DENUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_THICK As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_DUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_LST_OD As System.Windows.Forms.ComboBox
    Public WithEvents DAT_L As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_LUS As System.Windows.Forms.ComboBox
    Public WithEvents LBL_DEN As System.Windows.Forms.Label
    Public WithEvents LBL_OD As System.Windows.Forms.Label
    Public WithEvents LBL_THICK As System.Windows.Forms.Label
    Public WithEvents UNITS_THICK As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_L As System.Windows.Forms.Label
    Public WithEvents FRM_1 As System.Windows.Forms.GroupBox
End Class
