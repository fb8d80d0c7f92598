Partial Class CalcLowering
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Class-level Dim makes these private fields; each array has two elements, indices 0 and 1,
    ''' with x in Double and delta_x in Single precision, so arithmetic mixing them widens delta_x
    ''' to Double.
    ''' </summary>
    Dim x(1) As Double, delta_x(1) As Single

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base Form constructor must run before InitializeComponent builds the controls.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        MdiParent = My.Forms.LantaNia
        ' My.Forms.LantaNia returns the project's default instance of that form, creating it on
        ' first access, so this shows the same window just set as the MDI parent, giving this
        ' child a visible container.
        My.Forms.LantaNia.Show()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True on an explicit Dispose call, the only case where managed members such
        ' as components may be released.
        If Disposing Then
            ' components stays Nothing when the designer created no container, so the check avoids
            ' a null reference.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths so the base form still releases its controls and window handle.
        MyBase.Dispose(Disposing)
    End Sub
    ''' <summary>
    ''' WithEvents lets event handlers attach to these controls through Handles clauses; being
    ''' Public, other code can reach them directly.
    ''' </summary>
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_BACK1 As System.Windows.Forms.Button
    Public WithEvents CMD_NEXT1 As System.Windows.Forms.Button
    Public WithEvents CMD_PIPE_INFO As System.Windows.Forms.Button
    Public WithEvents CMD_SEL_PIPE As System.Windows.Forms.Button
    Public WithEvents CMD_SMYS As System.Windows.Forms.Button
    Public WithEvents DAT_SMYS As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_SMYS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_LST_OD As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_DUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_THICK As System.Windows.Forms.TextBox
    Public WithEvents DAT_P As System.Windows.Forms.TextBox
    Public WithEvents LBL_PMAX As System.Windows.Forms.Label
    Public WithEvents LBL_THICK As System.Windows.Forms.Label
    Public WithEvents LBL_SMYS As System.Windows.Forms.Label
    Public WithEvents UNITS_THICK As System.Windows.Forms.Label
    Public WithEvents LBL_OD As System.Windows.Forms.Label
    Public WithEvents FRM_PIPE As System.Windows.Forms.GroupBox
    Public WithEvents TB_PIPE As System.Windows.Forms.TabPage
    Public WithEvents TB_TRENCH As System.Windows.Forms.TabPage
    Public WithEvents CMD_BACK3 As System.Windows.Forms.Button
    Public WithEvents CMD_NEXT3 As System.Windows.Forms.Button
    Public WithEvents FRM_EXPROFILE As System.Windows.Forms.GroupBox
    Public WithEvents TB_PROFILE As System.Windows.Forms.TabPage
    Public WithEvents TB As System.Windows.Forms.TabControl
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents LBL_OTHER As System.Windows.Forms.Label
    Public WithEvents FRM_CALC As System.Windows.Forms.GroupBox
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
End Class
