<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class CalcLoss
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' TT is declared Public without WithEvents, so no Handles clause in the class can bind to its
    ''' events; because the class itself is Friend, Public still limits it to this assembly.
    ''' </summary>
    Public TT As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' These private fields are set only from code, not by the designer, and are not controls.
    ''' </summary>
    Private CALC_ITEM As Short
    ''' <summary>
    ''' A String field starts as Nothing, and in VB an = comparison treats Nothing as equal to "",
    ''' so an unset FILENAME compares equal to an empty name.
    ''' </summary>
    Private FILENAME As String
    Private FIRST_PAINT As Short
    ''' <summary>
    ''' The LOCAL_ strings also start as Nothing until something assigns them.
    ''' </summary>
    Private LOCAL_NOTES As String
    Private LOCAL_TITLE As String
    Private CALC_OK As Short
    Private LOCAL_PROJECT As String
    Private LOCAL_PREPARED As String
    Private LOCAL_REVIEWED As String
    Private CALC_DONE As Short
    Private CANCEL_OK As Short
    ''' <summary>
    ''' P1A, P2A and P3A are Single, which keeps only about seven significant digits, so results
    ''' carried through them lose precision compared with Double.
    ''' </summary>
    Private P1A As Single
    Private P2A As Single
    Private P3A As Single
    Private FRM_INI_PATH As String
    ''' <summary>
    ''' TMR_OBJ is typed Object, so any member use on it needs a cast or late binding, and no member
    ''' is checked at compile time.
    ''' </summary>
    Private TMR_OBJ As Object
    Private FORM_LOADING As Short
    Private CHANGED As Short
    Private GP As FNCT_PROP.BASE_PROP

    ''' <summary>
    ''' Const values are copied into every place that uses them when the code is compiled, so
    ''' changing one here takes effect only after a rebuild.
    ''' </summary>
    Private Const VER_NO As String = "GC61_LOS"
    Private Const FORMNO As Short = 25
    Private Const FORM_TITLE As String = "Gas Loss From Damage"
    ''' <summary>
    ''' FILE_EXT holds the extension without a leading dot.
    ''' </summary>
    Private Const FILE_EXT As String = "los"
End Class
