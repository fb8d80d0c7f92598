Partial Class CalcLoss
    Inherits System.Windows.Forms.Form

    Public WithEvents DAT_POUT2 As System.Windows.Forms.TextBox
    Public WithEvents CMD_BACK3 As System.Windows.Forms.Button
    Public WithEvents CMD_NEXT3 As System.Windows.Forms.Button
    Public WithEvents CK_QLIM2 As System.Windows.Forms.CheckBox
    Public WithEvents DAT_QLIM2 As System.Windows.Forms.TextBox
    Public WithEvents DAT_Q2 As System.Windows.Forms.TextBox
    Public WithEvents DAT_T2 As System.Windows.Forms.TextBox
    Public WithEvents DAT_Z2 As System.Windows.Forms.TextBox
    Public WithEvents DAT_P2 As System.Windows.Forms.TextBox
    Public WithEvents CMD_CMP_CLR2 As System.Windows.Forms.Button
    Public WithEvents CMD_CMP_INS2 As System.Windows.Forms.Button
    Public WithEvents CMD_CMP_DEL2 As System.Windows.Forms.Button
    Public WithEvents CMD_CMP_ADD2 As System.Windows.Forms.Button
    Public WithEvents COMP_2 As System.Windows.Forms.ListBox
    Public WithEvents LBL_POUT2 As System.Windows.Forms.Label
    Public WithEvents UNITS_Q As System.Windows.Forms.Label
    Public WithEvents LBL_Q2 As System.Windows.Forms.Label
    Public WithEvents LBL_T2 As System.Windows.Forms.Label
    Public WithEvents LBL_P2 As System.Windows.Forms.Label
    Public WithEvents LBL_Z2 As System.Windows.Forms.Label
    Public WithEvents UNITS_T As System.Windows.Forms.Label
    Public WithEvents UNITS_Z2 As System.Windows.Forms.Label
    Public WithEvents UNITS_P As System.Windows.Forms.Label
    Public WithEvents TB_SUPPLY2 As System.Windows.Forms.TabPage
    Public WithEvents TAB As System.Windows.Forms.TabControl
    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
End Class
