Partial Class CalcLowering
    Inherits System.Windows.Forms.Form

    Public WithEvents DAT_STRESSAVAIL As Windows.Forms.TextBox
    Public WithEvents LBL_STRESSAVAIL As Windows.Forms.Label
    Public WithEvents UNITS_BSTRESS As Windows.Forms.Label
    Friend WithEvents LBL_NOGRAPH As Windows.Forms.Label
    Friend WithEvents UNIT_PIPE_OBST As Windows.Forms.Label
    Friend WithEvents DAT_PIPE_OBST As Windows.Forms.TextBox
    Friend WithEvents LBL_LOB As Windows.Forms.Label
    Friend WithEvents CMD_CLEAR_PROF As Windows.Forms.Button
    Friend WithEvents TB_STA As Windows.Forms.TabPage
    Public WithEvents FRM_STATION As Windows.Forms.GroupBox
    Public WithEvents CMD_BACK4 As Windows.Forms.Button
    Public WithEvents CMD_NEXT4 As Windows.Forms.Button
    Friend WithEvents LBL_LOPROFILE As Windows.Forms.Label
    Friend WithEvents GRD_LOPROFILE As Windows.Forms.DataGridView
    Public WithEvents UNIT_LST_STAUS As Windows.Forms.ComboBox
    Friend WithEvents UNITS_STA As Windows.Forms.Label
    Friend WithEvents DAT_STATION As Windows.Forms.TextBox
    Friend WithEvents CK_STA As Windows.Forms.CheckBox
    Friend WithEvents CK_HORIZONTAL As Windows.Forms.CheckBox
    Friend WithEvents LBL_EXPROFILE As Windows.Forms.Label
    Friend WithEvents LBL_DSTRESS As Windows.Forms.Label
    Friend WithEvents LBL_NOSTA As Windows.Forms.Label
    Friend WithEvents GRD_EXPROFILE As Windows.Forms.DataGridView
    Friend WithEvents OPT_ELEV As Windows.Forms.RadioButton
    Friend WithEvents OPT_DEPTH As Windows.Forms.RadioButton
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents DAT_EXPROF As Windows.Forms.TextBox
    Friend WithEvents CON_MEN As Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_COPY_GRF As Windows.Forms.ToolStripMenuItem
    Public WithEvents CMD_CON_MEN As Windows.Forms.Button
    Friend WithEvents MENU_SAVE_GRF As Windows.Forms.ToolStripMenuItem
    Friend WithEvents MENU_COPY_STA As Windows.Forms.ToolStripMenuItem
    Friend WithEvents MENU_SAVE_STA As Windows.Forms.ToolStripMenuItem
    Friend WithEvents MENU_PASTE_PROF As Windows.Forms.ToolStripMenuItem
    Friend WithEvents MENU_OPEN_DUP As Windows.Forms.ToolStripMenuItem
End Class
