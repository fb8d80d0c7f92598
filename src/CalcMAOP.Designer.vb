Partial Class CalcMAOP
    Inherits System.Windows.Forms.Form

    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents CK_LST_OTHER As System.Windows.Forms.CheckedListBox
    Public WithEvents LST_CLASS As System.Windows.Forms.ComboBox
    Public WithEvents LBL_OTHER As System.Windows.Forms.Label
    Public WithEvents LBL_CLASS As System.Windows.Forms.Label
    Public WithEvents FRM_3 As System.Windows.Forms.GroupBox
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
    Public WithEvents DAT_MSAOP As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_PUS3 As System.Windows.Forms.ComboBox
    Public WithEvents CMD_SHOW_SEL As System.Windows.Forms.Button
    Public WithEvents CK_UNK_YTP As System.Windows.Forms.CheckBox
    Public WithEvents DAT_YTP As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_PUS2 As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_PUS4 As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_PUS5 As System.Windows.Forms.ComboBox
    Public WithEvents CK_UNK_ID As System.Windows.Forms.CheckBox
    Public WithEvents CK_UNK_TP As System.Windows.Forms.CheckBox
    Public WithEvents CK_UNK_DP As System.Windows.Forms.CheckBox
    Public WithEvents DAT_DP As System.Windows.Forms.TextBox
    Public WithEvents CMD_DFACT As System.Windows.Forms.Button
    Public WithEvents DAT_TP As System.Windows.Forms.TextBox
    Public WithEvents DAT_TDATE As System.Windows.Forms.TextBox
    Public WithEvents DAT_IDATE As System.Windows.Forms.TextBox
    Public WithEvents LST_MTRL As System.Windows.Forms.ComboBox
    Public WithEvents LST_FAC As System.Windows.Forms.ComboBox
    Public WithEvents DAT_MAXIOP As System.Windows.Forms.TextBox
    Public WithEvents DAT_LST_OD As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_PUS1 As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_DUS As System.Windows.Forms.ComboBox
    Public WithEvents LBL_MSAOP As System.Windows.Forms.Label
    Public WithEvents LBL_YTP As System.Windows.Forms.Label
    Public WithEvents LBL_IDATE As System.Windows.Forms.Label
    Public WithEvents LBL_OD As System.Windows.Forms.Label
    Public WithEvents LBL_DP As System.Windows.Forms.Label
    Public WithEvents LBL_TDATE As System.Windows.Forms.Label
End Class
