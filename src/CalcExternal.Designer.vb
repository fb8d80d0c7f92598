Partial Class CalcExternal
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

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

    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents LST_METHOD As System.Windows.Forms.ComboBox
    Public WithEvents FRM_METHOD As System.Windows.Forms.GroupBox
    Public WithEvents CMD_BACK1 As System.Windows.Forms.Button
    Public WithEvents CMD_NEXT1 As System.Windows.Forms.Button
    Public WithEvents CMD_PIPE_INFO As System.Windows.Forms.Button
    Public WithEvents CMD_SEL_PIPE As System.Windows.Forms.Button
    Public WithEvents CMD_MOE As System.Windows.Forms.Button
    Public WithEvents CMD_CYS As System.Windows.Forms.Button
    Public WithEvents CMD_SMYS As System.Windows.Forms.Button
    Public WithEvents DAT_SMYS As System.Windows.Forms.TextBox
    Public WithEvents DAT_CYS As System.Windows.Forms.TextBox
    Public WithEvents DAT_MOE As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_SMYS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_LST_OD As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_DUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_THICK As System.Windows.Forms.TextBox
    Public WithEvents DAT_P As System.Windows.Forms.TextBox
    Public WithEvents LST_SPEC As System.Windows.Forms.ComboBox
    Public WithEvents LST_GRADE As System.Windows.Forms.ComboBox
    Public WithEvents LBL_PMIN As System.Windows.Forms.Label
    Public WithEvents UNITS_CYS As System.Windows.Forms.Label
    Public WithEvents LBL_THICK As System.Windows.Forms.Label
    Public WithEvents UNITS_MOE As System.Windows.Forms.Label
    Public WithEvents LBL_SMYS As System.Windows.Forms.Label
    Public WithEvents UNITS_THICK As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_PMAX As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_THICK As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_OD As System.Windows.Forms.Label
    Public WithEvents LBL_SPEC As System.Windows.Forms.Label
    Public WithEvents LBL_GRADE As System.Windows.Forms.Label
    Public WithEvents LBL_OD As System.Windows.Forms.Label
    Public WithEvents FRM_PIPE As System.Windows.Forms.GroupBox
    Public WithEvents TB_PIPE As System.Windows.Forms.TabPage
    Public WithEvents CMD_BACK2 As System.Windows.Forms.Button
    Public WithEvents CMD_NEXT2 As System.Windows.Forms.Button
    Public WithEvents CMD_FILL1 As System.Windows.Forms.Button
    Public WithEvents CMD_NSM As System.Windows.Forms.Button
    Public WithEvents CMD_FILL2 As System.Windows.Forms.Button
    Public WithEvents DAT_FILL2 As System.Windows.Forms.TextBox
End Class
