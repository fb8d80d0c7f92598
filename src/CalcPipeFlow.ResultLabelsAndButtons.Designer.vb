Partial Class CalcPipeFlow
    Inherits System.Windows.Forms.Form

    Public WithEvents LBL_PIPESIZE As System.Windows.Forms.Label
    Public WithEvents LBL_VEL_MM As System.Windows.Forms.Label
    Public WithEvents LBL_ID As System.Windows.Forms.Label
    Public WithEvents LBL_VOL As System.Windows.Forms.Label
    Public WithEvents LBL_ZCALC As System.Windows.Forms.Label
    Public WithEvents LBL_PAVG As System.Windows.Forms.Label
    Public WithEvents LBL_DP As System.Windows.Forms.Label
    Public WithEvents FRM_CALC As System.Windows.Forms.GroupBox
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    Public WithEvents CMD_SWAP As System.Windows.Forms.Button
End Class
