Option Explicit On
Option Strict On

Imports LantaNia.FNCT_PROP

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class CalcPipeFill
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declared without WithEvents, so no Handles clause can bind to this ToolTip's events; it is
    ''' used only through calls made on it.
    ''' </summary>
    Public TT As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents on these fields lets event handlers bind with Handles clauses. Public members can
    ''' be reached from outside the assembly's other classes, while the Friend members below are
    ''' limited to this assembly.
    ''' </summary>
    Public WithEvents CMD_PLOT As System.Windows.Forms.Button
    Public WithEvents CMD_BASE As System.Windows.Forms.Button
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents DAT_VOL As System.Windows.Forms.TextBox
    Public WithEvents DAT_VF As System.Windows.Forms.TextBox
    Public WithEvents DAT_VI As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_VOLUS As System.Windows.Forms.ComboBox
    Public WithEvents UNITS_VF As System.Windows.Forms.Label
    Public WithEvents UNITS_VOL As System.Windows.Forms.Label
    Public WithEvents LBL_VOL As System.Windows.Forms.Label
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem

#Region "Common Form Tasks"

    ''' <summary>
    ''' Per-window state lives in private fields, so two open instances of this form keep separate
    ''' values.
    ''' </summary>
    Private FILENAME As String
    Private FIRST_PAINT As Short
    Private LOCAL_NOTES As String
    Private LOCAL_TITLE As String
    Private CALC_OK As Short
    Private PATM As Single           'PATM converted to psig
    Private ZF As Single             'Compressiblity Factor
    Private LOCAL_PROJECT As String
    Private LOCAL_PREPARED As String
    Private LOCAL_REVIEWED As String
    Private CALC_DONE As Short
    Private CALC_ITEM As Short
    Private CANCEL_OK As Short
    Private IGNORED As Short
    Private FRM_INI_PATH As String

    Private FORM_LOADING As Short
    Private CHANGED As Short

    ''' <summary>
    ''' A BASE_PROP structure or class held per form instance rather than shared.
    ''' </summary>
    Private GP As BASE_PROP       ' Graphing PROPS
#End Region

#Region "Form Variables & Constants"

    ''' <summary>
    ''' FILE_EXT holds the bare extension with no leading dot, so any code that builds a file filter
    ''' or path from it must add the dot itself.
    ''' </summary>
    Private Const VER_NO As String = "GC61_PFL"
    Private Const FORMNO As Short = 60
    Private Const FORM_TITLE As String = "Pipe Fill Time"
    Private Const FILE_EXT As String = "pfl"

#End Region

    ''' <summary>
    ''' The debugger steps over this constructor because of this attribute, so breakpoints inside it
    ''' may be skipped during stepping.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' InitializeComponent must run first because it creates every control declared above.
        ' Assigning MdiParent makes this window a child of the default LantaNia form instance,
        ' which VB creates on first access through My.Forms, and the assignment throws unless that
        ' form is an MDI container.
        MdiParent = My.Forms.LantaNia
        ' An MDI child cannot be seen while its parent is hidden, so the parent is shown here to
        ' make sure this window appears once it is itself shown.
        My.Forms.LantaNia.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only for an explicit Dispose call. When False, the call comes from
        ' finalization, and managed components are left alone because they may already have been
        ' finalized.
        If Disposing Then
            ' The components container exists only if the designer created components that need
            ' it, so it may be Nothing and has to be checked first.
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' The base Form is disposed last, after the child components, so it can release the window
        ' handle and its controls once the components have been released.
        MyBase.Dispose(Disposing)
    End Sub

End Class
