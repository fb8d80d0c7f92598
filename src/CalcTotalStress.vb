<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CalcTotalStress
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
            If Disposing Then
                ' The components container is created only when the designer adds container-based
                ' components, so it can still be Nothing here.
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            ' The base call runs on both paths, so the form's window handle and child controls are
            ' always released, whether or not the container was disposed.
            MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public TT As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Controls are declared WithEvents so that handlers can attach through Handles clauses, and
    ''' assigning a new control to the field moves those handlers to it.
    ''' </summary>
    Public WithEvents LST_DUR As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_TUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_TOP As System.Windows.Forms.TextBox
    Public WithEvents LBL_DUR As System.Windows.Forms.Label
    Public WithEvents LBL_TOP As System.Windows.Forms.Label
    ''' <summary>
    ''' The group boxes only group related inputs and results on the form, so a control's meaning
    ''' comes from its own field rather than from the box that holds it.
    ''' </summary>
    Public WithEvents FRM_COND As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The allowable and result text boxes sit in the same group box as their unit labels, so each
    ''' value and its unit appear side by side.
    ''' </summary>
    Public WithEvents DAT_CALLOW As System.Windows.Forms.TextBox
    Public WithEvents DAT_LALLOW As System.Windows.Forms.TextBox
    Public WithEvents DAT_COMB As System.Windows.Forms.TextBox
    Public WithEvents DAT_LONG As System.Windows.Forms.TextBox
    Public WithEvents LBL_CALLOW As System.Windows.Forms.Label
    ''' <summary>
    ''' This context menu holds MENU_OPEN_DUP, and CMD_CON_MEN is the button declared with it.
    ''' </summary>
    Public WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Public WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button

#Region "Variables"
    ''' <summary>
    ''' None of these fields has an initializer, so the Short fields start at 0 and the String
    ''' fields start as Nothing until code assigns them.
    ''' </summary>
    Private CALC_ITEM As Short
    Private FILENAME As String
    Private FIRST_PAINT As Short
    Private LOCAL_NOTES As String
    Private LOCAL_TITLE As String
    Private CALC_OK As Short
    Private LOCAL_PROJECT As String
    Private LOCAL_PREPARED As String
    Private LOCAL_REVIEWED As String
    Private CALC_DONE As Short
    Private CANCEL_OK As Short
    Private FRM_INI_PATH As String
    Private FORM_LOADING As Short
    Private CHANGED As Short
    ''' <summary>
    ''' These constants are fixed when the class is compiled and cannot change while the form runs.
    ''' </summary>
    Const VER_NO As String = "GC60_LON"
    Const FORMNO As Short = 96
    Const FORM_TITLE As String = "Total Pipe Stress"
    ''' <summary>
    ''' The extension is stored without a leading period, so any file name or filter built from it
    ''' has to add the period itself.
    ''' </summary>
    Const FILE_EXT As String = "tls"
#End Region

    ''' <summary>
    ''' With DebuggerNonUserCode, the debugger's Just My Code setting steps over this constructor
    ''' instead of into it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
        ' Setting MdiParent makes this form a child shown inside the LantaNia window, and it throws
        ' an ArgumentException unless LantaNia has IsMdiContainer set to true. My.Forms creates the
        ' default LantaNia instance if none exists yet, so building this form can create the main
        ' window.
        MdiParent = My.Forms.LantaNia
        ' The parent is shown here, so a child form built before the main window is visible still
        ' has a visible container to appear in.
        My.Forms.LantaNia.Show()
    End Sub

End Class
