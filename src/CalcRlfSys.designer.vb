Partial Class CalcRlfSys
	Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        TMR_CNT = New Short(2) {}

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.MdiParent = LantaNia
        LantaNia.Show()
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
    Public WithEvents DAT_PREV As System.Windows.Forms.TextBox
    Public WithEvents CMD_BACK1 As System.Windows.Forms.Button
    Public WithEvents CMD_NEXT1 As System.Windows.Forms.Button
    Public WithEvents CMD_DATE As System.Windows.Forms.Button
    Public WithEvents DAT_BY As System.Windows.Forms.TextBox
    Public WithEvents DAT_NEXT As System.Windows.Forms.TextBox
    Public WithEvents DAT_DATE As System.Windows.Forms.TextBox
    Public WithEvents DAT_LOC As System.Windows.Forms.TextBox
    Public WithEvents DAT_STA_DESC As System.Windows.Forms.TextBox
    Public WithEvents DAT_LEGAL As System.Windows.Forms.TextBox
    Public WithEvents DAT_DIST_ID As System.Windows.Forms.TextBox
    Public WithEvents DAT_STA_ID As System.Windows.Forms.TextBox
    Public WithEvents LBL_PREV As System.Windows.Forms.Label
    Public WithEvents LBL_BY As System.Windows.Forms.Label
    Public WithEvents LBL_NEXT As System.Windows.Forms.Label
    Public WithEvents LBL_DATE As System.Windows.Forms.Label
    Public WithEvents LBL_LOC As System.Windows.Forms.Label
    Public WithEvents LBL_STA_DESC As System.Windows.Forms.Label
    Public WithEvents LBL_LEGAL As System.Windows.Forms.Label
    Public WithEvents LBL_DIST_ID As System.Windows.Forms.Label
    Public WithEvents LBL_STA_ID As System.Windows.Forms.Label
    Public WithEvents FRM_1 As System.Windows.Forms.GroupBox
    Public WithEvents TB_GENERAL As System.Windows.Forms.TabPage
    Public WithEvents CMD_BACK2 As System.Windows.Forms.Button
    Public WithEvents CMD_NEXT2 As System.Windows.Forms.Button
    Public WithEvents DAT_LST_EQN_UP As System.Windows.Forms.ComboBox
    Public WithEvents DAT_OUTP_UP As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_PIN_UP As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_ZUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_Z As System.Windows.Forms.TextBox
    Public WithEvents DAT_TEMP_UP As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_TUS As System.Windows.Forms.ComboBox
    Public WithEvents COMP_UP As System.Windows.Forms.ListBox
    Public WithEvents CMD_ADD_UP As System.Windows.Forms.Button
    Public WithEvents CMD_DEL_UP As System.Windows.Forms.Button
    Public WithEvents CMD_INS_UP As System.Windows.Forms.Button
    Public WithEvents CMD_CLR_UP As System.Windows.Forms.Button
End Class
