Partial Class CalcBlowDown
    Inherits System.Windows.Forms.Form

    Public WithEvents CMD_PIPE_INFO3 As System.Windows.Forms.Button
    Public WithEvents CMD_SEL_PIPE2 As System.Windows.Forms.Button
    Public WithEvents CMD_PIPE_INFO2 As System.Windows.Forms.Button
    Public WithEvents CMD_SEL_PIPE As System.Windows.Forms.Button
    Public WithEvents CMD_PIPE_INFO As System.Windows.Forms.Button
    Public WithEvents UNIT_LST_DUS As System.Windows.Forms.ComboBox
    Public WithEvents CK_D3 As System.Windows.Forms.CheckBox
    Public WithEvents CK_D2 As System.Windows.Forms.CheckBox
    Public WithEvents DAT_LST_D3 As System.Windows.Forms.ComboBox
    Public WithEvents DAT_LST_CF3 As System.Windows.Forms.ComboBox
    Public WithEvents DAT_LST_D2 As System.Windows.Forms.ComboBox
    Public WithEvents DAT_LST_CF2 As System.Windows.Forms.ComboBox
    Public WithEvents DAT_LST_CHOKE As System.Windows.Forms.ComboBox
    Public WithEvents DAT_LST_DIN As System.Windows.Forms.ComboBox
    Public WithEvents LBL_CF3 As System.Windows.Forms.Label
    Public WithEvents UNITS_D3 As System.Windows.Forms.Label
    Public WithEvents LBL_CF2 As System.Windows.Forms.Label
    Public WithEvents UNITS_D2 As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_CHOKE As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_DIN As System.Windows.Forms.Label
    Public WithEvents FRM_STACK As System.Windows.Forms.GroupBox
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
    Public WithEvents UNIT_LST_TUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_T As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_ZUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_Z As System.Windows.Forms.TextBox
    Public WithEvents DAT_PF As System.Windows.Forms.TextBox
    Public WithEvents COMP_SEG As System.Windows.Forms.ListBox
    Public WithEvents CMD_ADD As System.Windows.Forms.Button
    Public WithEvents CMD_DEL As System.Windows.Forms.Button
    Public WithEvents CMD_INSERT As System.Windows.Forms.Button
    Public WithEvents CMD_CLRSEG As System.Windows.Forms.Button
    Public WithEvents DAT_PI As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
    Public WithEvents LBL_Z As System.Windows.Forms.Label
    Public WithEvents LBL_T As System.Windows.Forms.Label
    Public WithEvents UNITS_PF As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_PF As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_PI As System.Windows.Forms.Label
End Class
