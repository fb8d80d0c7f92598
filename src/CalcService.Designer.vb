Partial Class CalcService
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        Me.MdiParent = My.Forms.LantaNia
        My.Forms.LantaNia.Show()
        'Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents CMD_SEL_GRP As System.Windows.Forms.Button
    Public WithEvents CMD_SEL_EFV As System.Windows.Forms.Button
    Public WithEvents CMD_EFV_INFO As System.Windows.Forms.Button
    Public WithEvents CMD_RISER_INFO As System.Windows.Forms.Button
    Public WithEvents CMD_SEL_RISER As System.Windows.Forms.Button
    Public WithEvents CMD_TAP_INFO As System.Windows.Forms.Button
    Public WithEvents CMD_SEL_TAP As System.Windows.Forms.Button
    Public WithEvents CMD_SEL_PIPE As System.Windows.Forms.Button
    Public WithEvents CMD_PIPE_INFO As System.Windows.Forms.Button
    Public WithEvents UNIT_LST_ZUS As System.Windows.Forms.ComboBox
    Public WithEvents LST_MTRL As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_QUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_Q As System.Windows.Forms.TextBox
    Public WithEvents DAT_ZD As System.Windows.Forms.TextBox
    Public WithEvents DAT_PD As System.Windows.Forms.TextBox
    Public WithEvents DAT_LST_RISER As System.Windows.Forms.ComboBox
    Public WithEvents DAT_VEL As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_VELUS As System.Windows.Forms.ComboBox
    Public WithEvents CK_MULTI As System.Windows.Forms.CheckBox
    Public WithEvents DAT_L As System.Windows.Forms.TextBox
    Public WithEvents DAT_LST_D As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_DUS As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_LUS As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_TUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_T As System.Windows.Forms.TextBox
    Public WithEvents DAT_ZS As System.Windows.Forms.TextBox
    Public WithEvents DAT_PS As System.Windows.Forms.TextBox
    Public WithEvents COMP_FIT As System.Windows.Forms.ListBox
    Public WithEvents CMD_ADD As System.Windows.Forms.Button
    Public WithEvents CMD_DEL As System.Windows.Forms.Button
    Public WithEvents CMD_INS As System.Windows.Forms.Button
    Public WithEvents CMD_CLR As System.Windows.Forms.Button
    Public WithEvents DAT_E As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_EUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_LST_EQ As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
End Class
