<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcOrifice
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        MdiParent = My.Forms.LantaNia
        My.Forms.LantaNia.Show()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public TT As System.Windows.Forms.ToolTip
    Public WithEvents CMD_BASE As System.Windows.Forms.Button
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents LST_METHOD As System.Windows.Forms.ComboBox
    Public WithEvents FRM_METHOD As System.Windows.Forms.GroupBox
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_CALC_TABLE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FRM_METER As System.Windows.Forms.GroupBox
    Friend WithEvents FRM_OTHER As System.Windows.Forms.GroupBox
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem

    Private CALC_ITEM As Short
    Private DETAIL As String
    Private FILENAME As String
    Private FIRST_PAINT As Short
    Private LOCAL_NOTES As String
    Private LOCAL_TITLE As String
    Private CALC_OK As Short
    Private PATM As Single
    Private ZB As Single
    Private ZF As Single
    Private VEL_LIMIT As Single
    Private LOCAL_PROJECT As String
    Private LOCAL_PREPARED As String
    Private LOCAL_REVIEWED As String
    Private CALC_DONE As Short
    Private CANCEL_OK As Short
    Private IGNORED As Short
    Private ROE As Single
    Private ROESTP As Single
    Private FRM_INI_PATH As String
    Private FORM_LOADING As Short
    Private CHANGED As Short
    Private GP As FNCT_PROP.BASE_PROP
    Private form_calc_table As Object
    Private Const CALC_ITEM_ORF As Short = 1
    Private Const CALC_ITEM_DP As Short = 2
    Private Const CALC_ITEM_Q As Short = 3
    Private calc_msg As String = ""
    Private Const VER_NO As String = "GC61_ORF"
    Private Const FORMNO As Short = 4
    Private Const FORM_TITLE As String = "Orifice Meter Values"
    Private Const FILE_EXT As String = "orf"
End Class
