Partial Class CalcPipePurge
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        Me.MdiParent = My.Forms.LantaNia
        My.Forms.LantaNia.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents LST_METHOD As System.Windows.Forms.ComboBox
    Public WithEvents FRM_1 As System.Windows.Forms.GroupBox
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents DAT_EVENT As System.Windows.Forms.TextBox
    Public WithEvents DAT_VEL As System.Windows.Forms.TextBox
    Public WithEvents DAT_PSUP As System.Windows.Forms.TextBox
    Public WithEvents DAT_VSF As System.Windows.Forms.TextBox
    Public WithEvents DAT_CALC As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_TIMEUS As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_VELUS As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_QUS As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_LUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_SLUG As System.Windows.Forms.TextBox
    Public WithEvents DAT_DEFF As System.Windows.Forms.TextBox
    Public WithEvents DAT_TIME As System.Windows.Forms.TextBox
    Public WithEvents DAT_VOLEX As System.Windows.Forms.TextBox
    Public WithEvents OPT_TIME As System.Windows.Forms.RadioButton
    Public WithEvents OPT_VOLEX As System.Windows.Forms.RadioButton
    Public WithEvents UNITS_PER1 As System.Windows.Forms.Label
    Public WithEvents FRM_3 As System.Windows.Forms.GroupBox
    Public WithEvents OPT_NP As System.Windows.Forms.RadioButton
    Public WithEvents OPT_AIRP As System.Windows.Forms.RadioButton
    Public WithEvents OPT_GASP As System.Windows.Forms.RadioButton
    Public WithEvents FRM_5 As System.Windows.Forms.GroupBox
    Public WithEvents OPT_NI As System.Windows.Forms.RadioButton
    Public WithEvents OPT_GASI As System.Windows.Forms.RadioButton
    Public WithEvents OPT_AIRI As System.Windows.Forms.RadioButton
    Public WithEvents FRM_4 As System.Windows.Forms.GroupBox
    Public WithEvents CK_ATMOP As System.Windows.Forms.CheckBox
    Public WithEvents DAT_POUT As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_VOLUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_NUM As System.Windows.Forms.TextBox
    Public WithEvents COMP_VENT As System.Windows.Forms.ListBox
    Public WithEvents CMD_ADD2 As System.Windows.Forms.Button
    Public WithEvents CMD_DEL2 As System.Windows.Forms.Button
    Public WithEvents CMD_INS2 As System.Windows.Forms.Button
    Public WithEvents CMD_CLR2 As System.Windows.Forms.Button
    Public WithEvents LST_EQ As System.Windows.Forms.ComboBox
End Class
