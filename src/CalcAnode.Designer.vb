<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class CalcAnode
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


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public TT As System.Windows.Forms.ToolTip
    Public WithEvents CMD_SEL_ANODE As System.Windows.Forms.Button
    Public WithEvents DAT_SPACE As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_LUS3 As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_EUS2 As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_TIMEUS As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_DUS2 As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_LUS2 As System.Windows.Forms.ComboBox
    Friend WithEvents CON_MEN As ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As ToolStripMenuItem

    Private CALC_ITEM As Short
    Private CALC_ITEM_2 As Short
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
    Private Const AIDX_AL As Short = 10001
    Private Const AIDX_MG_SP As Short = 10002
    Private Const AIDX_MG_HP As Short = 10003
    Private Const AIDX_ZN1 As Short = 10004
    Private Const AIDX_ZN2 As Short = 10005
    Private Const VER_NO As String = "GC60_ANO"
    Private Const FORMNO As Short = 108
    Private Const FORM_TITLE As String = "Sacrificial Anodes"
    Private Const FILE_EXT As String = "ano"
End Class
