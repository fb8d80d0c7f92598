Partial Class LantaNia
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LantaNia))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_file_rename = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_file_copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_file_delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_file_sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_file_pref = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pref_paths = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pref_prop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pref_sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_pref_limits = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pref_dec = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pref_opt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_file_sep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_file_restore = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_gp_prop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_gp_thermo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_gp_thprop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_gp_sep_1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_gp_zfactor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_gp_sos = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_gp_hydrate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_gp_interchange = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_gp_sep_2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_gp_pvt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_gp_patm = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_gp_pave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_gp_tave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_gp_jt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_gp_sep_3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_gp_base = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMeter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_meter_fpf = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_meter_qstd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_meter_qbase = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_meter_qcompare = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_meter_sep_1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_meter_orifice = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_meter_dia = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_meter_rotary = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_meter_sos = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_meter_turbine = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_meter_cone = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_meter_pulse = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_meter_match = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_meter_sep_2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_meter_flowlimit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_meter_sep_3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_meter_cal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_meter_sep_4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_meter_prop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPipe = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_flow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_tran = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_service = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_pipe_blowdown = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_volume = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_fill = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_vent = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_purge = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_sep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_pipe_sdesign = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_pdesign = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_testp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_maop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_sep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_pipe_bending = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_hoop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_external = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_thermal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_totalstress = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_lower = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_hdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_sep4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_pipe_buoy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_sep5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_pipe_perm = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_sep6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_pipe_pid = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_parea = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_pipe_sep7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_pipe_props = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFitting = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_vf_reg = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_vf_regcap = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_vf_regmon = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_vf_regrlf = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_vf_rrdual = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_vf_regrlf2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_vf_regprop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_vf_sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_vf_fitting = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_vf_fitprop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_vf_sep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_vf_valve = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_vf_vlvprop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_vf_sep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_vf_rlfvlv = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_vf_rlfvlvsys = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_vf_rlfprop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_vf_sep4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_vf_efv = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_vf_sep5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_vf_calcsta = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_vf_matchsta = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_vf_matchdev = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMiscellaneous = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_misc_loss = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_misc_sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_misc_comp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_misc_well = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_misc_heater = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_misc_sep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_misc_tap = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_misc_velocity = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_misc_reynolds = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_misc_sep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_misc_anode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_misc_impressed = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_misc_rstrength = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_misc_aprop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_misc_sep4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_misc_volume = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_misc_wobbe = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_misc_interchange = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUTIL = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_util_units = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_util_energy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_util_sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_util_interpolate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_util_extrapolate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_util_sep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_util_regtbl = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_util_sep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_util_prop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_prop_anode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_prop_comp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_prop_efv = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_prop_fit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_prop_meter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_prop_pipe = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_prop_reg = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_prop_rlf = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_prop_valve = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_prop_well = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuApp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_app_add = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_app_del = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_app_sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_app_calc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_app_sep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuWin = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_win_icons = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_win_screens = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_win_sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_win_closeall = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_win_sep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_help_calcref = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ref_gp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ref_gen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ref_mtr = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ref_misc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ref_pipe = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ref_util = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_ref_vf = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_help_support = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_tech_contact = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_tech_regno = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_tech_email = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_tech_b3pecom = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_tech_usrcnt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_help_sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_help_demo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_help_start = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_help_notes = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_help_sep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_help_shared = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_help_terms = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_help_about = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_help_sep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnu_help_update = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQuit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_quit_rtrn = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_quit_ckout = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuProp, Me.mnuMeter, Me.mnuPipe, Me.mnuFitting, Me.mnuMiscellaneous, Me.mnuUTIL, Me.mnuApp, Me.menuWin, Me.mnuHelp, Me.mnuQuit})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.MdiWindowListItem = Me.menuWin
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(764, 24)
        Me.MainMenu1.TabIndex = 1
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_file_rename, Me.mnu_file_copy, Me.mnu_file_delete, Me.mnu_file_sep1, Me.mnu_file_pref, Me.mnu_file_sep2, Me.mnu_file_restore})
        Me.mnuFile.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnu_file_rename
        '
        Me.mnu_file_rename.Enabled = False
        Me.mnu_file_rename.Name = "mnu_file_rename"
        Me.mnu_file_rename.Size = New System.Drawing.Size(223, 22)
        Me.mnu_file_rename.Text = "&Rename"
        Me.mnu_file_rename.Visible = False
        '
        'mnu_file_copy
        '
        Me.mnu_file_copy.Enabled = False
        Me.mnu_file_copy.Name = "mnu_file_copy"
        Me.mnu_file_copy.Size = New System.Drawing.Size(223, 22)
        Me.mnu_file_copy.Text = "&Copy"
        Me.mnu_file_copy.Visible = False
        '
        'mnu_file_delete
        '
        Me.mnu_file_delete.Enabled = False
        Me.mnu_file_delete.Name = "mnu_file_delete"
        Me.mnu_file_delete.Size = New System.Drawing.Size(223, 22)
        Me.mnu_file_delete.Text = "&Delete"
        Me.mnu_file_delete.Visible = False
        '
        'mnu_file_sep1
        '
        Me.mnu_file_sep1.Name = "mnu_file_sep1"
        Me.mnu_file_sep1.Size = New System.Drawing.Size(220, 6)
        Me.mnu_file_sep1.Visible = False
        '
        'mnu_file_pref
        '
        Me.mnu_file_pref.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_pref_paths, Me.mnu_pref_prop, Me.mnu_pref_sep1, Me.mnu_pref_limits, Me.mnu_pref_dec, Me.mnu_pref_opt})
        Me.mnu_file_pref.Name = "mnu_file_pref"
        Me.mnu_file_pref.Size = New System.Drawing.Size(223, 22)
        Me.mnu_file_pref.Text = "&Preferences"
        '
        'mnu_pref_paths
        '
        Me.mnu_pref_paths.Name = "mnu_pref_paths"
        Me.mnu_pref_paths.Size = New System.Drawing.Size(175, 22)
        Me.mnu_pref_paths.Text = "P&aths"
        '
        'mnu_pref_prop
        '
        Me.mnu_pref_prop.Name = "mnu_pref_prop"
        Me.mnu_pref_prop.Size = New System.Drawing.Size(175, 22)
        Me.mnu_pref_prop.Text = "Property &Tables"
        '
        'mnu_pref_sep1
        '
        Me.mnu_pref_sep1.Name = "mnu_pref_sep1"
        Me.mnu_pref_sep1.Size = New System.Drawing.Size(172, 6)
        '
        'mnu_pref_limits
        '
        Me.mnu_pref_limits.Name = "mnu_pref_limits"
        Me.mnu_pref_limits.Size = New System.Drawing.Size(175, 22)
        Me.mnu_pref_limits.Text = "&Check Limits"
        '
        'mnu_pref_dec
        '
        Me.mnu_pref_dec.Name = "mnu_pref_dec"
        Me.mnu_pref_dec.Size = New System.Drawing.Size(175, 22)
        Me.mnu_pref_dec.Text = "&Decimals"
        '
        'mnu_pref_opt
        '
        Me.mnu_pref_opt.Name = "mnu_pref_opt"
        Me.mnu_pref_opt.Size = New System.Drawing.Size(175, 22)
        Me.mnu_pref_opt.Text = "&Preference Options"
        '
        'mnu_file_sep2
        '
        Me.mnu_file_sep2.Name = "mnu_file_sep2"
        Me.mnu_file_sep2.Size = New System.Drawing.Size(220, 6)
        '
        'mnu_file_restore
        '
        Me.mnu_file_restore.Name = "mnu_file_restore"
        Me.mnu_file_restore.Size = New System.Drawing.Size(223, 22)
        Me.mnu_file_restore.Text = "&Restore Sample Calculations"
        '
        'mnuProp
        '
        Me.mnuProp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_gp_prop, Me.mnu_gp_thermo, Me.mnu_gp_thprop, Me.mnu_gp_sep_1, Me.mnu_gp_zfactor, Me.mnu_gp_sos, Me.mnu_gp_hydrate, Me.mnu_gp_interchange, Me.mnu_gp_sep_2, Me.mnu_gp_pvt, Me.mnu_gp_patm, Me.mnu_gp_pave, Me.mnu_gp_tave, Me.mnu_gp_jt, Me.mnu_gp_sep_3, Me.mnu_gp_base})
        Me.mnuProp.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuProp.Name = "mnuProp"
        Me.mnuProp.Size = New System.Drawing.Size(94, 20)
        Me.mnuProp.Text = "&Gas Properties"
        '
        'mnu_gp_prop
        '
        Me.mnu_gp_prop.Name = "mnu_gp_prop"
        Me.mnu_gp_prop.Size = New System.Drawing.Size(232, 22)
        Me.mnu_gp_prop.Text = "Physical &Properties"
        '
        'mnu_gp_thermo
        '
        Me.mnu_gp_thermo.Name = "mnu_gp_thermo"
        Me.mnu_gp_thermo.Size = New System.Drawing.Size(232, 22)
        Me.mnu_gp_thermo.Text = "&Thermodynamic Properties"
        '
        'mnu_gp_thprop
        '
        Me.mnu_gp_thprop.Name = "mnu_gp_thprop"
        Me.mnu_gp_thprop.Size = New System.Drawing.Size(232, 22)
        Me.mnu_gp_thprop.Text = "THERM PROP DEV"
        Me.mnu_gp_thprop.Visible = False
        '
        'mnu_gp_sep_1
        '
        Me.mnu_gp_sep_1.Name = "mnu_gp_sep_1"
        Me.mnu_gp_sep_1.Size = New System.Drawing.Size(229, 6)
        '
        'mnu_gp_zfactor
        '
        Me.mnu_gp_zfactor.Name = "mnu_gp_zfactor"
        Me.mnu_gp_zfactor.Size = New System.Drawing.Size(232, 22)
        Me.mnu_gp_zfactor.Text = "&Compressibility"
        '
        'mnu_gp_sos
        '
        Me.mnu_gp_sos.Name = "mnu_gp_sos"
        Me.mnu_gp_sos.Size = New System.Drawing.Size(232, 22)
        Me.mnu_gp_sos.Text = "&Sonic Velocity"
        '
        'mnu_gp_hydrate
        '
        Me.mnu_gp_hydrate.Name = "mnu_gp_hydrate"
        Me.mnu_gp_hydrate.Size = New System.Drawing.Size(232, 22)
        Me.mnu_gp_hydrate.Text = "&Hydrates"
        '
        'mnu_gp_interchange
        '
        Me.mnu_gp_interchange.Name = "mnu_gp_interchange"
        Me.mnu_gp_interchange.Size = New System.Drawing.Size(232, 22)
        Me.mnu_gp_interchange.Text = "Interchangeability"
        '
        'mnu_gp_sep_2
        '
        Me.mnu_gp_sep_2.Name = "mnu_gp_sep_2"
        Me.mnu_gp_sep_2.Size = New System.Drawing.Size(229, 6)
        '
        'mnu_gp_pvt
        '
        Me.mnu_gp_pvt.Name = "mnu_gp_pvt"
        Me.mnu_gp_pvt.Size = New System.Drawing.Size(232, 22)
        Me.mnu_gp_pvt.Text = "P, &V, T"
        '
        'mnu_gp_patm
        '
        Me.mnu_gp_patm.Name = "mnu_gp_patm"
        Me.mnu_gp_patm.Size = New System.Drawing.Size(232, 22)
        Me.mnu_gp_patm.Text = "&Atmospheric Pressure"
        '
        'mnu_gp_pave
        '
        Me.mnu_gp_pave.Name = "mnu_gp_pave"
        Me.mnu_gp_pave.Size = New System.Drawing.Size(232, 22)
        Me.mnu_gp_pave.Text = "Avera&ge Pressure"
        '
        'mnu_gp_tave
        '
        Me.mnu_gp_tave.Name = "mnu_gp_tave"
        Me.mnu_gp_tave.Size = New System.Drawing.Size(232, 22)
        Me.mnu_gp_tave.Text = "Average& Temperature"
        '
        'mnu_gp_jt
        '
        Me.mnu_gp_jt.Enabled = False
        Me.mnu_gp_jt.Name = "mnu_gp_jt"
        Me.mnu_gp_jt.Size = New System.Drawing.Size(232, 22)
        Me.mnu_gp_jt.Text = "&Joule-Thompson Temperature"
        Me.mnu_gp_jt.Visible = False
        '
        'mnu_gp_sep_3
        '
        Me.mnu_gp_sep_3.Name = "mnu_gp_sep_3"
        Me.mnu_gp_sep_3.Size = New System.Drawing.Size(229, 6)
        '
        'mnu_gp_base
        '
        Me.mnu_gp_base.Name = "mnu_gp_base"
        Me.mnu_gp_base.Size = New System.Drawing.Size(232, 22)
        Me.mnu_gp_base.Text = "&Set Base Conditions"
        '
        'mnuMeter
        '
        Me.mnuMeter.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_meter_fpf, Me.mnu_meter_qstd, Me.mnu_meter_qbase, Me.mnu_meter_qcompare, Me.mnu_meter_sep_1, Me.mnu_meter_orifice, Me.mnu_meter_dia, Me.mnu_meter_rotary, Me.mnu_meter_sos, Me.mnu_meter_turbine, Me.mnu_meter_cone, Me.mnu_meter_pulse, Me.mnu_meter_match, Me.mnu_meter_sep_2, Me.mnu_meter_flowlimit, Me.mnu_meter_sep_3, Me.mnu_meter_cal, Me.mnu_meter_sep_4, Me.mnu_meter_prop})
        Me.mnuMeter.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuMeter.Name = "mnuMeter"
        Me.mnuMeter.Size = New System.Drawing.Size(55, 20)
        Me.mnuMeter.Text = "&Meters"
        '
        'mnu_meter_fpf
        '
        Me.mnu_meter_fpf.Name = "mnu_meter_fpf"
        Me.mnu_meter_fpf.Size = New System.Drawing.Size(222, 22)
        Me.mnu_meter_fpf.Text = "Fixed &Pressure Factor"
        '
        'mnu_meter_qstd
        '
        Me.mnu_meter_qstd.Name = "mnu_meter_qstd"
        Me.mnu_meter_qstd.Size = New System.Drawing.Size(222, 22)
        Me.mnu_meter_qstd.Text = "&Standard Volume"
        '
        'mnu_meter_qbase
        '
        Me.mnu_meter_qbase.Name = "mnu_meter_qbase"
        Me.mnu_meter_qbase.Size = New System.Drawing.Size(222, 22)
        Me.mnu_meter_qbase.Text = "&Base Conditions Conversion"
        '
        'mnu_meter_qcompare
        '
        Me.mnu_meter_qcompare.Name = "mnu_meter_qcompare"
        Me.mnu_meter_qcompare.Size = New System.Drawing.Size(222, 22)
        Me.mnu_meter_qcompare.Text = "Volume &Comparision"
        '
        'mnu_meter_sep_1
        '
        Me.mnu_meter_sep_1.Name = "mnu_meter_sep_1"
        Me.mnu_meter_sep_1.Size = New System.Drawing.Size(219, 6)
        '
        'mnu_meter_orifice
        '
        Me.mnu_meter_orifice.Name = "mnu_meter_orifice"
        Me.mnu_meter_orifice.Size = New System.Drawing.Size(222, 22)
        Me.mnu_meter_orifice.Text = "&Orifice Meter"
        '
        'mnu_meter_dia
        '
        Me.mnu_meter_dia.Name = "mnu_meter_dia"
        Me.mnu_meter_dia.Size = New System.Drawing.Size(222, 22)
        Me.mnu_meter_dia.Text = "&Diaphragm Meter"
        '
        'mnu_meter_rotary
        '
        Me.mnu_meter_rotary.Name = "mnu_meter_rotary"
        Me.mnu_meter_rotary.Size = New System.Drawing.Size(222, 22)
        Me.mnu_meter_rotary.Text = "&Rotary Meter"
        '
        'mnu_meter_sos
        '
        Me.mnu_meter_sos.Name = "mnu_meter_sos"
        Me.mnu_meter_sos.Size = New System.Drawing.Size(222, 22)
        Me.mnu_meter_sos.Text = "&Ultrasonic Meter"
        '
        'mnu_meter_turbine
        '
        Me.mnu_meter_turbine.Name = "mnu_meter_turbine"
        Me.mnu_meter_turbine.Size = New System.Drawing.Size(222, 22)
        Me.mnu_meter_turbine.Text = "&Turbine Meter"
        '
        'mnu_meter_cone
        '
        Me.mnu_meter_cone.Name = "mnu_meter_cone"
        Me.mnu_meter_cone.Size = New System.Drawing.Size(222, 22)
        Me.mnu_meter_cone.Text = "&Cone Meter"
        '
        'mnu_meter_pulse
        '
        Me.mnu_meter_pulse.Name = "mnu_meter_pulse"
        Me.mnu_meter_pulse.Size = New System.Drawing.Size(222, 22)
        Me.mnu_meter_pulse.Text = "&Pulse Output Meter"
        '
        'mnu_meter_match
        '
        Me.mnu_meter_match.Name = "mnu_meter_match"
        Me.mnu_meter_match.Size = New System.Drawing.Size(222, 22)
        Me.mnu_meter_match.Text = "Meter &MatchMaker"
        '
        'mnu_meter_sep_2
        '
        Me.mnu_meter_sep_2.Name = "mnu_meter_sep_2"
        Me.mnu_meter_sep_2.Size = New System.Drawing.Size(219, 6)
        '
        'mnu_meter_flowlimit
        '
        Me.mnu_meter_flowlimit.Name = "mnu_meter_flowlimit"
        Me.mnu_meter_flowlimit.Size = New System.Drawing.Size(222, 22)
        Me.mnu_meter_flowlimit.Text = "Flow &Limiting Device"
        '
        'mnu_meter_sep_3
        '
        Me.mnu_meter_sep_3.Name = "mnu_meter_sep_3"
        Me.mnu_meter_sep_3.Size = New System.Drawing.Size(219, 6)
        Me.mnu_meter_sep_3.Visible = False
        '
        'mnu_meter_cal
        '
        Me.mnu_meter_cal.Enabled = False
        Me.mnu_meter_cal.Name = "mnu_meter_cal"
        Me.mnu_meter_cal.Size = New System.Drawing.Size(222, 22)
        Me.mnu_meter_cal.Text = "Calib&ration Values"
        Me.mnu_meter_cal.Visible = False
        '
        'mnu_meter_sep_4
        '
        Me.mnu_meter_sep_4.Name = "mnu_meter_sep_4"
        Me.mnu_meter_sep_4.Size = New System.Drawing.Size(219, 6)
        Me.mnu_meter_sep_4.Visible = False
        '
        'mnu_meter_prop
        '
        Me.mnu_meter_prop.Name = "mnu_meter_prop"
        Me.mnu_meter_prop.Size = New System.Drawing.Size(222, 22)
        Me.mnu_meter_prop.Text = "&Edit Meter Properties"
        '
        'mnuPipe
        '
        Me.mnuPipe.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_pipe_flow, Me.mnu_pipe_tran, Me.mnu_pipe_service, Me.mnu_pipe_sep1, Me.mnu_pipe_blowdown, Me.mnu_pipe_volume, Me.mnu_pipe_fill, Me.mnu_pipe_vent, Me.mnu_pipe_purge, Me.mnu_pipe_sep2, Me.mnu_pipe_sdesign, Me.mnu_pipe_pdesign, Me.mnu_pipe_testp, Me.mnu_pipe_maop, Me.mnu_pipe_sep3, Me.mnu_pipe_bending, Me.mnu_pipe_hoop, Me.mnu_pipe_external, Me.mnu_pipe_thermal, Me.mnu_pipe_totalstress, Me.mnu_pipe_lower, Me.mnu_pipe_hdd, Me.mnu_pipe_sep4, Me.mnu_pipe_buoy, Me.mnu_pipe_sep5, Me.mnu_pipe_perm, Me.mnu_pipe_sep6, Me.mnu_pipe_pid, Me.mnu_pipe_parea, Me.mnu_pipe_sep7, Me.mnu_pipe_props})
        Me.mnuPipe.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuPipe.Name = "mnuPipe"
        Me.mnuPipe.Size = New System.Drawing.Size(42, 20)
        Me.mnuPipe.Text = "&Pipe"
        '
        'mnu_pipe_flow
        '
        Me.mnu_pipe_flow.Name = "mnu_pipe_flow"
        Me.mnu_pipe_flow.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_flow.Text = "Pipe &Flow"
        '
        'mnu_pipe_tran
        '
        Me.mnu_pipe_tran.Name = "mnu_pipe_tran"
        Me.mnu_pipe_tran.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_tran.Text = "Pipe &Transient Flow"
        '
        'mnu_pipe_service
        '
        Me.mnu_pipe_service.Name = "mnu_pipe_service"
        Me.mnu_pipe_service.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_service.Text = "&Service Line Sizing"
        '
        'mnu_pipe_sep1
        '
        Me.mnu_pipe_sep1.Name = "mnu_pipe_sep1"
        Me.mnu_pipe_sep1.Size = New System.Drawing.Size(185, 6)
        '
        'mnu_pipe_blowdown
        '
        Me.mnu_pipe_blowdown.Name = "mnu_pipe_blowdown"
        Me.mnu_pipe_blowdown.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_blowdown.Text = "&Blowdown Time"
        '
        'mnu_pipe_volume
        '
        Me.mnu_pipe_volume.Name = "mnu_pipe_volume"
        Me.mnu_pipe_volume.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_volume.Text = "&Volume"
        '
        'mnu_pipe_fill
        '
        Me.mnu_pipe_fill.Name = "mnu_pipe_fill"
        Me.mnu_pipe_fill.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_fill.Text = "Fill Time"
        '
        'mnu_pipe_vent
        '
        Me.mnu_pipe_vent.Name = "mnu_pipe_vent"
        Me.mnu_pipe_vent.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_vent.Text = "Vent &Time "
        '
        'mnu_pipe_purge
        '
        Me.mnu_pipe_purge.Name = "mnu_pipe_purge"
        Me.mnu_pipe_purge.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_purge.Text = "Purging && &Clearing"
        '
        'mnu_pipe_sep2
        '
        Me.mnu_pipe_sep2.Name = "mnu_pipe_sep2"
        Me.mnu_pipe_sep2.Size = New System.Drawing.Size(185, 6)
        '
        'mnu_pipe_sdesign
        '
        Me.mnu_pipe_sdesign.Name = "mnu_pipe_sdesign"
        Me.mnu_pipe_sdesign.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_sdesign.Text = "Steel Pipe &Design"
        '
        'mnu_pipe_pdesign
        '
        Me.mnu_pipe_pdesign.Name = "mnu_pipe_pdesign"
        Me.mnu_pipe_pdesign.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_pdesign.Text = "&Plastic Pipe Design"
        '
        'mnu_pipe_testp
        '
        Me.mnu_pipe_testp.Enabled = False
        Me.mnu_pipe_testp.Name = "mnu_pipe_testp"
        Me.mnu_pipe_testp.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_testp.Text = "&Test Pressure"
        Me.mnu_pipe_testp.Visible = False
        '
        'mnu_pipe_maop
        '
        Me.mnu_pipe_maop.Name = "mnu_pipe_maop"
        Me.mnu_pipe_maop.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_maop.Text = "&MAOP/MOP"
        '
        'mnu_pipe_sep3
        '
        Me.mnu_pipe_sep3.Name = "mnu_pipe_sep3"
        Me.mnu_pipe_sep3.Size = New System.Drawing.Size(185, 6)
        '
        'mnu_pipe_bending
        '
        Me.mnu_pipe_bending.Name = "mnu_pipe_bending"
        Me.mnu_pipe_bending.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_bending.Text = "Be&nding Stress - Span"
        '
        'mnu_pipe_hoop
        '
        Me.mnu_pipe_hoop.Name = "mnu_pipe_hoop"
        Me.mnu_pipe_hoop.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_hoop.Text = "&Hoop Stress"
        '
        'mnu_pipe_external
        '
        Me.mnu_pipe_external.Name = "mnu_pipe_external"
        Me.mnu_pipe_external.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_external.Text = "E&xternal Loading"
        '
        'mnu_pipe_thermal
        '
        Me.mnu_pipe_thermal.Name = "mnu_pipe_thermal"
        Me.mnu_pipe_thermal.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_thermal.Text = "&Thermal Expansion"
        '
        'mnu_pipe_totalstress
        '
        Me.mnu_pipe_totalstress.Name = "mnu_pipe_totalstress"
        Me.mnu_pipe_totalstress.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_totalstress.Text = "T&otal Pipe Stress"
        '
        'mnu_pipe_lower
        '
        Me.mnu_pipe_lower.Name = "mnu_pipe_lower"
        Me.mnu_pipe_lower.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_lower.Text = "Pipe Lowering"
        '
        'mnu_pipe_hdd
        '
        Me.mnu_pipe_hdd.Name = "mnu_pipe_hdd"
        Me.mnu_pipe_hdd.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_hdd.Text = "HDD"
        '
        'mnu_pipe_sep4
        '
        Me.mnu_pipe_sep4.Name = "mnu_pipe_sep4"
        Me.mnu_pipe_sep4.Size = New System.Drawing.Size(185, 6)
        '
        'mnu_pipe_buoy
        '
        Me.mnu_pipe_buoy.Name = "mnu_pipe_buoy"
        Me.mnu_pipe_buoy.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_buoy.Text = "Buo&yancy"
        '
        'mnu_pipe_sep5
        '
        Me.mnu_pipe_sep5.Name = "mnu_pipe_sep5"
        Me.mnu_pipe_sep5.Size = New System.Drawing.Size(185, 6)
        '
        'mnu_pipe_perm
        '
        Me.mnu_pipe_perm.Name = "mnu_pipe_perm"
        Me.mnu_pipe_perm.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_perm.Text = "Per&meation"
        '
        'mnu_pipe_sep6
        '
        Me.mnu_pipe_sep6.Name = "mnu_pipe_sep6"
        Me.mnu_pipe_sep6.Size = New System.Drawing.Size(185, 6)
        '
        'mnu_pipe_pid
        '
        Me.mnu_pipe_pid.Name = "mnu_pipe_pid"
        Me.mnu_pipe_pid.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_pid.Text = "H&ydraulic Diameter"
        '
        'mnu_pipe_parea
        '
        Me.mnu_pipe_parea.Name = "mnu_pipe_parea"
        Me.mnu_pipe_parea.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_parea.Text = "Flow &Area"
        '
        'mnu_pipe_sep7
        '
        Me.mnu_pipe_sep7.Name = "mnu_pipe_sep7"
        Me.mnu_pipe_sep7.Size = New System.Drawing.Size(185, 6)
        '
        'mnu_pipe_props
        '
        Me.mnu_pipe_props.Name = "mnu_pipe_props"
        Me.mnu_pipe_props.Size = New System.Drawing.Size(188, 22)
        Me.mnu_pipe_props.Text = "Edit Pipe P&roperties"
        '
        'mnuFitting
        '
        Me.mnuFitting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_vf_reg, Me.mnu_vf_regcap, Me.mnu_vf_regmon, Me.mnu_vf_regrlf, Me.mnu_vf_rrdual, Me.mnu_vf_regrlf2, Me.mnu_vf_regprop, Me.mnu_vf_sep1, Me.mnu_vf_fitting, Me.mnu_vf_fitprop, Me.mnu_vf_sep2, Me.mnu_vf_valve, Me.mnu_vf_vlvprop, Me.mnu_vf_sep3, Me.mnu_vf_rlfvlv, Me.mnu_vf_rlfvlvsys, Me.mnu_vf_rlfprop, Me.mnu_vf_sep4, Me.mnu_vf_efv, Me.mnu_vf_sep5, Me.mnu_vf_calcsta, Me.mnu_vf_matchsta, Me.mnu_vf_matchdev})
        Me.mnuFitting.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuFitting.Name = "mnuFitting"
        Me.mnuFitting.Size = New System.Drawing.Size(106, 20)
        Me.mnuFitting.Text = "&Valves && Fittings"
        '
        'mnu_vf_reg
        '
        Me.mnu_vf_reg.Name = "mnu_vf_reg"
        Me.mnu_vf_reg.Size = New System.Drawing.Size(290, 22)
        Me.mnu_vf_reg.Text = "&Regulator Values"
        '
        'mnu_vf_regcap
        '
        Me.mnu_vf_regcap.Name = "mnu_vf_regcap"
        Me.mnu_vf_regcap.Size = New System.Drawing.Size(290, 22)
        Me.mnu_vf_regcap.Text = "Regulator Capacity &Table"
        Me.mnu_vf_regcap.Visible = False
        '
        'mnu_vf_regmon
        '
        Me.mnu_vf_regmon.Name = "mnu_vf_regmon"
        Me.mnu_vf_regmon.Size = New System.Drawing.Size(290, 22)
        Me.mnu_vf_regmon.Text = "Regulator && &Monitor System"
        '
        'mnu_vf_regrlf
        '
        Me.mnu_vf_regrlf.Name = "mnu_vf_regrlf"
        Me.mnu_vf_regrlf.Size = New System.Drawing.Size(290, 22)
        Me.mnu_vf_regrlf.Text = "Regulator && Re&lief Valve System"
        '
        'mnu_vf_rrdual
        '
        Me.mnu_vf_rrdual.Name = "mnu_vf_rrdual"
        Me.mnu_vf_rrdual.Size = New System.Drawing.Size(290, 22)
        Me.mnu_vf_rrdual.Text = "Regulator && Dual Relief Valve System"
        Me.mnu_vf_rrdual.Visible = False
        '
        'mnu_vf_regrlf2
        '
        Me.mnu_vf_regrlf2.Name = "mnu_vf_regrlf2"
        Me.mnu_vf_regrlf2.Size = New System.Drawing.Size(290, 22)
        Me.mnu_vf_regrlf2.Text = "Regulator && Relief Valve System - &2 Stage"
        '
        'mnu_vf_regprop
        '
        Me.mnu_vf_regprop.Name = "mnu_vf_regprop"
        Me.mnu_vf_regprop.Size = New System.Drawing.Size(290, 22)
        Me.mnu_vf_regprop.Text = "Edit Re&gulator Properties"
        '
        'mnu_vf_sep1
        '
        Me.mnu_vf_sep1.Name = "mnu_vf_sep1"
        Me.mnu_vf_sep1.Size = New System.Drawing.Size(287, 6)
        '
        'mnu_vf_fitting
        '
        Me.mnu_vf_fitting.Name = "mnu_vf_fitting"
        Me.mnu_vf_fitting.Size = New System.Drawing.Size(290, 22)
        Me.mnu_vf_fitting.Text = "&Fitting Values"
        '
        'mnu_vf_fitprop
        '
        Me.mnu_vf_fitprop.Name = "mnu_vf_fitprop"
        Me.mnu_vf_fitprop.Size = New System.Drawing.Size(290, 22)
        Me.mnu_vf_fitprop.Text = "Edit Fitti&ng Properties"
        '
        'mnu_vf_sep2
        '
        Me.mnu_vf_sep2.Name = "mnu_vf_sep2"
        Me.mnu_vf_sep2.Size = New System.Drawing.Size(287, 6)
        '
        'mnu_vf_valve
        '
        Me.mnu_vf_valve.Name = "mnu_vf_valve"
        Me.mnu_vf_valve.Size = New System.Drawing.Size(290, 22)
        Me.mnu_vf_valve.Text = "&Valve Values"
        '
        'mnu_vf_vlvprop
        '
        Me.mnu_vf_vlvprop.Name = "mnu_vf_vlvprop"
        Me.mnu_vf_vlvprop.Size = New System.Drawing.Size(290, 22)
        Me.mnu_vf_vlvprop.Text = "Edit Valve &Properties"
        '
        'mnu_vf_sep3
        '
        Me.mnu_vf_sep3.Name = "mnu_vf_sep3"
        Me.mnu_vf_sep3.Size = New System.Drawing.Size(287, 6)
        '
        'mnu_vf_rlfvlv
        '
        Me.mnu_vf_rlfvlv.Name = "mnu_vf_rlfvlv"
        Me.mnu_vf_rlfvlv.Size = New System.Drawing.Size(290, 22)
        Me.mnu_vf_rlfvlv.Text = "Relief Valve Val&ues"
        '
        'mnu_vf_rlfvlvsys
        '
        Me.mnu_vf_rlfvlvsys.Name = "mnu_vf_rlfvlvsys"
        Me.mnu_vf_rlfvlvsys.Size = New System.Drawing.Size(290, 22)
        Me.mnu_vf_rlfvlvsys.Text = "Relief Valve && Piping &System"
        '
        'mnu_vf_rlfprop
        '
        Me.mnu_vf_rlfprop.Name = "mnu_vf_rlfprop"
        Me.mnu_vf_rlfprop.Size = New System.Drawing.Size(290, 22)
        Me.mnu_vf_rlfprop.Text = "E&dit Relief Valve Properties"
        '
        'mnu_vf_sep4
        '
        Me.mnu_vf_sep4.Name = "mnu_vf_sep4"
        Me.mnu_vf_sep4.Size = New System.Drawing.Size(287, 6)
        '
        'mnu_vf_efv
        '
        Me.mnu_vf_efv.Name = "mnu_vf_efv"
        Me.mnu_vf_efv.Size = New System.Drawing.Size(290, 22)
        Me.mnu_vf_efv.Text = "&EFV Values"
        '
        'mnu_vf_sep5
        '
        Me.mnu_vf_sep5.Name = "mnu_vf_sep5"
        Me.mnu_vf_sep5.Size = New System.Drawing.Size(287, 6)
        '
        'mnu_vf_calcsta
        '
        Me.mnu_vf_calcsta.Name = "mnu_vf_calcsta"
        Me.mnu_vf_calcsta.Size = New System.Drawing.Size(290, 22)
        Me.mnu_vf_calcsta.Text = "Station Calculator"
        Me.mnu_vf_calcsta.Visible = False
        '
        'mnu_vf_matchsta
        '
        Me.mnu_vf_matchsta.Name = "mnu_vf_matchsta"
        Me.mnu_vf_matchsta.Size = New System.Drawing.Size(290, 22)
        Me.mnu_vf_matchsta.Text = "Station MatchMaker"
        '
        'mnu_vf_matchdev
        '
        Me.mnu_vf_matchdev.Name = "mnu_vf_matchdev"
        Me.mnu_vf_matchdev.Size = New System.Drawing.Size(290, 22)
        Me.mnu_vf_matchdev.Text = "Device MatchMaker"
        '
        'mnuMiscellaneous
        '
        Me.mnuMiscellaneous.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_misc_loss, Me.mnu_misc_sep1, Me.mnu_misc_comp, Me.mnu_misc_well, Me.mnu_misc_heater, Me.mnu_misc_sep2, Me.mnu_misc_tap, Me.mnu_misc_velocity, Me.mnu_misc_reynolds, Me.mnu_misc_sep3, Me.mnu_misc_anode, Me.mnu_misc_impressed, Me.mnu_misc_rstrength, Me.mnu_misc_aprop, Me.mnu_misc_sep4, Me.mnu_misc_volume, Me.mnu_misc_wobbe, Me.mnu_misc_interchange})
        Me.mnuMiscellaneous.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuMiscellaneous.Name = "mnuMiscellaneous"
        Me.mnuMiscellaneous.Size = New System.Drawing.Size(94, 20)
        Me.mnuMiscellaneous.Text = "Mis&cellaneous"
        '
        'mnu_misc_loss
        '
        Me.mnu_misc_loss.Name = "mnu_misc_loss"
        Me.mnu_misc_loss.Size = New System.Drawing.Size(197, 22)
        Me.mnu_misc_loss.Text = "&Gas Loss From Damage"
        '
        'mnu_misc_sep1
        '
        Me.mnu_misc_sep1.Name = "mnu_misc_sep1"
        Me.mnu_misc_sep1.Size = New System.Drawing.Size(194, 6)
        '
        'mnu_misc_comp
        '
        Me.mnu_misc_comp.Name = "mnu_misc_comp"
        Me.mnu_misc_comp.Size = New System.Drawing.Size(197, 22)
        Me.mnu_misc_comp.Text = "&Compressor"
        '
        'mnu_misc_well
        '
        Me.mnu_misc_well.Name = "mnu_misc_well"
        Me.mnu_misc_well.Size = New System.Drawing.Size(197, 22)
        Me.mnu_misc_well.Text = "&Well Flow"
        '
        'mnu_misc_heater
        '
        Me.mnu_misc_heater.Name = "mnu_misc_heater"
        Me.mnu_misc_heater.Size = New System.Drawing.Size(197, 22)
        Me.mnu_misc_heater.Text = "&Line Heater"
        '
        'mnu_misc_sep2
        '
        Me.mnu_misc_sep2.Name = "mnu_misc_sep2"
        Me.mnu_misc_sep2.Size = New System.Drawing.Size(194, 6)
        '
        'mnu_misc_tap
        '
        Me.mnu_misc_tap.Name = "mnu_misc_tap"
        Me.mnu_misc_tap.Size = New System.Drawing.Size(197, 22)
        Me.mnu_misc_tap.Text = "Pipe &Tap"
        '
        'mnu_misc_velocity
        '
        Me.mnu_misc_velocity.Name = "mnu_misc_velocity"
        Me.mnu_misc_velocity.Size = New System.Drawing.Size(197, 22)
        Me.mnu_misc_velocity.Text = "&Velocity"
        '
        'mnu_misc_reynolds
        '
        Me.mnu_misc_reynolds.Name = "mnu_misc_reynolds"
        Me.mnu_misc_reynolds.Size = New System.Drawing.Size(197, 22)
        Me.mnu_misc_reynolds.Text = "&Reynolds Number"
        '
        'mnu_misc_sep3
        '
        Me.mnu_misc_sep3.Name = "mnu_misc_sep3"
        Me.mnu_misc_sep3.Size = New System.Drawing.Size(194, 6)
        '
        'mnu_misc_anode
        '
        Me.mnu_misc_anode.Name = "mnu_misc_anode"
        Me.mnu_misc_anode.Size = New System.Drawing.Size(197, 22)
        Me.mnu_misc_anode.Text = "&Anodes"
        '
        'mnu_misc_impressed
        '
        Me.mnu_misc_impressed.Name = "mnu_misc_impressed"
        Me.mnu_misc_impressed.Size = New System.Drawing.Size(197, 22)
        Me.mnu_misc_impressed.Text = "Impressed Current"
        '
        'mnu_misc_rstrength
        '
        Me.mnu_misc_rstrength.Name = "mnu_misc_rstrength"
        Me.mnu_misc_rstrength.Size = New System.Drawing.Size(197, 22)
        Me.mnu_misc_rstrength.Text = "Remaining &Strength"
        '
        'mnu_misc_aprop
        '
        Me.mnu_misc_aprop.Name = "mnu_misc_aprop"
        Me.mnu_misc_aprop.Size = New System.Drawing.Size(197, 22)
        Me.mnu_misc_aprop.Text = "Edit Anode Properties"
        '
        'mnu_misc_sep4
        '
        Me.mnu_misc_sep4.Name = "mnu_misc_sep4"
        Me.mnu_misc_sep4.Size = New System.Drawing.Size(194, 6)
        '
        'mnu_misc_volume
        '
        Me.mnu_misc_volume.Name = "mnu_misc_volume"
        Me.mnu_misc_volume.Size = New System.Drawing.Size(197, 22)
        Me.mnu_misc_volume.Text = "Contai&ner Volume"
        '
        'mnu_misc_wobbe
        '
        Me.mnu_misc_wobbe.Name = "mnu_misc_wobbe"
        Me.mnu_misc_wobbe.Size = New System.Drawing.Size(197, 22)
        Me.mnu_misc_wobbe.Text = "Wobbe &Index"
        Me.mnu_misc_wobbe.Visible = False
        '
        'mnu_misc_interchange
        '
        Me.mnu_misc_interchange.Name = "mnu_misc_interchange"
        Me.mnu_misc_interchange.Size = New System.Drawing.Size(197, 22)
        Me.mnu_misc_interchange.Text = "Interchangeability"
        Me.mnu_misc_interchange.Visible = False
        '
        'mnuUTIL
        '
        Me.mnuUTIL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_util_units, Me.mnu_util_energy, Me.mnu_util_sep1, Me.mnu_util_interpolate, Me.mnu_util_extrapolate, Me.mnu_util_sep2, Me.mnu_util_regtbl, Me.mnu_util_sep3, Me.mnu_util_prop})
        Me.mnuUTIL.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuUTIL.Name = "mnuUTIL"
        Me.mnuUTIL.Size = New System.Drawing.Size(58, 20)
        Me.mnuUTIL.Text = "&Utilities"
        '
        'mnu_util_units
        '
        Me.mnu_util_units.Name = "mnu_util_units"
        Me.mnu_util_units.Size = New System.Drawing.Size(266, 22)
        Me.mnu_util_units.Text = "&Unit Conversions"
        '
        'mnu_util_energy
        '
        Me.mnu_util_energy.Name = "mnu_util_energy"
        Me.mnu_util_energy.Size = New System.Drawing.Size(266, 22)
        Me.mnu_util_energy.Text = "&Energy Conversions"
        '
        'mnu_util_sep1
        '
        Me.mnu_util_sep1.Name = "mnu_util_sep1"
        Me.mnu_util_sep1.Size = New System.Drawing.Size(263, 6)
        '
        'mnu_util_interpolate
        '
        Me.mnu_util_interpolate.Name = "mnu_util_interpolate"
        Me.mnu_util_interpolate.Size = New System.Drawing.Size(266, 22)
        Me.mnu_util_interpolate.Text = "&Interpolate Values"
        '
        'mnu_util_extrapolate
        '
        Me.mnu_util_extrapolate.Name = "mnu_util_extrapolate"
        Me.mnu_util_extrapolate.Size = New System.Drawing.Size(266, 22)
        Me.mnu_util_extrapolate.Text = "E&xtrapolate Values"
        '
        'mnu_util_sep2
        '
        Me.mnu_util_sep2.Name = "mnu_util_sep2"
        Me.mnu_util_sep2.Size = New System.Drawing.Size(263, 6)
        '
        'mnu_util_regtbl
        '
        Me.mnu_util_regtbl.Name = "mnu_util_regtbl"
        Me.mnu_util_regtbl.Size = New System.Drawing.Size(266, 22)
        Me.mnu_util_regtbl.Text = "Create/Edit Regulator Capacity &Table"
        '
        'mnu_util_sep3
        '
        Me.mnu_util_sep3.Name = "mnu_util_sep3"
        Me.mnu_util_sep3.Size = New System.Drawing.Size(263, 6)
        '
        'mnu_util_prop
        '
        Me.mnu_util_prop.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_prop_anode, Me.mnu_prop_comp, Me.mnu_prop_efv, Me.mnu_prop_fit, Me.mnu_prop_meter, Me.mnu_prop_pipe, Me.mnu_prop_reg, Me.mnu_prop_rlf, Me.mnu_prop_valve, Me.mnu_prop_well})
        Me.mnu_util_prop.Name = "mnu_util_prop"
        Me.mnu_util_prop.Size = New System.Drawing.Size(266, 22)
        Me.mnu_util_prop.Text = "Edit &Property Table"
        '
        'mnu_prop_anode
        '
        Me.mnu_prop_anode.Name = "mnu_prop_anode"
        Me.mnu_prop_anode.Size = New System.Drawing.Size(143, 22)
        Me.mnu_prop_anode.Text = "Anodes"
        '
        'mnu_prop_comp
        '
        Me.mnu_prop_comp.Name = "mnu_prop_comp"
        Me.mnu_prop_comp.Size = New System.Drawing.Size(143, 22)
        Me.mnu_prop_comp.Text = "Compressors"
        '
        'mnu_prop_efv
        '
        Me.mnu_prop_efv.Name = "mnu_prop_efv"
        Me.mnu_prop_efv.Size = New System.Drawing.Size(143, 22)
        Me.mnu_prop_efv.Text = "EFVs"
        '
        'mnu_prop_fit
        '
        Me.mnu_prop_fit.Name = "mnu_prop_fit"
        Me.mnu_prop_fit.Size = New System.Drawing.Size(143, 22)
        Me.mnu_prop_fit.Text = "Fittings"
        '
        'mnu_prop_meter
        '
        Me.mnu_prop_meter.Name = "mnu_prop_meter"
        Me.mnu_prop_meter.Size = New System.Drawing.Size(143, 22)
        Me.mnu_prop_meter.Text = "Meters"
        '
        'mnu_prop_pipe
        '
        Me.mnu_prop_pipe.Name = "mnu_prop_pipe"
        Me.mnu_prop_pipe.Size = New System.Drawing.Size(143, 22)
        Me.mnu_prop_pipe.Text = "Pipe"
        '
        'mnu_prop_reg
        '
        Me.mnu_prop_reg.Name = "mnu_prop_reg"
        Me.mnu_prop_reg.Size = New System.Drawing.Size(143, 22)
        Me.mnu_prop_reg.Text = "Regulators"
        '
        'mnu_prop_rlf
        '
        Me.mnu_prop_rlf.Name = "mnu_prop_rlf"
        Me.mnu_prop_rlf.Size = New System.Drawing.Size(143, 22)
        Me.mnu_prop_rlf.Text = "Relief Valves"
        '
        'mnu_prop_valve
        '
        Me.mnu_prop_valve.Name = "mnu_prop_valve"
        Me.mnu_prop_valve.Size = New System.Drawing.Size(143, 22)
        Me.mnu_prop_valve.Text = "Valves"
        '
        'mnu_prop_well
        '
        Me.mnu_prop_well.Name = "mnu_prop_well"
        Me.mnu_prop_well.Size = New System.Drawing.Size(143, 22)
        Me.mnu_prop_well.Text = "Wells"
        '
        'mnuApp
        '
        Me.mnuApp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_app_add, Me.mnu_app_del, Me.mnu_app_sep1, Me.mnu_app_calc, Me.mnu_app_sep2})
        Me.mnuApp.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuApp.Name = "mnuApp"
        Me.mnuApp.Size = New System.Drawing.Size(85, 20)
        Me.mnuApp.Text = "&Applications"
        '
        'mnu_app_add
        '
        Me.mnu_app_add.Name = "mnu_app_add"
        Me.mnu_app_add.Size = New System.Drawing.Size(189, 22)
        Me.mnu_app_add.Text = "&Add An Application"
        '
        'mnu_app_del
        '
        Me.mnu_app_del.Name = "mnu_app_del"
        Me.mnu_app_del.Size = New System.Drawing.Size(189, 22)
        Me.mnu_app_del.Text = "&Delete An Application"
        '
        'mnu_app_sep1
        '
        Me.mnu_app_sep1.Name = "mnu_app_sep1"
        Me.mnu_app_sep1.Size = New System.Drawing.Size(186, 6)
        '
        'mnu_app_calc
        '
        Me.mnu_app_calc.Name = "mnu_app_calc"
        Me.mnu_app_calc.Size = New System.Drawing.Size(189, 22)
        Me.mnu_app_calc.Text = "&Calculator"
        '
        'mnu_app_sep2
        '
        Me.mnu_app_sep2.Name = "mnu_app_sep2"
        Me.mnu_app_sep2.Size = New System.Drawing.Size(186, 6)
        Me.mnu_app_sep2.Visible = False
        '
        'menuWin
        '
        Me.menuWin.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_win_icons, Me.mnu_win_screens, Me.mnu_win_sep1, Me.mnu_win_closeall, Me.mnu_win_sep2})
        Me.menuWin.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.menuWin.Name = "menuWin"
        Me.menuWin.Size = New System.Drawing.Size(63, 20)
        Me.menuWin.Text = "&Window"
        '
        'mnu_win_icons
        '
        Me.mnu_win_icons.Name = "mnu_win_icons"
        Me.mnu_win_icons.Size = New System.Drawing.Size(226, 22)
        Me.mnu_win_icons.Text = "Arrange &Icons"
        '
        'mnu_win_screens
        '
        Me.mnu_win_screens.Name = "mnu_win_screens"
        Me.mnu_win_screens.Size = New System.Drawing.Size(226, 22)
        Me.mnu_win_screens.Text = "Arrange &Screens"
        '
        'mnu_win_sep1
        '
        Me.mnu_win_sep1.Name = "mnu_win_sep1"
        Me.mnu_win_sep1.Size = New System.Drawing.Size(223, 6)
        '
        'mnu_win_closeall
        '
        Me.mnu_win_closeall.Name = "mnu_win_closeall"
        Me.mnu_win_closeall.Size = New System.Drawing.Size(226, 22)
        Me.mnu_win_closeall.Text = "Close &All Calculation Screens"
        '
        'mnu_win_sep2
        '
        Me.mnu_win_sep2.Name = "mnu_win_sep2"
        Me.mnu_win_sep2.Size = New System.Drawing.Size(223, 6)
        Me.mnu_win_sep2.Visible = False
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_help_calcref, Me.mnu_help_support, Me.mnu_help_sep1, Me.mnu_help_demo, Me.mnu_help_start, Me.mnu_help_notes, Me.mnu_help_sep2, Me.mnu_help_shared, Me.mnu_help_terms, Me.mnu_help_about, Me.mnu_help_sep3, Me.mnu_help_update})
        Me.mnuHelp.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'mnu_help_calcref
        '
        Me.mnu_help_calcref.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_ref_gp, Me.mnu_ref_gen, Me.mnu_ref_mtr, Me.mnu_ref_misc, Me.mnu_ref_pipe, Me.mnu_ref_util, Me.mnu_ref_vf})
        Me.mnu_help_calcref.Name = "mnu_help_calcref"
        Me.mnu_help_calcref.Size = New System.Drawing.Size(246, 22)
        Me.mnu_help_calcref.Text = "&Calculation Reference"
        Me.mnu_help_calcref.Visible = False
        '
        'mnu_ref_gp
        '
        Me.mnu_ref_gp.Name = "mnu_ref_gp"
        Me.mnu_ref_gp.Size = New System.Drawing.Size(161, 22)
        Me.mnu_ref_gp.Text = "Gas Properties"
        '
        'mnu_ref_gen
        '
        Me.mnu_ref_gen.Name = "mnu_ref_gen"
        Me.mnu_ref_gen.Size = New System.Drawing.Size(161, 22)
        Me.mnu_ref_gen.Text = "General"
        '
        'mnu_ref_mtr
        '
        Me.mnu_ref_mtr.Name = "mnu_ref_mtr"
        Me.mnu_ref_mtr.Size = New System.Drawing.Size(161, 22)
        Me.mnu_ref_mtr.Text = "Meters"
        '
        'mnu_ref_misc
        '
        Me.mnu_ref_misc.Name = "mnu_ref_misc"
        Me.mnu_ref_misc.Size = New System.Drawing.Size(161, 22)
        Me.mnu_ref_misc.Text = "Miscellaneous"
        '
        'mnu_ref_pipe
        '
        Me.mnu_ref_pipe.Name = "mnu_ref_pipe"
        Me.mnu_ref_pipe.Size = New System.Drawing.Size(161, 22)
        Me.mnu_ref_pipe.Text = "Pipe"
        '
        'mnu_ref_util
        '
        Me.mnu_ref_util.Name = "mnu_ref_util"
        Me.mnu_ref_util.Size = New System.Drawing.Size(161, 22)
        Me.mnu_ref_util.Text = "Utilities"
        '
        'mnu_ref_vf
        '
        Me.mnu_ref_vf.Name = "mnu_ref_vf"
        Me.mnu_ref_vf.Size = New System.Drawing.Size(161, 22)
        Me.mnu_ref_vf.Text = "Valves && Fittings"
        '
        'mnu_help_support
        '
        Me.mnu_help_support.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_tech_contact, Me.mnu_tech_regno, Me.mnu_tech_email, Me.mnu_tech_b3pecom, Me.mnu_tech_usrcnt})
        Me.mnu_help_support.Name = "mnu_help_support"
        Me.mnu_help_support.Size = New System.Drawing.Size(246, 22)
        Me.mnu_help_support.Text = "&Technical Support..."
        '
        'mnu_tech_contact
        '
        Me.mnu_tech_contact.Name = "mnu_tech_contact"
        Me.mnu_tech_contact.Size = New System.Drawing.Size(229, 22)
        Me.mnu_tech_contact.Text = "&Contact Information"
        '
        'mnu_tech_regno
        '
        Me.mnu_tech_regno.Name = "mnu_tech_regno"
        Me.mnu_tech_regno.Size = New System.Drawing.Size(229, 22)
        Me.mnu_tech_regno.Text = "&Request Registration Number"
        Me.mnu_tech_regno.Visible = False
        '
        'mnu_tech_email
        '
        Me.mnu_tech_email.Name = "mnu_tech_email"
        Me.mnu_tech_email.Size = New System.Drawing.Size(229, 22)
        Me.mnu_tech_email.Text = "Send &Help Request"
        '
        'mnu_tech_b3pecom
        '
        Me.mnu_tech_b3pecom.Name = "mnu_tech_b3pecom"
        Me.mnu_tech_b3pecom.Size = New System.Drawing.Size(229, 22)
        Me.mnu_tech_b3pecom.Text = "Go To &Website"
        '
        'mnu_tech_usrcnt
        '
        Me.mnu_tech_usrcnt.Name = "mnu_tech_usrcnt"
        Me.mnu_tech_usrcnt.Size = New System.Drawing.Size(229, 22)
        Me.mnu_tech_usrcnt.Text = "Reset &User Count"
        Me.mnu_tech_usrcnt.Visible = False
        '
        'mnu_help_sep1
        '
        Me.mnu_help_sep1.Name = "mnu_help_sep1"
        Me.mnu_help_sep1.Size = New System.Drawing.Size(243, 6)
        '
        'mnu_help_demo
        '
        Me.mnu_help_demo.Name = "mnu_help_demo"
        Me.mnu_help_demo.Size = New System.Drawing.Size(246, 22)
        Me.mnu_help_demo.Text = "View &Demonstration Guide"
        '
        'mnu_help_start
        '
        Me.mnu_help_start.Name = "mnu_help_start"
        Me.mnu_help_start.Size = New System.Drawing.Size(246, 22)
        Me.mnu_help_start.Text = "View Getting &Started Guide"
        '
        'mnu_help_notes
        '
        Me.mnu_help_notes.Name = "mnu_help_notes"
        Me.mnu_help_notes.Size = New System.Drawing.Size(246, 22)
        Me.mnu_help_notes.Text = "View Update &Notes"
        '
        'mnu_help_sep2
        '
        Me.mnu_help_sep2.Name = "mnu_help_sep2"
        Me.mnu_help_sep2.Size = New System.Drawing.Size(243, 6)
        '
        'mnu_help_shared
        '
        Me.mnu_help_shared.Name = "mnu_help_shared"
        Me.mnu_help_shared.Size = New System.Drawing.Size(246, 22)
        Me.mnu_help_shared.Text = "Show Shared Pipe Data"
        Me.mnu_help_shared.Visible = False
        '
        'mnu_help_terms
        '
        Me.mnu_help_terms.Name = "mnu_help_terms"
        Me.mnu_help_terms.Size = New System.Drawing.Size(246, 22)
        Me.mnu_help_terms.Text = "Terms Of &Use"
        '
        'mnu_help_about
        '
        Me.mnu_help_about.Name = "mnu_help_about"
        Me.mnu_help_about.Size = New System.Drawing.Size(246, 22)
        Me.mnu_help_about.Text = "&About LantaNia..."
        '
        'mnu_help_sep3
        '
        Me.mnu_help_sep3.Name = "mnu_help_sep3"
        Me.mnu_help_sep3.Size = New System.Drawing.Size(243, 6)
        '
        'mnu_help_update
        '
        Me.mnu_help_update.Name = "mnu_help_update"
        Me.mnu_help_update.Size = New System.Drawing.Size(246, 22)
        Me.mnu_help_update.Text = "Check For &Property Table Update"
        '
        'mnuQuit
        '
        Me.mnuQuit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_quit_rtrn, Me.mnu_quit_ckout})
        Me.mnuQuit.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuQuit.Name = "mnuQuit"
        Me.mnuQuit.Size = New System.Drawing.Size(38, 20)
        Me.mnuQuit.Text = "E&xit"
        '
        'mnu_quit_rtrn
        '
        Me.mnu_quit_rtrn.Name = "mnu_quit_rtrn"
        Me.mnu_quit_rtrn.Size = New System.Drawing.Size(236, 22)
        Me.mnu_quit_rtrn.Text = "Exit &And Return License"
        '
        'mnu_quit_ckout
        '
        Me.mnu_quit_ckout.Name = "mnu_quit_ckout"
        Me.mnu_quit_ckout.Size = New System.Drawing.Size(236, 22)
        Me.mnu_quit_ckout.Text = "Exit &Without Returning License"
        '
        'LantaNia
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(764, 340)
        Me.Controls.Add(Me.MainMenu1)
        Me.MainMenuStrip = Me.MainMenu1
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Location = New System.Drawing.Point(80, 162)
        Me.Name = "LantaNia"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "LantaNia..."
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
