Partial Friend Class CalcHDD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class bind to these controls' events, and Public
    ''' exposes them to the rest of the application.
    ''' </summary>
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_BACK1 As System.Windows.Forms.Button
    Public WithEvents CMD_NEXT1 As System.Windows.Forms.Button
    Public WithEvents CMD_PIPE_INFO As System.Windows.Forms.Button
    Public WithEvents CMD_SEL_PIPE As System.Windows.Forms.Button
    Public WithEvents DAT_LST_OD As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_DUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_THICK As System.Windows.Forms.TextBox
    Public WithEvents LBL_THICK As System.Windows.Forms.Label
    Public WithEvents UNITS_THICK As System.Windows.Forms.Label
    Public WithEvents LBL_OD As System.Windows.Forms.Label
    Public WithEvents FRM_PIPE As System.Windows.Forms.GroupBox
    Public WithEvents TB_pipe_data As System.Windows.Forms.TabPage
    Public WithEvents TB_bore_soil As System.Windows.Forms.TabPage
    Public WithEvents TB As System.Windows.Forms.TabControl
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents DAT_MAXPULL As System.Windows.Forms.TextBox
    Public WithEvents LBL_MAXPULL As System.Windows.Forms.Label
    Public WithEvents LBL_OTHER As System.Windows.Forms.Label
    Public WithEvents FRM_CALC As System.Windows.Forms.GroupBox
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    ''' <summary>
    ''' Initialized to an empty string, so it never holds Nothing before its first assignment.
    ''' </summary>
    Private calc_msg As String = ""

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' Makes this form a child window inside the LantaNia main form. My.Forms creates that
        ' default instance on first access, and this must run after InitializeComponent.
        MdiParent = My.Forms.LantaNia
        ' A child window cannot be seen while its parent is hidden, so the parent is shown as
        ' well.
        My.Forms.LantaNia.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call, not when the finalizer
        ' passes False.
        If Disposing Then
            ' Guards against the container never having been created.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the form's own resources are always released.
        MyBase.Dispose(Disposing)
    End Sub
End Class
