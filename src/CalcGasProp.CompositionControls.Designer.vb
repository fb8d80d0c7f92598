Partial Friend Class CalcGasProp
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents DAT_CDIOXIDE As System.Windows.Forms.TextBox
    Public WithEvents DAT_CMONOXIDE As System.Windows.Forms.TextBox
    Public WithEvents DAT_NBUTANE As System.Windows.Forms.TextBox
    Public WithEvents DAT_IBUTANE As System.Windows.Forms.TextBox
    Public WithEvents DAT_AIR As System.Windows.Forms.TextBox
    Public WithEvents DAT_ARGON As System.Windows.Forms.TextBox
    Public WithEvents DAT_HSULFIDE As System.Windows.Forms.TextBox
    Public WithEvents DAT_WATER As System.Windows.Forms.TextBox
    Public WithEvents LBL_TOTAL As System.Windows.Forms.Label
    Public WithEvents LBL_HEPTANE As System.Windows.Forms.Label
    Public WithEvents LBL_NITROGEN As System.Windows.Forms.Label
    Public WithEvents LBL_OXYGEN As System.Windows.Forms.Label
    Public WithEvents LBL_NPENTANE As System.Windows.Forms.Label
    Public WithEvents LBL_HEXANE As System.Windows.Forms.Label
    Public WithEvents LBL_OTHER As System.Windows.Forms.Label
    Public WithEvents LBL_HYDROGEN As System.Windows.Forms.Label
    Public WithEvents LBL_OCTANE As System.Windows.Forms.Label
    Public WithEvents LBL_NONANE As System.Windows.Forms.Label
    Public WithEvents LBL_DECANE As System.Windows.Forms.Label
    Public WithEvents LBL_HV_METH As System.Windows.Forms.Label
    Public WithEvents LBL_ETHYLENE As System.Windows.Forms.Label
    Public WithEvents LBL_NBUTANE As System.Windows.Forms.Label
    Public WithEvents LBL_CMONOXIDE As System.Windows.Forms.Label
    Public WithEvents LBL_CDIOXIDE As System.Windows.Forms.Label
    Public WithEvents LBL_ETHANE As System.Windows.Forms.Label
    Public WithEvents LBL_METHANE As System.Windows.Forms.Label
    Public WithEvents LBL_IPENTANE As System.Windows.Forms.Label
    Public WithEvents LBL_AIR As System.Windows.Forms.Label
    Public WithEvents LBL_PROPANE As System.Windows.Forms.Label
    Public WithEvents LBL_IBUTANE As System.Windows.Forms.Label
    Public WithEvents LBL_HELIUM As System.Windows.Forms.Label
    Public WithEvents LBL_ARGON As System.Windows.Forms.Label
    Public WithEvents LBL_HSULFIDE As System.Windows.Forms.Label
    Public WithEvents LBL_WATER As System.Windows.Forms.Label
    Public WithEvents FRM_COMP As System.Windows.Forms.GroupBox
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
#End Region
End Class
