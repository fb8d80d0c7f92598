<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class CalcBendStress
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Runs the designer setup first so every control field below exists before anything else
    ''' touches the form, then attaches the form to the application's main window.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' My.Forms.LantaNia returns the project's default instance of the LantaNia form, creating it
        ' on first access, so every copy of this form becomes a child of that one shared instance;
        ' Windows Forms throws an ArgumentException if that form is not an MDI container.
        MdiParent = My.Forms.LantaNia
        ' Showing the parent after assigning it gives the child a visible container; calling Show
        ' on a form that is already visible has no further effect.
        My.Forms.LantaNia.Show()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only when Dispose is called explicitly, not from the finalizer, so the
        ' component container is released only on that path.
        If Disposing Then
            ' components stays Nothing when the designer created no components that need disposal,
            ' which is why it is checked before use.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both cases so the window handle and the child controls are always
        ' released.
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' The ToolTip is declared without WithEvents, so no Handles clause can bind to its events.
    ''' </summary>
    Public TT As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets handlers declared with a Handles clause on these fields attach
    ''' automatically, and assigning a new control to the field moves those handlers to the new
    ''' control.
    ''' </summary>
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents UNIT_LST_MAXUS As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The ContextMenuStrip and its menu item are declared WithEvents like the buttons, so their
    ''' clicks can be handled through Handles clauses.
    ''' </summary>
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
#End Region

    ''' <summary>
    ''' Dim at class level declares Private fields, so each form instance keeps its own copies of
    ''' these values. Until they are set, Short fields start at zero and String fields start as
    ''' Nothing.
    ''' </summary>
    Dim CALC_ITEM As Short
    Dim CALC_ITEM_2 As Short
    Dim FILENAME As String
    Dim FIRST_PAINT As Short
    Dim LOCAL_NOTES As String
    Dim LOCAL_TITLE As String
    ''' <summary>
    ''' A Single holds about seven significant digits, so any result computed from MOI or SM carries
    ''' no more precision than that.
    ''' </summary>
    Dim MOI As Single
    Dim SM As Single
    Dim CALC_OK As Short
    Dim LOCAL_PROJECT As String
    Dim LOCAL_PREPARED As String
    Dim LOCAL_REVIEWED As String
    Dim CALC_DONE As Short
    Dim CANCEL_OK As Short
    Dim FRM_INI_PATH As String
    Dim FORM_LOADING As Short
    Dim CHANGED As Short

    ''' <summary>
    ''' Const values are fixed at compile time and are shared by every instance of the form.
    ''' </summary>
    Private Const VER_NO As String = "GC60_BND"
    Private Const FORMNO As Short = 19
    Private Const FORM_TITLE As String = "Bending Stress For Spans"
    ''' <summary>
    ''' The extension is stored without a leading dot.
    ''' </summary>
    Private Const FILE_EXT As String = "bnd" 'EXTENSION FOR SAVE FUNCTIONS
End Class
