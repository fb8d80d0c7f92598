Partial Class LantaNia
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Public WithEvents mnu_file_rename As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_file_copy As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_file_delete As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_file_sep1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnu_pref_paths As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pref_prop As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pref_sep1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnu_pref_limits As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pref_dec As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pref_opt As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_file_pref As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_file_sep2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnu_file_restore As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_gp_prop As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_gp_thermo As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_gp_sep_1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnu_gp_zfactor As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_gp_sos As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_gp_hydrate As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_gp_sep_2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnu_gp_pvt As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_gp_patm As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_gp_pave As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_gp_tave As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_gp_jt As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_gp_sep_3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnu_gp_base As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuProp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_meter_fpf As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_meter_qstd As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_meter_qbase As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_meter_qcompare As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_meter_sep_1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnu_meter_orifice As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_meter_dia As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_meter_rotary As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_meter_turbine As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_meter_sos As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_meter_cone As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_meter_pulse As ToolStripMenuItem
    Public WithEvents _mnuM_19 As ToolStripMenuItem

    Public WithEvents mnu_meter_sep_2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnu_meter_flowlimit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_meter_sep_3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnu_meter_cal As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_meter_sep_4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnu_meter_prop As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuMeter As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pipe_flow As System.Windows.Forms.ToolStripMenuItem
End Class
