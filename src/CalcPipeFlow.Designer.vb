Partial Class CalcPipeFlow
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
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
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_PIPE_INFO As System.Windows.Forms.Button
    Public WithEvents CMD_SEL_PIPE As System.Windows.Forms.Button
    Public WithEvents DAT_E As TextBox
    Public WithEvents DAT_L As TextBox
    Public WithEvents DAT_Z2 As TextBox
    Public WithEvents DAT_P1 As TextBox
    Public WithEvents UNIT_LST_PUS As ComboBox
    Public WithEvents UNIT_LST_ZUS As ComboBox
    Public WithEvents DAT_P2 As TextBox
    Public WithEvents DAT_Z1 As TextBox
    Public WithEvents DAT_T1 As TextBox
    Public WithEvents DAT_T2 As TextBox
    Public WithEvents UNIT_LST_TUS As ComboBox
    Public WithEvents DAT_LST_D As ComboBox
    Public WithEvents UNIT_LST_DUS As ComboBox
    Public WithEvents UNIT_LST_LUS As ComboBox
    Public WithEvents DAT_R As TextBox
    Public WithEvents DAT_Q As TextBox
    Public WithEvents UNIT_LST_EUS As ComboBox
    Public WithEvents UNIT_LST_RUS As ComboBox
    Public WithEvents UNIT_LST_QUS As ComboBox
    Public WithEvents LBL_SONIC As Label
    Public WithEvents UNITS_P As Label
    Public WithEvents LBL_Z2 As Label
    Public WithEvents CALC_LBL_P2 As Label
    Public WithEvents LBL_Z1 As Label
    Public WithEvents CALC_LBL_P1 As Label
    Public WithEvents UNITS_Z As Label
    Public WithEvents UNITS_T As Label
    Public WithEvents LBL_T1 As Label
    Public WithEvents LBL_T2 As Label
    Public WithEvents LBL_ENDCOND As Label
    Public WithEvents CALC_LBL_D As Label
    Public WithEvents CALC_LBL_L As Label
    Public WithEvents CALC_LBL_Q As Label
    Public WithEvents CALC_LBL_E As Label
End Class
