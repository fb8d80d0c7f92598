<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CalcThermal
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Dispose releases this container only when it is not Nothing, so the form can be disposed
    ''' without error even when no components were added to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Class-level Dim makes these fields Private. Numeric fields start at zero and String fields
    ''' start at Nothing until code assigns them, so any Short flag reads as zero on a newly created
    ''' form.
    ''' </summary>
    Dim CALC_ITEM As Short
    Dim CALC_ITEM_2 As Short
    Dim FILENAME As String
    Dim FIRST_PAINT As Short
    Dim CALC_OK As Short
    Dim LOCAL_NOTES As String
    Dim LOCAL_TITLE As String
    Dim PATM As Single
    Dim ZF As Single
    Dim LOCAL_PROJECT As String
    Dim LOCAL_PREPARED As String
    Dim LOCAL_REVIEWED As String
    Dim CALC_DONE As Short
    Dim CANCEL_OK As Short
    Dim FRM_INI_PATH As String
    Dim FORM_LOADING As Short
    Dim CHANGED As Short
    Dim APPLY_OK As Short

    Dim GP As FNCT_PROP.BASE_PROP

    ''' <summary>
    ''' These constants are fixed at compile time and are the same for every instance of the form.
    ''' FORM_TITLE holds the caption text and FILE_EXT holds a file extension without a leading dot.
    ''' </summary>
    Const VER_NO As String = "GC60_EXP"
    Const FORMNO As Short = 18
    Const FORM_TITLE As String = "Thermal Expansion"
    Const FILE_EXT As String = "exp"

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor when Just My Code is
    ''' enabled.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
        ' Setting MdiParent places this form inside the main LantaNia window as a child. The parent
        ' must be an MDI container, or the assignment throws an ArgumentException.
        MdiParent = My.Forms.LantaNia
        ' Showing the parent's default instance from the constructor makes sure the main window is
        ' visible whenever this form is created. My.Forms creates that default instance first if
        ' it does not exist yet.
        My.Forms.LantaNia.Show()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True for an explicit Dispose call and False when called from the finalizer.
        ' Managed components are released only in the first case, because during finalization they
        ' may already have been collected.
        If Disposing Then
            If Not components Is Nothing Then components.Dispose()
        End If
        ' The base call always runs, whatever the flag is, so the form's window handle and child
        ' controls are released.
        MyBase.Dispose(Disposing)
    End Sub

        ''' <summary>
        ''' WithEvents lets Handles clauses in this class bind to these controls' events. If one of
        ''' these fields is assigned a different control, those handlers move to the new control.
        ''' </summary>
        Public WithEvents CMD_HELP As System.Windows.Forms.Button
        Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
        Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
        Public WithEvents CMD_NOTE As System.Windows.Forms.Button
        Public WithEvents UNIT_LST_TUS As System.Windows.Forms.ComboBox
        Public WithEvents DAT_TMIN As System.Windows.Forms.TextBox
        Public WithEvents DAT_TI As System.Windows.Forms.TextBox
        Public WithEvents CALC_LBL_TI As System.Windows.Forms.Label
        Public WithEvents UNITS_TMIN As System.Windows.Forms.Label
        Public WithEvents FRM_TEMP As System.Windows.Forms.GroupBox
        Public WithEvents CMD_SEL_MOE As System.Windows.Forms.Button
        Public WithEvents CMD_SEL_SMYS As System.Windows.Forms.Button
        ''' <summary>
        ''' TT is declared without WithEvents, so its events cannot be handled through Handles
        ''' clauses.
        ''' </summary>
        Public TT As System.Windows.Forms.ToolTip
        Friend WithEvents LBL_DLMAXCALC As System.Windows.Forms.Label
        Friend WithEvents LBL_DLMINCALC As System.Windows.Forms.Label
        ''' <summary>
        ''' A ContextMenuStrip appears only when code shows it or when it is attached to a control's
        ''' ContextMenuStrip property.
        ''' </summary>
        Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
        ''' <summary>
        ''' Declared WithEvents, so its Click event can be handled by a Handles clause in this
        ''' class.
        ''' </summary>
        Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
    End Class
