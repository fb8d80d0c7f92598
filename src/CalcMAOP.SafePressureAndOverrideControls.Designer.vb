Partial Class CalcMAOP
    Inherits System.Windows.Forms.Form

    Public WithEvents DAT_MSP As TextBox
    Public WithEvents LBL_MSP As Label
    Public WithEvents UNITS_MSP As Label
    Public WithEvents DAT_HOP As TextBox
    Public WithEvents LBL_HOP As Label
    Public WithEvents UNITS_HOP As Label
    Public WithEvents CK_OVERRIDE As CheckBox
    Public WithEvents CMD_CON_MEN As Button
End Class
