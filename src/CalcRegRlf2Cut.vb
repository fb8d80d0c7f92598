#Region "Imports Statements"

Imports System.Math
Imports Microsoft.VisualBasic.PowerPacks

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public TT As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' FRM_QCOMP holds four boxes in the order REG1, RLFV1, RLFV2, REG2, each with a matching LBL_
    ''' caption.
    ''' </summary>
    Friend WithEvents FRM_QCOMP As System.Windows.Forms.GroupBox
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' Choosing a ToolStripMenuItem raises its Click event, which a Handles clause can bind to
    ''' because the field is WithEvents.
    ''' </summary>
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem

#Region "Variables declaration"

    ''' <summary>
    ''' Int16 fields such as this one start at 0 when the form is constructed and hold values from
    ''' -32768 to 32767.
    ''' </summary>
    Private REGCODE As Int16

    ''' <summary>
    ''' These Int16 state fields all start at 0. Visual Basic checks integer overflow by default, so
    ''' arithmetic that passes 32767 raises an OverflowException rather than wrapping.
    ''' </summary>
    Private CALC_ERR As Int16
    ''' <summary>
    ''' String fields start as Nothing. The VB = operator and Len treat Nothing as an empty string,
    ''' but calling members such as Length or Trim on it throws a NullReferenceException.
    ''' </summary>
    Private FILENAME As String
    Private FIRST_PAINT As Int16
    Private LOCAL_NOTES As String
    Private LOCAL_TITLE As String
    Private OK_A_LIST As Int16
    Private LOCAL_PROJECT As String
    Private LOCAL_PREPARED As String
    Private LOCAL_REVIEWED As String
    Private CALC_OK As Int16
    ''' <summary>
    ''' Single keeps about seven significant digits. For example, 1234567.89 stored here becomes
    ''' 1234567.875, and default formatting shows it as 1234568.
    ''' </summary>
    Private PATM As Single
    Private ZF As Single
    ' ACTUAL PATH OF THIS FORM INI FILE
    Private FRM_INI_PATH As String
    Private CALC_DONE As Int16
    Private CANCEL_OK As Int16
    Private FORM_LOADING As Int16
    Private CHANGED As Int16

    ' THESE ARE USED TO SAVE THE TIMER CONTROLS, NAMES, CAPTIONS, ETC...
    Private TMR_OBJ As Object
    ' THESE ARE USED FOR THE TABS ON THIS FORM, NAMES, CAPTIONS, ETC..
    Private TB_TOP_CAP() As String
    ''' <summary>
    ''' Each _CAP array of Strings has a _BAD array of Shorts beside it for the same tab level. All
    ''' six start as Nothing, so each must be sized with ReDim before it is indexed.
    ''' </summary>
    Private TB_TOP_BAD() As Short
    Private TB_1ST_CAP() As String
    Private TB_1ST_BAD() As Short
    Private TB_2ND_CAP() As String
    Private TB_2ND_BAD() As Short

    ' THESE ARE USED WITH THE NUMBER OF TABS ON THIS FORM
    ' FIRST LEVEL
    Private Const TB_GEN As Int16 = 0
    Private Const TB_1ST As Int16 = 1
    Private Const TB_2ND As Int16 = 2
    Private Const TB_OUT As Int16 = 3
    Private Const TB_COMP As Int16 = 4
    ' SECOND LEVEL
    Private Const TB_SUP As Int16 = 0
    Private Const TB_REG As Int16 = 1
    Private Const TB_INT As Int16 = 2
    Private Const TB_RLF As Int16 = 3
    Private Const TB_STK As Int16 = 4

    Private GP As FNCT_PROP.BASE_PROP 'GAS PROPERTIES
    Private pb As Single
    Private tb As Single
    Private sg As Single
    Private mu As Single
    Private cpcv As Single
    Private hv As Single
    ''' <summary>
    ''' Both are Int16 and start at 0 until code assigns them.
    ''' </summary>
    Private patm_method As Int16
    Private z_method As Int16

    ''' <summary>
    ''' Const values are substituted into each place that uses them at compile time, so changing one
    ''' here needs a rebuild of everything that uses it.
    ''' </summary>
    Private Const VER_NO As String = "GC61_RRS2"
    Private Const FORMNO As Int16 = 47
    Private Const FORM_TITLE As String = "Regulator & Relief Valve System - 2 Stage"
    ''' <summary>
    ''' The extension is stored without a leading dot. Anything that builds a file name or dialog
    ''' filter from it has to add the dot itself.
    ''' </summary>
    Private Const FILE_EXT As String = "rr2"

#End Region

End Class
