Partial Class CalcAnode
    Inherits System.Windows.Forms.Form

    Public WithEvents DAT_RSOIL As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_RUS As System.Windows.Forms.ComboBox
    Public WithEvents LBL_ISOIL As System.Windows.Forms.Label
    Public WithEvents LBL_RSOIL As System.Windows.Forms.Label
    Public WithEvents FRM_SOIL As System.Windows.Forms.GroupBox
    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
End Class
