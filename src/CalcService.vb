<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class CalcService
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public TT As ToolTip

    'standard INI variables
    Dim CALC_ITEM As Int16
    ''' <summary>
    ''' Fields declared with Dim at class level are Private, so only this form touches them. They
    ''' start at zero, or at Nothing for strings, each time the form is constructed. Any nonzero
    ''' Int16 flag tests True when converted to Boolean.
    ''' </summary>
    Dim CALC_ITEM_2 As Int16
    ''' <summary>
    ''' An unset String field is Nothing, and VB's = operator treats Nothing as equal to "", so a
    ''' blank test with = catches both cases, whereas a call such as FILENAME.Length on Nothing
    ''' throws.
    ''' </summary>
    Dim FILENAME As String
    Dim FIRST_PAINT As Int16
    Dim LOCAL_NOTES As String
    Dim LOCAL_TITLE As String
    Dim LOCAL_PROJECT As String
    Dim LOCAL_PREPARED As String
    Dim LOCAL_REVIEWED As String
    Dim CALC_OK As Int16
    Dim CANCEL_OK As Int16
    ''' <summary>
    ''' Single keeps about seven significant digits, so pressures and drops stored here round at
    ''' that precision; arithmetic that mixes them with Double values is carried out in Double.
    ''' </summary>
    Dim P1A As Single 'service line suction pressure (current officewide pressure)
    Dim P2A As Single 'service line inlet pressure after DPR
    Dim ZF As Single 'service line pressure drop fraction
    Dim VEL_LIMIT As Single 'service line velocity limit
    Dim CALC_DONE As Int16
    Dim FRM_INI_PATH As String
    Dim FORM_LOADING As Int16
    Dim CHANGED As Int16
    Dim GP As FNCT_PROP.BASE_PROP
    ''' <summary>
    ''' Const values are substituted into every use at compile time, so changing one changes all the
    ''' places that use it in this assembly without any run-time lookup.
    ''' </summary>
    Const VER_NO As String = "GC61_SERV" 'version number
    Const FORMNO As Int16 = 59
    Const FORM_TITLE As String = "Service Line Sizing"
    ''' <summary>
    ''' FILE_EXT holds no leading dot, so a file name or dialog filter built from it must add the
    ''' dot itself.
    ''' </summary>
    Const FILE_EXT As String = "srv"

End Class
