Partial Class CalcHDD
    Inherits System.Windows.Forms.Form

    Friend WithEvents GRD_STA As DataGridView
    Friend WithEvents LBL_STAT_NT_COMPUTED As Label
    Public WithEvents CMD_SEL_DEN As Button
    Friend WithEvents LBL_RADIUS As Label
    Public WithEvents DAT_RADIUS As TextBox
    Public WithEvents UNIT_LST_RADIUS As ComboBox
    Friend WithEvents DAT_ENTRY_LENGTH As TextBox
    Friend WithEvents LBL_ENTRY_LENGTH As Label
    Friend WithEvents UNITS_EXIT_ANGLE As Label
    Public WithEvents DAT_EXIT_ANGLE As TextBox
    Friend WithEvents LBL_EXIT_ANGLE As Label
    Public WithEvents UNIT_LST_ANGLEUS As ComboBox
    Public WithEvents DAT_ENTRY_ANGLE As TextBox
    Friend WithEvents LBL_ENTRY_ANGLE As Label
    Public WithEvents UNIT_LST_LUS As ComboBox
    Friend WithEvents UNITS_ENTRY_L As Label
    Public WithEvents CMD_CON_MEN As Button
    Friend WithEvents CON_MEN As ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As ToolStripMenuItem
    Friend WithEvents MENU_COPY_GRF As ToolStripMenuItem
    Friend WithEvents MENU_SAVE_GRF As ToolStripMenuItem
    Friend WithEvents MENU_COPY_STA As ToolStripMenuItem
End Class
