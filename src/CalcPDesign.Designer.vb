<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcPDesign
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        MdiParent = My.Forms.LantaNia
        My.Forms.LantaNia.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents LST_METHOD As System.Windows.Forms.ComboBox
    Public TT As System.Windows.Forms.ToolTip
    Private components As System.ComponentModel.IContainer
    Public WithEvents FRM_1 As System.Windows.Forms.GroupBox
    Public WithEvents CMD_SEL_PIPE As System.Windows.Forms.Button
    Public WithEvents CMD_INFO As System.Windows.Forms.Button
    Public WithEvents DAT_HDS As System.Windows.Forms.TextBox
    Public WithEvents CMD_SEL_HDS As System.Windows.Forms.Button
    Public WithEvents DAT_LST_TSF As System.Windows.Forms.ComboBox
    Public WithEvents DAT_THICK As System.Windows.Forms.TextBox
    Public WithEvents DAT_LST_OD As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_DPUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_DP As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_DUS As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_LST_DF As System.Windows.Forms.ComboBox
    Public WithEvents LBL_TSF As System.Windows.Forms.Label
    Public WithEvents UNITS_THICK As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_DP As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_OD As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_HDS As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_THICK As System.Windows.Forms.Label
    Public WithEvents LBL_DF As System.Windows.Forms.Label
    Public WithEvents FRM_2 As System.Windows.Forms.GroupBox
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem

    Private CALC_ITEM As Short
    Private FILENAME As String
    Private FIRST_PAINT As Short
    Private LOCAL_NOTES As String
    Private LOCAL_TITLE As String
    Private CALC_OK As Short
    Private LOCAL_PROJECT As String
    Private LOCAL_PREPARED As String
    Private LOCAL_REVIEWED As String
    Private CALC_DONE As Short
    Private CANCEL_OK As Short
    Private FRM_INI_PATH As String
    Private FORM_LOADING As Short
    Private CHANGED As Short
    Private REGCODE As Short
    Private Const VER_NO As String = "GC60_PPD"
    Private Const FORMNO As Short = 17
    Private Const FORM_TITLE As String = "Plastic Pipe Design Formula"
    Private Const FILE_EXT As String = "ppd"
End Class
