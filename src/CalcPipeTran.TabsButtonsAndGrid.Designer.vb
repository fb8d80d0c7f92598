Partial Class CalcPipeTran
    Inherits System.Windows.Forms.Form

    Public WithEvents TB As TabControl
    Public WithEvents CMD_CLEAR As Button
    Public WithEvents CMD_CANCEL As Button
    Public WithEvents CMD_NOTE As Button
    Public WithEvents CMD_OPEN As Button
    Public WithEvents CMD_BCOND As Button
    Public WithEvents CMD_PRINT As Button
    Public WithEvents CMD_SAVE As Button
    Public WithEvents CMD_CLOSE As Button
    Public WithEvents GRD As DataGridView
End Class
