Partial Class CalcLoss
    Inherits System.Windows.Forms.Form

    Private WithEvents LN_GREEN2 As PowerPacks.LineShape
    Private WithEvents LN_GREEN1 As PowerPacks.LineShape
    Private WithEvents LN_GRAY1 As PowerPacks.LineShape
    Private WithEvents LN_GRAY2 As PowerPacks.LineShape
    Private WithEvents LN_9 As PowerPacks.LineShape
    Private WithEvents ShapeContainer2 As PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer1 As PowerPacks.ShapeContainer
    Friend WithEvents FRM_COMP1 As GroupBox
    Friend WithEvents FRM_PIPE As GroupBox
    Friend WithEvents FRM_COND1 As GroupBox
    Friend WithEvents FRM_CALC1 As GroupBox
    Friend WithEvents FRM_COMP2 As GroupBox
    Friend WithEvents FRM_COND2 As GroupBox
    Friend WithEvents FRM_CALC2 As GroupBox
    Public WithEvents CMD_CON_MEN As Button
    Friend WithEvents CON_MEN As ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As ToolStripMenuItem
End Class
