<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class CalcCompressor
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Public and declared without WithEvents, so any code holding the form can change its tips,
    ''' but no Handles clause can bind to its events.
    ''' </summary>
    Public TT As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets handlers with Handles clauses attach to these controls, and assigning a
    ''' different control to the field moves those handlers to the new one.
    ''' </summary>
    Public WithEvents CMD_BASE As System.Windows.Forms.Button
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents UNIT_LST_ZUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_Z As System.Windows.Forms.TextBox
    Public WithEvents DAT_C3 As System.Windows.Forms.TextBox
    Public WithEvents DAT_C2 As System.Windows.Forms.TextBox
    Public WithEvents DAT_C1 As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_FUEL As System.Windows.Forms.ComboBox
    Public WithEvents DAT_FR As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_EUS As System.Windows.Forms.ComboBox

    '----------------------------------------------------------------------------------------------------------------------------'
    ' FORM: CompressorVals
    Private CALC_ITEM As Short	  'Current object to calculate

    ''' <summary>
    ''' String fields start as Nothing, not as an empty string, until code assigns them.
    ''' </summary>
    Private FILENAME As String
    Private FIRST_PAINT As Short
    Private LOCAL_NOTES As String
    Private LOCAL_TITLE As String
    Private OK_LIST As Short
    Private CALC_OK As Short
    ''' <summary>
    ''' Single keeps about seven significant digits, which bounds the precision of anything derived
    ''' from these two values.
    ''' </summary>
    Private PATM As Single
    Private ZF As Single
    Private LOCAL_PROJECT As String
    Private LOCAL_PREPARED As String
    Private LOCAL_REVIEWED As String
    ''' <summary>
    ''' These Short fields, like the ones above, start at zero, and Visual Basic stores a Boolean
    ''' True assigned to one of them as -1.
    ''' </summary>
    Private CALC_DONE As Short

	Private CANCEL_OK As Short

    'File details
    Private FRM_INI_PATH As String

    Private FORM_LOADING As Short	'Read when loading form
    Private CHANGED As Short        'Input change
    '***********************************************************************************************'
    'Compressor calculation properties
    Dim GP As FNCT_PROP.BASE_PROP
    'Fix and constant values
    Const VER_NO As String = "GC61_CMP"
    ''' <summary>
    ''' Const values are fixed at compile time and shared by every instance of the form.
    ''' </summary>
    Const FORMNO As Short = 51
    Const FORM_TITLE As String = "Compressor Values"
    Const FILE_EXT As String = "cmp"
    '---------------------------------------------------------------------------------------------'

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base Form constructor must run before InitializeComponent creates the controls and
        ' adds them to the form.
        MyBase.New()
        InitializeComponent()
        ' My.Forms returns the default instance of the main form and creates it if none exists;
        ' the assignment throws an ArgumentException unless that form is an MDI container.
        MdiParent = My.Forms.LantaNia
        ' Showing the parent gives the child a visible container, but the constructor does not
        ' show this form itself.
        My.Forms.LantaNia.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' When Disposing is False the call comes from the finalizer, and other managed objects
        ' must not be touched, so only the base class cleanup runs.
        If Disposing Then
            ' The container may never have been assigned, so it is checked before use; disposing
            ' it disposes every component that was added to it.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both paths and releases the window handle and the child controls.
        MyBase.Dispose(Disposing)
    End Sub
End Class
