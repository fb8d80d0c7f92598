<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class CalcRelief
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents on the control fields lets handler methods attach to them with Handles clauses,
    ''' and the Public ones can also be reached from outside the form.
    ''' </summary>
    Public TT As System.Windows.Forms.ToolTip
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_Q As System.Windows.Forms.TextBox
    Public WithEvents DAT_POUT As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_QUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_Z As System.Windows.Forms.TextBox
    Public WithEvents DAT_TIN As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_ZUS As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The context menu holds the calculation-table and duplicate-open items declared next.
    ''' </summary>
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_CALC_TABLE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Working state for one open calculation lives in these per-instance fields, so two copies of
    ''' the window keep separate values.
    ''' </summary>
    Dim CALC_ITEM As Short
    Dim CK_Q As Single
    Dim FILENAME As String
    Dim FIRST_PAINT As Short
    Dim LOCAL_NOTES As String
    Dim LOCAL_TITLE As String
    Dim OK_A_LIST As Short
    Dim CALC_OK As Short
    Dim VEL_LIMIT As Single
    Dim PATM As Single
    Dim ZF As Single
    Dim LOCAL_PROJECT As String
    Dim LOCAL_PREPARED As String
    Dim LOCAL_REVIEWED As String
    Dim CALC_DONE As Short
    Dim CANCEL_OK As Short
    Dim FRM_INI_PATH As String
    Dim FORM_LOADING As Short
    Dim CHANGED As Short
    Dim cg_ok As Short
    ''' <summary>
    ''' Declared as Object, so every call made through it is late bound and resolved only at run
    ''' time.
    ''' </summary>
    Dim form_calc_table As Object
    Dim ignored As Short
    Dim GP As FNCT_PROP.BASE_PROP
    Dim calc_msg As String = ""

    'Constants used
    Private Const CALC_ITEM_CG As Short = 0
    ''' <summary>
    ''' The four CALC_ITEM_* constants number the cases 0 through 3 in the same Short type as
    ''' CALC_ITEM.
    ''' </summary>
    Private Const CALC_ITEM_Q As Short = 1
    Private Const CALC_ITEM_PIN As Short = 2
    Private Const CALC_ITEM_POUT As Short = 3
    Private Const VER_NO As String = "GC62_RLF"
    Private Const FORMNO As Short = 37
    Private Const FORM_TITLE As String = "Relief Valve Values"
    ''' <summary>
    ''' The extension is stored without a leading dot.
    ''' </summary>
    Private Const FILE_EXT As String = "rlf"

    ''' <summary>
    ''' With Just My Code on, the debugger steps over this constructor instead of stopping inside
    ''' it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' My.Forms creates the default LantaNia instance on first use, and that form must be an MDI
        ' container or setting MdiParent throws, so this window always opens inside it.
        MdiParent = My.Forms.LantaNia
        ' A child form only appears inside its parent, so the parent is shown as well in case it
        ' is not yet visible.
        My.Forms.LantaNia.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only on an explicit Dispose call; on the finalizer path managed
        ' objects such as the component container are left alone.
        If Disposing Then
            ' The container may never have been created if the designer added no components that
            ' need it, so it is checked before use.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call always runs, whichever branch was taken, so the form's window handle and
        ' controls are released in both cases.
        MyBase.Dispose(Disposing)
    End Sub

End Class
