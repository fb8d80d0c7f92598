Partial Class CalcRlfSys
    Inherits System.Windows.Forms.Form

    Public WithEvents IMG_RLF_NORM As System.Windows.Forms.PictureBox
    Public WithEvents LBL_SCHE_UPIPE As System.Windows.Forms.Label
    Public WithEvents IMG_RLF_GRAY As System.Windows.Forms.PictureBox
    Public WithEvents FRM_SCHE As System.Windows.Forms.GroupBox
    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents CMD_BASE As System.Windows.Forms.Button
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
End Class
