'---------------------------------------------------------------------------------------
' Class:   Calc_Blowdown
'
' Purpose: Time dependent calculation for Blowdown cases
'
' Started: December 3 2011
'---------------------------------------------------------------------------------------
'

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class CalcBlowDown
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------------------
    ' Description of constants
    '---------------------------------------------------------------------------------------

    ''' <summary>
    ''' FORMNO, FORM_TITLE and FILE_EXT are compile-time constants private to this class, so other
    ''' forms in the program can declare the same names with their own values without a clash.
    ''' </summary>
    Const FORMNO As Short = 2
    Const FORM_TITLE As String = "Blowdown Time"
    Const FILE_EXT As String = "bld"

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The ToolTip is created in InitializeComponent, which is not shown here, so it stays Nothing
    ''' until the constructor has run that call.
    ''' </summary>
    Public TT As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' The controls are declared WithEvents so that event handlers elsewhere in this partial class
    ''' can attach with Handles clauses. Because the class itself is Friend, the Public controls are
    ''' no more visible outside the assembly than the Friend ones.
    ''' </summary>
    Public WithEvents CMD_BASE As System.Windows.Forms.Button
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents UNIT_LST_VOLUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_VOLREM As System.Windows.Forms.TextBox
    Public WithEvents DAT_VOLOUT As System.Windows.Forms.TextBox
    Public WithEvents LBL_VOLREM As System.Windows.Forms.Label
    Public WithEvents LBL_VOLOUT As System.Windows.Forms.Label
    Public WithEvents FRM_CALC As System.Windows.Forms.GroupBox
    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents CMD_SEL_PIPE3 As System.Windows.Forms.Button
    Friend WithEvents FRM_SEGMENT As System.Windows.Forms.GroupBox
    Friend WithEvents FRM_COND As System.Windows.Forms.GroupBox
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem

    '---------------------------------------------------
    ' Local Module Level Declarations for this Form
    '    Declared as PRIVATE to AVOID CONFLICTS with other Form
    '---------------------------------------------------

    Private CALC_ITEM As Short
    ''' <summary>
    ''' Each of these fields belongs to one instance of the form, so two blowdown windows open at
    ''' the same time keep separate file names, notes and flags.
    ''' </summary>
    Private FILENAME As String
    Private FIRST_PAINT As Short

    Private LOCAL_NOTES As String
    Private LOCAL_TITLE As String
    ''' <summary>
    ''' CALC_OK, CALC_DONE, CANCEL_OK, IGNORED, FORM_LOADING and CHANGED are declared as Short
    ''' rather than Boolean, so any code that tests them must compare against the values the rest of
    ''' the class assigns.
    ''' </summary>
    Private CALC_OK As Short

    ''' <summary>
    ''' PATM, ZB, ZF1 and ZF2 are Single, which gives only about seven significant digits to any
    ''' arithmetic done with them.
    ''' </summary>
    Private PATM As Single
    Private ZB As Single
    Private ZF1 As Single
    Private ZF2 As Single

    Private LOCAL_PROJECT As String
    Private LOCAL_PREPARED As String
    Private LOCAL_REVIEWED As String
    Private CALC_DONE As Short
    Private CANCEL_OK As Short
    Private IGNORED As Short
    Private FRM_INI_PATH As String
    Private FORM_LOADING As Short
    Private CHANGED As Short

    ''' <summary>
    ''' GP is typed as FNCT_PROP.BASE_PROP, and each form instance holds its own reference.
    ''' </summary>
    Private GP As FNCT_PROP.BASE_PROP

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor by default, so breakpoints
    ''' need Just My Code turned off.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
        ' InitializeComponent must run before this line so that every control exists before the
        ' form is attached. Setting MdiParent makes this form a child window of the
        ' My.Forms.LantaNia default instance, and it throws an ArgumentException if that form is
        ' not an MDI container.
        MdiParent = My.Forms.LantaNia
        ' Referencing My.Forms.LantaNia creates its default instance if none exists yet, and
        ' showing it makes sure the child has a visible parent window to appear in.
        My.Forms.LantaNia.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only for an explicit Dispose call and False when the finalizer runs,
        ' so the component container is released only on the explicit path.
        If Disposing Then
            ' components is never assigned in the code shown, so the Nothing check keeps Dispose
            ' from failing when the field is unset.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base Form cleanup runs on both paths, so the window handle and the child controls
        ' are released even when components is Nothing.
        MyBase.Dispose(Disposing)
    End Sub

End Class
