Partial Class CalcService
    Inherits System.Windows.Forms.Form

    Private WithEvents LN_5 As PowerPacks.LineShape
    Private WithEvents LN_2 As PowerPacks.LineShape
    Private WithEvents LN_3 As PowerPacks.LineShape
    Private WithEvents LN_4 As PowerPacks.LineShape
    Private WithEvents LN_1 As PowerPacks.LineShape
    Private WithEvents ShapeContainer1 As PowerPacks.ShapeContainer
    Public WithEvents CMD_CON_MEN As Button
    Friend WithEvents CON_MEN As ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As ToolStripMenuItem
End Class
