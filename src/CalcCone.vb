Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class CalcCone
	Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' The tooltip is declared without WithEvents, so no Handles clause in the class can attach to
    ''' its events; every control below that carries WithEvents can have its events wired through
    ''' Handles clauses.
    ''' </summary>
    Public TT As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Because the field is WithEvents, assigning a different Button to it detaches handlers from
    ''' the old control and attaches them to the new one; Public lets code outside the assembly
    ''' reach it.
    ''' </summary>
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents LST_METHOD As System.Windows.Forms.ComboBox
    Public WithEvents FRM_METHOD As System.Windows.Forms.GroupBox
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents CMD_BASE As System.Windows.Forms.Button
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_CALC_TABLE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FRM_OTHER As System.Windows.Forms.GroupBox
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem

	Private LOCAL_NOTES As String 'Notes for this calculation
    Private LOCAL_TITLE As String 'Title for this calculation

    Private GP As FNCT_PROP.BASE_PROP

    ''' <summary>
    ''' These are Single, which keeps about seven significant digits, so any value stored here is
    ''' rounded to that precision.
    ''' </summary>
    Private PATM As Single
    Private ZB As Single
    Private ZF As Single

    Private LOCAL_PROJECT As String 'Description of jobsite/wellsite
    Private LOCAL_PREPARED As String 'Name of person preparing the document
    Private LOCAL_REVIEWED As String 'Name of person reviewing the document

    ''' <summary>
    ''' Like the other Short fields, this starts at 0 until something assigns it.
    ''' </summary>
    Private CALC_DONE As Short

    Private CANCEL_OK As Short
    Private IGNORED As Short

    Private ROE As Single
    Private ROESTP As Single

    Private FORM_LOADING As Short

    Private CHANGED As Short
    ''' <summary>
    ''' Declared as Object, so with Option Strict Off any member used on it is resolved at run time
    ''' and a missing member fails only when that call runs.
    ''' </summary>
    Private form_calc_table As Object
#Region "Globals Form Calc"
    Private CALC_ITEM As Short
    ''' <summary>
    ''' Three distinct codes, 1 to 3, named for the cone, differential-pressure and flow items;
    ''' CALC_ITEM is a Short and can hold any one of them.
    ''' </summary>
    Private Const CALC_ITEM_CONE As Short = 1
    Private Const CALC_ITEM_DP As Short = 2
    Private Const CALC_ITEM_Q As Short = 3

    Private Const CALC_TABLE_CONE As Short = 7

    Private DETAIL As String

    Private FILENAME As String
    Private FIRST_PAINT As Short
    Private CALC_OK As Short

    'Used for messages from the GAS calc module
    Dim calc_msg As String = ""

    ''' <summary>
    ''' Unlike calc_msg, which starts as an empty string, this string field starts as Nothing until
    ''' assigned.
    ''' </summary>
    Private FRM_INI_PATH As String
#End Region

#Region "constant parameters"
	Private Const VER_NO As String = "GC61_CONE" 'Version Number and name of this module
    Private Const FORMNO As Short = 23
	Private Const FORM_TITLE As String = "Cone Meter Values"
	''' <summary>
	''' Stored without a leading dot.
	''' </summary>
	Private Const FILE_EXT As String = "vcm"
#End Region

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base Form constructor runs first, then the designer setup builds the controls, so
        ' nothing below touches a control before it exists.
        MyBase.New()
        InitializeComponent()
        ' My.Forms creates the LantaNia default instance on first access, so both lines use the
        ' same parent object; setting MdiParent makes this form a child drawn inside that parent,
        ' and the parent must be an MDI container or the assignment throws.
        MdiParent = My.Forms.LantaNia
        ' The parent is shown after the child is attached, so the child appears inside a visible
        ' parent; showing a form that is already visible leaves it visible.
        My.Forms.LantaNia.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only for an explicit Dispose call and False when the finalizer runs,
        ' so the components container is released only on the explicit path.
        If Disposing Then
            ' The container can still be Nothing, for example when construction failed before it
            ' was created, so it is checked before use.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call is outside both checks, so it runs on both paths and the form's own window
        ' and resources are released whether or not the container existed.
        MyBase.Dispose(Disposing)
    End Sub
End Class
