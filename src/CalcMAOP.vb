Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class CalcMAOP
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Unlike the controls below, this field is not declared WithEvents, so no method in the class
    ''' can bind to the tooltip's events with a Handles clause.
    ''' </summary>
    Public TT As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Declaring the controls WithEvents lets handler methods attach through Handles clauses, and
    ''' assigning a new control to one of these fields moves those handlers to the new control
    ''' automatically.
    ''' </summary>
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents DAT_BASIS As System.Windows.Forms.TextBox
    Public WithEvents DAT_ADJF As System.Windows.Forms.TextBox
    Public WithEvents DAT_MAOP As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_PUS6 As System.Windows.Forms.ComboBox
    Public WithEvents LBL_BASIS As System.Windows.Forms.Label
    Public WithEvents LBL_ADJF As System.Windows.Forms.Label
    Public WithEvents LBL_MAOP As System.Windows.Forms.Label
    Public WithEvents FRM_4 As System.Windows.Forms.GroupBox
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents LST_METHOD As System.Windows.Forms.ComboBox
    Public WithEvents FRM_1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The context menu is a component rather than a child control, so whether it is released with
    ''' the form depends on how it is created and registered.
    ''' </summary>
    Public WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Public WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' The form's working state is held in these class-level fields rather than read back from the
    ''' controls. Because they are declared with Dim inside a class, they are Private, and each new
    ''' instance starts with zero numbers and Nothing strings.
    ''' </summary>
    Dim CALC_ITEM As Short

    Dim FILENAME As String
    Dim FIRST_PAINT As Short

    ''' <summary>
    ''' One Dim statement declares both names as String, because in VB.NET the As clause applies to
    ''' every name in the list.
    ''' </summary>
    Dim LOCAL_NOTES, LOCAL_TITLE As String
    Dim CALC_OK As Short
    Dim LOCAL_PROJECT As String
    Dim LOCAL_PREPARED As String
    Dim LOCAL_REVIEWED As String
    Dim CALC_DONE As Short
    Dim CANCEL_OK As Short
    Dim FRM_INI_PATH As String
    Dim OVERRIDE_VAL As Short
    Dim FORM_LOADING As Short
    Dim CHANGED As Short

    Dim FLAG As Boolean
    Dim SCRATCH As String

    'Stores the current calculation method.
    Dim METHOD As Short

    'Stores the current factor
    Dim FAC_IDX As Short
    Dim MTRL_IDX As Short

    'Stores MAOP basis
    Dim BASIS As Short
    'Stores the minimum MAOP factor
    Dim min_fact As Single

    ''' <summary>
    ''' Thirteen codes run without a gap from 400 to 412. Because they are Const, each use is fixed
    ''' when the code is compiled, and they cannot change while the form runs.
    ''' </summary>
    Private Const CSA_IDX_ENTER As Short = 400
    Private Const CSA_IDX_BLDG As Short = 401
    Private Const CSA_IDX_STA As Short = 402
    Private Const CSA_IDX_SREG As Short = 403
    Private Const CSA_IDX_CI As Short = 404
    Private Const CSA_IDX_OPP As Short = 405
    Private Const CSA_IDX_JOINT As Short = 406
    Private Const CSA_IDX_APP As Short = 407
    Private Const CSA_IDX_IND As Short = 408
    Private Const CSA_IDX_COM As Short = 409
    Private Const CSA_IDX_RES As Short = 410
    Private Const CSA_IDX_INREG As Short = 411
    Private Const CSA_IDX_CUST As Short = 412

    'The current version.
    Private Const VER_NO As String = "GC63_MAOP"
    ''' <summary>
    ''' These constants are Private, so only code inside this class can read them.
    ''' </summary>
    Private Const FORMNO As Short = 77
    Private Const FORM_TITLE As String = "Maximum (Allowable) Operating Pressure"
    Private Const FILE_EXT As String = "mop"

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor and treat it as designer
    ''' code.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base Form must be constructed before InitializeComponent creates the child controls
        ' and assigns them to the WithEvents fields.
        MyBase.New()
        InitializeComponent()
        ' My.Forms.LantaNia returns the project's default instance and creates it on first access.
        ' The form is then made an MDI child, which throws unless that instance is an MDI
        ' container.
        MdiParent = My.Forms.LantaNia
        ' The parent window is shown so that this child, once shown, appears inside a visible main
        ' window. Calling Show again on an open parent does no harm.
        My.Forms.LantaNia.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are released only on an explicit Dispose. When Disposing is False the
        ' call comes from finalization, and other objects may already be gone.
        If Disposing Then
            ' The components container can be Nothing when the designer registered no components,
            ' so the check avoids a null reference.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base Form's Dispose then releases the child controls and the window handle, and it
        ' must run on both paths.
        MyBase.Dispose(Disposing)
    End Sub

End Class
