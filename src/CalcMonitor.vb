Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class CalcMonitor
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public TT As ToolTip

    ''' <summary>
    ''' None of the fields below is Shared, so each open CalcMonitor window holds its own copy. Two
    ''' forms open at once never share FILENAME, CHANGED or any other state. Numeric fields start at
    ''' 0 and arrays and strings at Nothing.
    ''' </summary>
    Private CALC_ITEM As Short
    ''' <summary>
    ''' A String field starts as Nothing. Len(FILENAME) and FILENAME = "" both treat Nothing as
    ''' empty, but FILENAME.Length throws a NullReferenceException until a value is assigned.
    ''' </summary>
    Private FILENAME As String
    Private FIRST_PAINT As Short
    Private LOCAL_NOTES As String
    Private LOCAL_TITLE As String
    ''' <summary>
    ''' The flag-like fields here are Short rather than Boolean. CBool treats any nonzero value as
    ''' True, so -1 and 1 both test True, while a direct comparison such as = 1 tells them apart.
    ''' </summary>
    Private CALC_OK As Short
    ''' <summary>
    ''' A Single holds about seven significant digits, so 0.1 is stored as roughly 0.100000001.
    ''' Equality tests on values computed from it should allow for that rounding.
    ''' </summary>
    Private PATM As Single
    Private ZF As Single
    Private LOCAL_PROJECT As String
    Private LOCAL_PREPARED As String
    Private LOCAL_REVIEWED As String
    Private CALC_DONE As Short
    Private CANCEL_OK As Short
    Private FRM_INI_PATH As String
    ''' <summary>
    ''' Typed As Object, so any member call on TMR_OBJ is late-bound and resolved at run time. A
    ''' misspelt member fails only when that line executes, and late binding compiles only with
    ''' Option Strict Off.
    ''' </summary>
    Private TMR_OBJ As Object
    Private FORM_LOADING As Short
    ''' <summary>
    ''' CHANGED and CHANGE_MADE are distinct fields. Setting one never updates the other.
    ''' </summary>
    Private CHANGED As Short
    Private LBL3_ENABLED As Short
    ''' <summary>
    ''' A Short holds at most 32767. Assigning a larger Integer grid index raises an
    ''' OverflowException, and -1 from a header cell fits unchanged.
    ''' </summary>
    Private EDIT_COL As Short
    Private EDIT_ROW As Short
    Private OLD_VAL As String
    Private HILIT_IDX As Short
    Private CHANGE_MADE As Short
    Private SKIP_CLICK As Short
    Private SKIP_MOUSE_CK As Short
    Private EDIT_IDX As Short
    Private LST_OK As Short
    Private LUT_READ_ONLY As Short
    ''' <summary>
    ''' These arrays are declared without bounds and stay Nothing until ReDim sizes them. Indexing
    ''' any of them first raises a NullReferenceException, and ReDim without Preserve discards
    ''' existing contents.
    ''' </summary>
    Private PRTG() As Single
    Private TB_CAP() As String
    Private TB_BAD() As Short
    Private TMR_CNT() As Short
    Private GP As FNCT_PROP.BASE_PROP
    ''' <summary>
    ''' The three codes run 0, 1, 2 with no gaps, so they can index a zero-based three-element array
    ''' or list directly. Comparisons should use these names rather than the bare numbers.
    ''' </summary>
    Const mon_upstream_passive As Short = 0
    Const mon_downstream_passive As Short = 1
    Const mon_upstream_working As Short = 2
    ''' <summary>
    ''' Short constant used as a fixed form number. Because it is a Const, it cannot be changed per
    ''' instance.
    ''' </summary>
    Const FORMNO As Short = 30
    ''' <summary>
    ''' Windows Forms treats the ampersand as literal in a form caption. A Label with UseMnemonic
    ''' left True would treat it as a mnemonic prefix instead and hide it.
    ''' </summary>
    Const FORM_TITLE As String = "Regulator & Monitor System"
    ''' <summary>
    ''' The extension is held without a leading period, so building a file name needs the dot added.
    ''' For example, "station" &amp; "." &amp; FILE_EXT gives "station.mon".
    ''' </summary>
    Const FILE_EXT As String = "mon"

End Class
