Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class CalcHDD
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' TT is Public while the other controls are Friend, so code outside the assembly can reach
    ''' this ToolTip through a form instance. It is not WithEvents, so no Handles clause can bind to
    ''' its events, and any handler must be attached with AddHandler.
    ''' </summary>
    Public TT As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' Fields declared with Dim at class level are Private. Numeric ones start at zero and String
    ''' ones start as Nothing until code assigns them, so code that reads a String field before it
    ''' is set must allow for Nothing.
    ''' </summary>
    Dim CALC_ITEM As Short
    Dim FILENAME As String
    Dim FIRST_PAINT As Short
    Dim LOADING As Short
    Dim LOCAL_NOTES As String
    Dim LOCAL_TITLE As String
    Dim CALC_METHOD As Short
    ''' <summary>
    ''' In a VB.NET declaration list the trailing As clause applies to every name before it, so
    ''' CALC_OK and CANCEL_OK are both Short. With Option Strict Off, assigning a wider value to a
    ''' Short compiles without a cast and throws OverflowException at run time if the value lies
    ''' outside -32768 to 32767.
    ''' </summary>
    Dim CALC_OK, CANCEL_OK As Short
    Dim CALC_DONE As Short
    Dim LOCAL_PROJECT As String
    Dim LOCAL_PREPARED As String
    Dim LOCAL_REVIEWED As String
    Dim FRM_INI_PATH As String
    Dim FORM_LOADING As Short
    Dim CHANGED As Short
    Dim I, J As Single
    Dim SKIP_CLICK As Short
    Dim CHANGE_MADE As Short
    ''' <summary>
    ''' Double keeps more precision than the Single fields above, so a value scaled by this factor
    ''' keeps that precision unless it is stored into a Single.
    ''' </summary>
    Dim pre_output_unit_fact As Double

    ''' <summary>
    ''' These Private constants are fixed at compile time and visible only within this class.
    ''' </summary>
    Private Const CALC_VERNO As String = "GC60_HDD"
    ''' <summary>
    ''' CALC_FORMNO is typed Short, so arithmetic that mixes it with Integer values widens it to
    ''' Integer.
    ''' </summary>
    Private Const CALC_FORMNO As Short = 117
    Private Const FORM_TITLE As String = "Horizontal Directional Drilling"
    ''' <summary>
    ''' The extension value carries no leading dot.
    ''' </summary>
    Private Const FILE_EXT As String = "hdd"

End Class
