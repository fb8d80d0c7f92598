Option Strict Off
Option Explicit On

Imports System.IO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class CalcRegulator
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declares the controls of the regulator sizing form, the private state it keeps between
    ''' events (which value to solve for, file name, title-block text, local atmospheric pressure
    ''' and elevation, and several Short flags), and the constants that code which value is solved
    ''' and which list style is shown. The constructor builds the controls first, then makes the
    ''' form an MDI child of the main LantaNia window and shows that window. Dispose releases the
    ''' designer component container before handing off to the base form.
    ''' </summary>
    Public TT As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Controls declared WithEvents can have their handlers attached with Handles clauses; TT is a
    ''' plain field because only its tooltip text is set, not its events.
    ''' </summary>
    Public WithEvents CMD_BASE As System.Windows.Forms.Button
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents DAT_LST_DROOP As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_DROOP As System.Windows.Forms.ComboBox
    Public WithEvents DAT_PSET As System.Windows.Forms.TextBox
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_CALC_TABLE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' CALC_ITEM is a Short, so until it is assigned it holds 0, which equals CALC_ITEM_P2, meaning
    ''' an unset choice reads as outlet pressure.
    ''' </summary>
    Private CALC_ITEM As Short 'Marks which component to calculate
    Private CALC_ITEM_2 As Short
    Private FILENAME As String
    Private FIRST_PAINT As Short 'Marks first time through flag
    Private OK_LIST As Short
    Private OK_CG As Short

    'Local States To Print Title Block
    Private LOCAL_NOTES As String
    Private LOCAL_TITLE As String
    Private CALC_OK As Short
    Private PATM As Single 'Local Atm Pressure
    Private ZF As Single 'Local Elevation
    Private LOCAL_PROJECT As String
    Private LOCAL_PREPARED As String
    Private LOCAL_REVIEWED As String
    Private CALC_DONE As Short
    Private CANCEL_OK As Short
    Private FRM_INI_PATH As String
    Private FORM_LOADING As Short
    Private CHANGED As Short
    Private pset_str As String
    ''' <summary>
    ''' Gas property record of type FNCT_PROP.BASE_PROP, kept on the form between calls.
    ''' </summary>
    Dim GP As FNCT_PROP.BASE_PROP

    ''' <summary>
    ''' Typed as Object, so any member call on it is late bound, which Option Strict Off allows; a
    ''' misspelled member name only fails at run time.
    ''' </summary>
    Dim form_calc_table As Object

    ''' <summary>
    ''' Codes for the value being solved for: 1, 2 and 3 are consecutive, but outlet pressure is 0,
    ''' the pressure code is 4 and set pressure is 7, so any code that checks a range must compare
    ''' against these named constants rather than assume a sequence.
    ''' </summary>
    Const CALC_ITEM_CG As Short = 1
    Const CALC_ITEM_Q As Short = 2
    Const CALC_ITEM_P1 As Short = 3
    Const CALC_ITEM_P2 As Short = 0
    Const CALC_ITEM_PP2 As Short = 4
    Const CALC_ITEM_SP As Short = 7


    ''' <summary>
    ''' The list style values skip 1, so a style must be one of these two named values.
    ''' </summary>
    Const CG_STYLE_NORM As Integer = 0 '0 to display standard list
    Const CG_STYLE_OPEN As Integer = 2 '2 to display open list

    Dim calc_msg As String = ""

    'VERSION INFO
    '-Structure Based Code

    Const VER_NO As String = "GC61_REG" ' Used for Data File Name

    Const FORMNO As Short = 22 ' Needed for Clipboard In and Out
    ''' <summary>
    ''' The $ type character makes this a String constant.
    ''' </summary>
    Const FORM_TITLE$ = "Regulator Values"
    Const FILE_EXT As String = "reg"

    ''' <summary>
    ''' Fixed caption texts for the three pressure roles the form can solve for or accept as input.
    ''' </summary>
    Const op_str As String = "Outlet Pressure"
    Const sp_str As String = "Set Pressure"
    Const ip_str As String = "Inlet Pressure"

    ''' <summary>
    ''' The order matters: InitializeComponent must build the controls before anything else touches
    ''' the form, and the parent is shown so the child has a visible MDI window to appear in.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' My.Forms.LantaNia returns the default instance of the main form, creating it if it does
        ' not yet exist.
        MdiParent = My.Forms.LantaNia
        My.Forms.LantaNia.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not during finalization;
        ' components stays Nothing when the designer created no container, hence the guard.
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call always runs, so the window handle and child controls are released on both
        ' paths.
        MyBase.Dispose(Disposing)
    End Sub

End Class
