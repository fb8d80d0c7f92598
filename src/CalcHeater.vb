<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class CalcHeater
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' A single ToolTip serves every control on the form, so hover text is set per control on this
    ''' one instance.
    ''' </summary>
    Public TT As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive this control's events, such as button
    ''' clicks, without wiring them up by hand.
    ''' </summary>
    Public WithEvents CMD_BASE As System.Windows.Forms.Button
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    ''' <summary>
    ''' Each UNIT_LST_ combo box holds the unit choice for the matching input or result, next to the
    ''' DAT_ text box that holds the value.
    ''' </summary>
    Public WithEvents UNIT_LST_JTUS As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_HUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_TOUT As System.Windows.Forms.TextBox
    Public WithEvents DAT_JT As System.Windows.Forms.TextBox
    Public WithEvents DAT_HOUT As System.Windows.Forms.TextBox
    Public WithEvents DAT_HIN As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_EUS As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_FUELUS As System.Windows.Forms.ComboBox
    Public WithEvents FRM_METHOD As System.Windows.Forms.GroupBox
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
    ''' <summary>
    ''' CON_MEN is a context menu for the form, with MENU_OPEN_DUP as one of its items, and
    ''' CMD_CON_MEN is a button beside it.
    ''' </summary>
    Public WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Public WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Dim at class level declares Private fields, so this state is visible only inside CalcHeater
    ''' and lasts as long as the form instance.
    ''' </summary>
    Dim CALC_ITEM As Short
    Dim FILENAME As String
    Dim FIRST_PAINT As Short
    Dim LOCAL_NOTES As String
    Dim LOCAL_TITLE As String
    Dim OK_LIST As Short
    Dim CALC_OK As Short
    ''' <summary>
    ''' PATM and ZF are Single, so values stored in them keep only about seven significant digits.
    ''' </summary>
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
    Dim GP As FNCT_PROP.BASE_PROP

    Const FORMNO As Short = 105

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' My.Forms.LantaNia returns that form's default instance and creates it on first use, so
        ' this form becomes an MDI child. The parent must have IsMdiContainer set, or this
        ' assignment throws an ArgumentException.
        MdiParent = My.Forms.LantaNia
        ' Showing the parent makes sure the child has a visible container, because a child of a
        ' hidden parent is not seen.
        My.Forms.LantaNia.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only for an explicit Dispose call, and managed components are released
        ' only in that case. The finalizer path must not touch other managed objects.
        If Disposing Then
            ' This null check prevents a NullReferenceException when no component container was
            ' ever assigned.
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the window handle and child controls are always
        ' released.
        MyBase.Dispose(Disposing)
    End Sub
End Class
