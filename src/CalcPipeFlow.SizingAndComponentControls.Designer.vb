Partial Friend Class CalcPipeFlow
    Inherits System.Windows.Forms.Form

    Friend WithEvents FRM_ZFACTOR As System.Windows.Forms.GroupBox
    Public WithEvents DAT_ZF As System.Windows.Forms.TextBox
    Public WithEvents DAT_ZB As System.Windows.Forms.TextBox
    Public WithEvents LBL_ZF As System.Windows.Forms.Label
    Public WithEvents LBL_ZB As System.Windows.Forms.Label
    Friend WithEvents FRM_PIPESIZING As System.Windows.Forms.GroupBox
    Public WithEvents LBL_MTRL As System.Windows.Forms.Label
    Public WithEvents CK_PIPESIZE As System.Windows.Forms.CheckBox
    Public WithEvents DAT_VEL_ALLOW As System.Windows.Forms.TextBox
    Public WithEvents LST_SIZEGRP As System.Windows.Forms.ComboBox
    Public WithEvents UNITS_VEL As System.Windows.Forms.Label
    Public WithEvents LBL_VEL_ALLOW As System.Windows.Forms.Label
    Friend WithEvents FRM_COMP As System.Windows.Forms.GroupBox
    Public WithEvents CK_COMP As System.Windows.Forms.CheckBox
    Public WithEvents CMD_CLR As System.Windows.Forms.Button
    Public WithEvents CMD_INS As System.Windows.Forms.Button
    Public WithEvents CMD_DEL As System.Windows.Forms.Button
    Public WithEvents CMD_ADD As System.Windows.Forms.Button
    Public WithEvents COMP As System.Windows.Forms.ListBox
    Public WithEvents DAT_L_ADD As System.Windows.Forms.TextBox
    Public WithEvents LBL_L_ADD As System.Windows.Forms.Label
    Public WithEvents UNITS_L As System.Windows.Forms.Label
    Friend WithEvents FRM_SEGMENT As System.Windows.Forms.GroupBox
    Friend WithEvents FRM_ENDCOND As System.Windows.Forms.GroupBox
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_CALC_TABLE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
End Class
