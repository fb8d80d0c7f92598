Partial Class CalcTotalStress
    Inherits System.Windows.Forms.Form

    Public WithEvents CMD_OPEN As Button
    Public WithEvents CMD_CLOSE As Button
    Public WithEvents CMD_SAVE As Button
    Public WithEvents CMD_PRINT As Button
    Public WithEvents CMD_CALC As Button

End Class
