Partial Class CalcLoss
    Inherits System.Windows.Forms.Form

    Private TMR_CNT(2) As Short

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.MdiParent = My.Forms.LantaNia
        My.Forms.LantaNia.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents CMD_BASE As System.Windows.Forms.Button
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents TMR As System.Windows.Forms.Timer
    Public WithEvents CMD_CANCEL As Button
    Public WithEvents CMD_CLEAR As Button
    Public WithEvents CMD_NOTE As Button
    Public WithEvents LBL_BREAK As Label
    Public WithEvents LBL_SUPPLY2 As Label
    Public WithEvents LBL_SUPPLY1 As Label
    Public WithEvents IMG_BLUE As PictureBox
    Public WithEvents IMG_YELLOW As PictureBox
    Public WithEvents FRM_SCHEMA As GroupBox
    Public WithEvents UNIT_LST_VOLUS1 As ComboBox
    Public WithEvents DAT_UNITVAL As TextBox
    Public WithEvents UNIT_LST_COSTUS As ComboBox
    Public WithEvents DAT_VALUE As TextBox
    Public WithEvents CMD_BACK1 As Button
    Public WithEvents CMD_NEXT1 As Button
    Public WithEvents OPT_SEVERED As RadioButton
    Public WithEvents DAT_EQD As TextBox
    Public WithEvents DAT_SHAPEFACT As TextBox
    Public WithEvents OPT_CIRCLE As RadioButton
    Public WithEvents OPT_RECT As RadioButton
    Public WithEvents OPT_IRREG As RadioButton
    Public WithEvents DAT_D As TextBox
    Public WithEvents UNIT_LST_DUS As ComboBox
    Public WithEvents DAT_DIMX As TextBox
    Public WithEvents DAT_DIMY As TextBox
    Public WithEvents UNIT_LST_LUS As ComboBox
    Public WithEvents DAT_AREA As TextBox
    Public WithEvents UNIT_LST_AUS As ComboBox
    Public WithEvents LBL_EQD As Label
    Public WithEvents LBL_SHAPEFACT As Label
    Public WithEvents LBL_X As Label
    Public WithEvents FRM_PUNCTURE As GroupBox
    Public WithEvents OPT_PUNCTURE As RadioButton
    Public WithEvents DAT_PBREAK As TextBox
    Public WithEvents UNIT_LST_ZUS As ComboBox
    Public WithEvents DAT_ZBREAK As TextBox
End Class
