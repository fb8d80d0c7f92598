<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LantaNia
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public TT As System.Windows.Forms.ToolTip
    Friend WithEvents mnu_help_shared As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuQuit As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Friend WithEvents mnu_help_calcref As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnu_ref_gp As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnu_ref_gen As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnu_ref_mtr As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnu_ref_misc As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnu_ref_pipe As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnu_ref_util As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnu_ref_vf As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnu_prop_anode As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnu_prop_comp As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnu_prop_efv As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnu_prop_fit As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnu_prop_meter As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnu_prop_pipe As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnu_prop_reg As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnu_prop_rlf As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnu_prop_valve As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnu_prop_well As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnu_quit_rtrn As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnu_quit_ckout As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnu_help_terms As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnu_win_sep2 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnu_help_sep3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnu_pipe_lower As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_pipe_hdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_gp_thprop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_help_notes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_vf_efv As ToolStripMenuItem
    Friend WithEvents mnu_vf_sep5 As ToolStripSeparator
    Friend WithEvents mnu_misc_interchange As ToolStripMenuItem
    Friend WithEvents mnu_gp_interchange As ToolStripMenuItem
End Class
