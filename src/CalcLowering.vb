Imports System.IO, System.Text
Imports Microsoft.Win32


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class CalcLowering
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' TT is the only control field declared Public rather than Friend, so this ToolTip can also be
    ''' reached from outside the assembly.
    ''' </summary>
    Public TT As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' These Short and String fields are instance members, so every open copy of the form keeps its
    ''' own values. When the form is constructed, the Short fields start at 0 and the String fields
    ''' start as Nothing.
    ''' </summary>
    Private CALC_ITEM As Short
    Private FILENAME As String
    Private LOCAL_NOTES As String
    Private LOCAL_TITLE As String
    Private CALC_METHOD As Short
    Private CALC_OK As Short
    Private CANCEL_OK As Short
    Private CALC_DONE As Short
    Private LOCAL_PROJECT As String
    Private LOCAL_PREPARED As String
    Private LOCAL_REVIEWED As String
    Private FRM_INI_PATH As String

    ''' <summary>
    ''' These six fields are also typed Short, so any count or index stored in them must stay within
    ''' -32768 to 32767, or the conversion throws an OverflowException.
    ''' </summary>
    Private FORM_LOADING As Short
    Private CHANGED As Short
    Private SKIP_CLICK As Short
    Private CHANGE_MADE As Short
    Private EDIT_COL As Short
    Private EDIT_ROW As Short

    ''' <summary>
    ''' Dim at class level makes these arrays Private instance fields. They are Nothing until ReDim
    ''' or an assignment gives them storage, so indexing one before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim stationing() As Short
    ''' <summary>
    ''' Storing a fractional value in a Short element rounds to the nearest even integer on ties.
    ''' For example, 2.5 becomes 2, 3.5 becomes 4, and 1.6 becomes 2.
    ''' </summary>
    Dim depth() As Short

    Const FORMNO As Short = 116
    ''' <summary>
    ''' The extension is stored without a leading dot, so any file name or filter built from it has
    ''' to add the dot itself.
    ''' </summary>
    Const FILE_EXT As String = "lwr"

End Class
