Partial Class CalcBlowDown
    Inherits System.Windows.Forms.Form

    Public WithEvents UNIT_LST_TIMEUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_TIME As System.Windows.Forms.TextBox
    Public WithEvents CALC_LBL_TIME As System.Windows.Forms.Label
    Public WithEvents FRM_TIME As System.Windows.Forms.GroupBox
End Class
