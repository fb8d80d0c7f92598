Partial Class CalcMonitor
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        TMR_CNT = New Short(2) {}

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.MdiParent = My.Forms.LantaNia
        My.Forms.LantaNia.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents TMR_1 As System.Windows.Forms.Timer
    Public WithEvents TMR_0 As System.Windows.Forms.Timer
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents IMG_DN_FAIL As System.Windows.Forms.PictureBox
    Public WithEvents IMG_DN_CMON As System.Windows.Forms.PictureBox
    Public WithEvents IMG_DN_PMON As System.Windows.Forms.PictureBox
    Public WithEvents IMG_UP_WMON As System.Windows.Forms.PictureBox
    Public WithEvents IMG_UP_FAIL As System.Windows.Forms.PictureBox
    Public WithEvents IMG_UP_CMON As System.Windows.Forms.PictureBox
    Public WithEvents IMG_UP_PMON As System.Windows.Forms.PictureBox
    Public WithEvents LBL_DNPIPE As System.Windows.Forms.Label
    Public WithEvents LBL_DNREG As System.Windows.Forms.Label
    Public WithEvents IMG_DN_CTRL As System.Windows.Forms.PictureBox
    Public WithEvents LBL_OUTLET As System.Windows.Forms.Label
    Public WithEvents IMG_UP_CTRL As System.Windows.Forms.PictureBox
    Public WithEvents LBL_UPREG As System.Windows.Forms.Label
    Public WithEvents LBL_INT As System.Windows.Forms.Label
    Public WithEvents LBL_SUPPLY As System.Windows.Forms.Label
    Public WithEvents IMG_UP_GRAY As System.Windows.Forms.PictureBox
    Public WithEvents IMG_DN_GRAY As System.Windows.Forms.PictureBox
    Public WithEvents FRM_SCHEMA As System.Windows.Forms.GroupBox
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents DAT_PREVIOUS As System.Windows.Forms.TextBox
    Public WithEvents CK_INCLUDE As System.Windows.Forms.CheckBox
    Public WithEvents LST_CONFIG As System.Windows.Forms.ComboBox
    Public WithEvents CMD_BACK1 As System.Windows.Forms.Button
    Public WithEvents CMD_NEXT1 As System.Windows.Forms.Button
    Public WithEvents DAT_BY As System.Windows.Forms.TextBox
    Public WithEvents DAT_NEXT As System.Windows.Forms.TextBox
    Public WithEvents DAT_DATE As System.Windows.Forms.TextBox
    Public WithEvents DAT_LOC As System.Windows.Forms.TextBox
    Public WithEvents DAT_STA_DESC As System.Windows.Forms.TextBox
    Public WithEvents DAT_LEGAL As System.Windows.Forms.TextBox
    Public WithEvents DAT_DIST_ID As System.Windows.Forms.TextBox
    Public WithEvents DAT_STA_ID As System.Windows.Forms.TextBox
    Public WithEvents LBL_PREVIOUS As System.Windows.Forms.Label
    Public WithEvents LBL_CONFIG As System.Windows.Forms.Label
    Public WithEvents LBL_STYLE As System.Windows.Forms.Label
    Public WithEvents LBL_BY As System.Windows.Forms.Label
    Public WithEvents LBL_DATE As System.Windows.Forms.Label
    Public WithEvents LBL_LOC As System.Windows.Forms.Label
    Public WithEvents LBL_STA_DESC As System.Windows.Forms.Label
    Public WithEvents LBL_LEGAL As System.Windows.Forms.Label
    Public WithEvents LBL_DIST_ID As System.Windows.Forms.Label
End Class
