Partial Class CalcMonitor
    Inherits System.Windows.Forms.Form

    Public WithEvents CMD_CALCDATE As System.Windows.Forms.Button
    Friend WithEvents GRD_REQS As System.Windows.Forms.DataGridView
    Friend WithEvents GRD_LIMITS As System.Windows.Forms.DataGridView
    Public WithEvents DAT_REQS As System.Windows.Forms.TextBox
    Public WithEvents LST_REQS As System.Windows.Forms.ComboBox
    Public WithEvents LST_MODE As System.Windows.Forms.ComboBox

    Private WithEvents LN_SNS_WK2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_SNS_WK1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_OUT As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_DOWN As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_INT As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_SNS_DN1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_SNS_DN2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_SNS_UP3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_SNS_UP2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_SNS_UP1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents _Line1_19 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents _Line1_0 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents _ln_9 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents _ln_12 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents _ln_17 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents _ln_3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents _ln_6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents _ln_11 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents _ln_19 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents _ln_0 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents _ln_15 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents _ln_18 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents _ln_10 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents _ln_13 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents _ln_8 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents _Line1_2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents _Line1_1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents ShapeContainer10 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer9 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer8 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer7 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer6 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer5 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer4 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents LN_SUPPLY As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_DN_GRAY As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_SP_GRAY As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_INT_GRAY As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_OUT_GRAY As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents LST_CODE As System.Windows.Forms.ComboBox
    Public WithEvents LBL_CODE As System.Windows.Forms.Label
    Friend WithEvents FRM_QCOMP As System.Windows.Forms.GroupBox
    Public WithEvents DAT_MAXCAP As System.Windows.Forms.TextBox
    Public WithEvents DAT_REQCAP As System.Windows.Forms.TextBox
    Public WithEvents LBL_MAXCAP As System.Windows.Forms.Label
    Public WithEvents LBL_REQCAP As System.Windows.Forms.Label
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem

End Class
