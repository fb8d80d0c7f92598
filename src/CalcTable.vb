<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class CalcTable

    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls declared WithEvents let handlers bind to their events with Handles clauses, and
    ''' each one is Nothing until InitializeComponent creates it.
    ''' </summary>
    Public TT As System.Windows.Forms.ToolTip
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents UNIT_LST_YUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_GRD As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_XUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_S_MAX As System.Windows.Forms.TextBox
    Public WithEvents DAT_S_MIN As System.Windows.Forms.TextBox
    Public WithEvents DAT_X_MAX As System.Windows.Forms.TextBox
    Public WithEvents DAT_X_MIN As System.Windows.Forms.TextBox
    Public WithEvents DAT_NAME As System.Windows.Forms.TextBox
    Public WithEvents LBL_CAP As System.Windows.Forms.Label
    Public WithEvents LBL_YUS As System.Windows.Forms.Label
    Public WithEvents UNITS_S_MAX As System.Windows.Forms.Label
    Public WithEvents LBL_S_MIN As System.Windows.Forms.Label
    Public WithEvents UNITS_S_MIN As System.Windows.Forms.Label
    Public WithEvents LBL_S_MAX As System.Windows.Forms.Label
    Public WithEvents UNITS_X_MAX As System.Windows.Forms.Label
    Public WithEvents LBL_X_MIN As System.Windows.Forms.Label
    Public WithEvents LBL_X_MAX As System.Windows.Forms.Label
    Public WithEvents LBL_NAME As System.Windows.Forms.Label
    Public WithEvents FRM_DATA As System.Windows.Forms.GroupBox
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    Friend WithEvents GRD As System.Windows.Forms.DataGridView
    Friend WithEvents FRM_TABLE As System.Windows.Forms.GroupBox

    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_CALC_GRAPH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MENU_CLIPBOARD As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Declared as Short, not Boolean, so it can hold more than two states; it starts at 0.
    ''' </summary>
    Dim CANCEL_OK As Short

    Dim FRM_INI_PATH As String
    Dim INI_FILE As String

    ''' <summary>
    ''' The x and s settings each have a Double minimum and maximum with an Integer count, so a
    ''' count can be stored next to each pair of bounds.
    ''' </summary>
    Dim x_min As Double
    Dim x_max As Double
    Dim x_cnt As Integer

    Dim s_min As Double
    Dim s_max As Double
    Dim s_cnt As Integer

    ''' <summary>
    ''' Column indices put x in column 0, s in column 1 and y in column 2. Together they cover 0
    ''' through 2, which matches col_cnt of 3, so changing one means checking the others.
    ''' </summary>
    Dim x_col As Short = 0
    Dim y_col As Short = 2
    Dim s_col As Short = 1

    ''' <summary>
    ''' The format and header strings start as empty strings rather than Nothing, so string
    ''' operations on them work before they are assigned.
    ''' </summary>
    Dim x_frmt As String = ""
    Dim y_frmt As String = ""
    Dim s_frmt As String = ""

    Dim x_hdr As String = ""
    Dim y_hdr As String = ""
    Dim s_hdr As String = ""

    Dim graph_title As String = ""
    Dim col_cnt As Short = 3
    ''' <summary>
    ''' Stays Nothing until a ShowGraph instance is assigned, so code must check it before use.
    ''' </summary>
    Public Graph_Form As ShowGraph

    Dim calc_method As Short

    Dim patm, tf, sg As Single
    Dim sg_real As Short
    Dim mu, cpcv, pb, tb, hv As Single
    Dim zb, zf As Single
    Dim z_method As Short
    Dim pus_abs As Boolean = False
    Dim calc_item As String
    Dim calc_method_str As String

    Dim prp_file As String
    Dim dev_idx As Short
    Dim cg As Single
    Dim style As Short

    Dim size_type As String
    Dim cv As Single
    Dim range As Single
    Dim orf_dptap As Short
    Dim orifice, d As Single
    Dim orf_ptap As Short
    Dim zs As Single
    Dim t1, x1, t2, x2 As Single
    Dim rho, rho_stp As Single
    Dim tube_size As String
    Dim coeff As Single
    Dim vel1, vel2 As Single
    Dim m_fact As Single
    Dim l, e, r As Single
    Dim z1, z2, p1, p2 As Single
    Dim q1 As Single
    Dim q2 As Double
    Dim qus As String
    ''' <summary>
    ''' Declared without bounds, so it is Nothing until it is ReDim'd.
    ''' </summary>
    Dim x() As Single
    ''' <summary>
    ''' Each array is declared with an upper bound of 23, so it holds 24 elements (indices 0 to 23),
    ''' and the same slots exist in Single, Double and Decimal.
    ''' </summary>
    Dim pp_single(23) As Single
    Dim x_double(23) As Double
    Dim x_dec(23) As Decimal
    Dim gp As FNCT_PROP.BASE_PROP
    Dim calc_table_idx_l As Short

    Const VER_NO As String = "GC60_TBL"
    Const FORMNO As Short = 115

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' My.Forms.LantaNia gives the default instance, creating it if needed. Setting it as
        ' MdiParent after InitializeComponent makes this form an MDI child, and showing the parent
        ' makes sure the child has a visible container.
        MdiParent = My.Forms.LantaNia
        My.Forms.LantaNia.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call, not during
        ' finalization.
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' The base Form disposal runs in every case, whether or not Disposing is true.
        MyBase.Dispose(Disposing)
    End Sub
End Class
