Imports System.IO
Imports System.Diagnostics
Imports System.Drawing.Printing


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class CalcGasProp
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public TT As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets the class bind handlers to these buttons with Handles clauses, and assigning
    ''' a new control to one of these fields moves that binding to the new control.
    ''' </summary>
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_BASE As System.Windows.Forms.Button
    ''' <summary>
    ''' A context menu strip and its menu item, held as WithEvents fields so a Handles clause can
    ''' react when the item is clicked.
    ''' </summary>
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Form-level state shared by every method of this form instance; Dim at class level makes
    ''' these fields Private.
    ''' </summary>
    Dim FILENAME As String      'CURRENT FILE
    Dim LOCAL_NOTES As String   'NOTES FIELD
    Dim LOCAL_TITLE As String   'TITLE FIELD
    ''' <summary>
    ''' These Short fields serve as flags: assigning True stores -1 and False stores 0, and any
    ''' nonzero value tests True in an If, so a flag set to 1 also counts as set.
    ''' </summary>
    Dim CALC_OK As Short          'PROGRAM STATUS
    Dim CALC_DONE As Short        'PROGRAM COMPLETED
    Dim CANCEL_OK As Short        'CANCEL UNIT CONVERSION.
    Dim FIRST_PAINT As Short      'FIRST TIME PAINT
    Dim LOCAL_PROJECT As String 'PROJECT FIELD
    Dim LOCAL_PREPARED As String 'PREPARE FIELD
    Dim LOCAL_REVIEWED As String 'REVIEW FIELD
    ''' <summary>
    ''' Single keeps only about seven significant digits, so a value held here and printed may
    ''' differ from the typed text past that point.
    ''' </summary>
    Dim PATM As Single          'PRESSURE 
    Dim ZB As Single            'COMPRESSIBILITY FACTOR.
    Dim ZBAIR As Single         'AIR COMPRESSIBILTY FACTOR.
    Dim IGNORED As Short 'IGNORE EVENTS
    Dim FRM_INI_PATH As String 'PATH.
    ''' <summary>
    ''' Also Short flags, following the same -1/0 rule as the flags above.
    ''' </summary>
    Dim FORM_LOADING As Short
    Dim CHANGED As Short
    Dim GP As FNCT_PROP.BASE_PROP

    ''' <summary>
    ''' Constants are fixed at compile time and shared by every instance of the form; FILE_EXT holds
    ''' the extension without a leading dot.
    ''' </summary>
    Const VER_NO As String = "GC61_PRP"
    Const FORMNO As Short = 11
    Const FORM_TITLE As String = "Physical Properties"
    Const FILE_EXT As String = "prp"

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor by default when Just My
    ''' Code is on.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' InitializeComponent must run first so the controls exist before the form is attached;
        ' My.Forms.LantaNia returns the default instance and creates it on first use, and setting
        ' MdiParent throws ArgumentException unless that form has IsMdiContainer set.
        Me.MdiParent = My.Forms.LantaNia
        ' Showing the parent makes sure the MDI container is visible, so this child does not open
        ' inside a hidden window.
        My.Forms.LantaNia.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True when Dispose is called in code and False when called from the
        ' finalizer, where managed objects may already be gone and must not be touched.
        If Disposing Then
            ' The Nothing test guards against a NullReferenceException when no component container
            ' was ever created.
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both cases and releases the window handle and child controls;
        ' skipping it would leak them.
        MyBase.Dispose(Disposing)
    End Sub

End Class
