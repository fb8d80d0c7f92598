Partial Class CalcGasProp
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents CK_REAL As System.Windows.Forms.CheckBox
    Public WithEvents CK_CPCV As System.Windows.Forms.CheckBox
    Public WithEvents CK_SG As System.Windows.Forms.CheckBox
    Public WithEvents UNIT_LST_VISUS As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_HVUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_HV As System.Windows.Forms.TextBox
    Public WithEvents DAT_VIS As System.Windows.Forms.TextBox
    Public WithEvents DAT_SG As System.Windows.Forms.TextBox
    Public WithEvents DAT_CPCV As System.Windows.Forms.TextBox
    Public WithEvents CK_HV As System.Windows.Forms.CheckBox
    Public WithEvents CK_VIS As System.Windows.Forms.CheckBox
    Public WithEvents LBL_HV As System.Windows.Forms.Label
    Public WithEvents LBL_VIS As System.Windows.Forms.Label
    Public WithEvents LBL_SG As System.Windows.Forms.Label
    Public WithEvents LBL_SHR As System.Windows.Forms.Label
    Public WithEvents FRM_CALC As System.Windows.Forms.GroupBox
    Public WithEvents DAT_TOTAL As System.Windows.Forms.TextBox
    Public WithEvents CMD_FORCE As System.Windows.Forms.Button
    Public WithEvents DAT_OTHER As System.Windows.Forms.TextBox
    Public WithEvents DAT_NPENTANE As System.Windows.Forms.TextBox
    Public WithEvents DAT_OXYGEN As System.Windows.Forms.TextBox
    Public WithEvents DAT_NITROGEN As System.Windows.Forms.TextBox
    Public WithEvents DAT_HYDROGEN As System.Windows.Forms.TextBox
    Public WithEvents DAT_HEXANE As System.Windows.Forms.TextBox
    Public WithEvents DAT_HEPTANE As System.Windows.Forms.TextBox
    Public WithEvents DAT_OCTANE As System.Windows.Forms.TextBox
    Public WithEvents DAT_NONANE As System.Windows.Forms.TextBox
    Public WithEvents DAT_DECANE As System.Windows.Forms.TextBox
    Public WithEvents LST_METHOD As System.Windows.Forms.ComboBox
    Public WithEvents DAT_PROPANE As System.Windows.Forms.TextBox
    Public WithEvents DAT_IPENTANE As System.Windows.Forms.TextBox
    Public WithEvents DAT_METHANE As System.Windows.Forms.TextBox
    Public WithEvents DAT_HELIUM As System.Windows.Forms.TextBox
    Public WithEvents DAT_ETHYLENE As System.Windows.Forms.TextBox
    Public WithEvents DAT_ETHANE As System.Windows.Forms.TextBox
#End Region
End Class
