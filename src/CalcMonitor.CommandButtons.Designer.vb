Partial Class CalcMonitor
    Inherits System.Windows.Forms.Form

    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents CMD_BASE As System.Windows.Forms.Button
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
End Class
