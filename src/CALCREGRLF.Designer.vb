Partial Class CalcRegRlf
    Inherits System.Windows.Forms.Form

    Dim TMR_CNT(2) As Short

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.MdiParent = My.Forms.LantaNia
        My.Forms.LantaNia.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents TMR_1 As System.Windows.Forms.Timer
    Public WithEvents TMR_0 As System.Windows.Forms.Timer
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_BASE As System.Windows.Forms.Button
    Public WithEvents IMG_RLFOPEN As System.Windows.Forms.PictureBox
    Public WithEvents IMG_REGFAIL As System.Windows.Forms.PictureBox
    Public WithEvents LBL_OUTLET As System.Windows.Forms.Label
    Public WithEvents LBL_STACK As System.Windows.Forms.Label
    Public WithEvents LBL_RLF As System.Windows.Forms.Label
    Public WithEvents IMG_RLFCLOSED As System.Windows.Forms.PictureBox
    Public WithEvents IMG_REGNORM As System.Windows.Forms.PictureBox
    Public WithEvents LBL_REG As System.Windows.Forms.Label
    Public WithEvents LBL_INT As System.Windows.Forms.Label
    Public WithEvents LBL_SUPPLY As System.Windows.Forms.Label
    Public WithEvents IMG_REG_GRAY As System.Windows.Forms.PictureBox
    Public WithEvents IMG_RLF_GRAY As System.Windows.Forms.PictureBox
    Public WithEvents FRM_SCHEMA As System.Windows.Forms.GroupBox
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents DAT_PREVIOUS As System.Windows.Forms.TextBox
    Public WithEvents CK_INCLUDE As System.Windows.Forms.CheckBox
    Public WithEvents LST_MODE As System.Windows.Forms.ComboBox
    Public WithEvents CMD_BACK1 As System.Windows.Forms.Button
    Public WithEvents CMD_NEXT1 As System.Windows.Forms.Button
    Public WithEvents DAT_STA_ID As System.Windows.Forms.TextBox
    Public WithEvents DAT_DIST_ID As System.Windows.Forms.TextBox
    Public WithEvents DAT_LEGAL As System.Windows.Forms.TextBox
    Public WithEvents DAT_STA_DESC As System.Windows.Forms.TextBox
    Public WithEvents DAT_LOC As System.Windows.Forms.TextBox
    Public WithEvents DAT_DATE As System.Windows.Forms.TextBox
    Public WithEvents DAT_NEXT As System.Windows.Forms.TextBox
    Public WithEvents DAT_BY As System.Windows.Forms.TextBox
    Public WithEvents CMD_CALCDATE As System.Windows.Forms.Button
    Public WithEvents LBL_PREVIOUS As System.Windows.Forms.Label
    Public WithEvents LBL_STYLE As System.Windows.Forms.Label
    Public WithEvents LBL_STA_ID As System.Windows.Forms.Label
    Public WithEvents LBL_DIST_ID As System.Windows.Forms.Label
    Public WithEvents LBL_LEGAL As System.Windows.Forms.Label
    Public WithEvents LBL_STA_DESC As System.Windows.Forms.Label
    Public WithEvents LBL_LOC As System.Windows.Forms.Label
    Public WithEvents LBL_DATE As System.Windows.Forms.Label
    Public WithEvents LBL_NEXT As System.Windows.Forms.Label
    Public WithEvents LBL_BY As System.Windows.Forms.Label
    Public WithEvents FRM_GENERAL As System.Windows.Forms.GroupBox
    Public WithEvents TB_GENERAL As System.Windows.Forms.TabPage
    Public WithEvents DAT_Q_SUP As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_EUS As System.Windows.Forms.ComboBox
End Class
