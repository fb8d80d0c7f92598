Partial Class CalcMAOP
    Inherits System.Windows.Forms.Form

    Public WithEvents LBL_TP As System.Windows.Forms.Label
    Public WithEvents LBL_MAXIOP As System.Windows.Forms.Label
    Public WithEvents LBL_MTRL As System.Windows.Forms.Label
    Public WithEvents LBL_FAC As System.Windows.Forms.Label
    Public WithEvents FRM_2 As System.Windows.Forms.GroupBox
End Class
