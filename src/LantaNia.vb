Partial Friend Class LantaNia
    Inherits System.Windows.Forms.Form

#Region "Menus (continued)"

    ''' <summary>
    ''' Declares the main window's fields for the Pipe menu and for the regulator, fitting, valve
    ''' and relief-valve menu, with separators dividing related commands into groups. Because each
    ''' field is WithEvents, any method in the class whose Handles clause names a field is attached
    ''' to that field's events automatically, and assigning a new object to the field moves those
    ''' handlers onto the new object.
    ''' </summary>
    Public WithEvents mnu_pipe_tran As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pipe_service As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Separators are declared WithEvents like the items but only divide a drop-down into groups;
    ''' the on-screen order comes from the order in which items are added to a DropDownItems
    ''' collection, not from the order of these fields.
    ''' </summary>
    Public WithEvents mnu_pipe_sep1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnu_pipe_blowdown As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pipe_volume As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pipe_fill As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pipe_vent As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pipe_purge As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pipe_sep2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnu_pipe_sdesign As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pipe_pdesign As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pipe_testp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pipe_maop As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pipe_sep3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnu_pipe_bending As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pipe_hoop As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pipe_external As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pipe_thermal As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pipe_totalstress As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pipe_sep4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnu_pipe_buoy As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pipe_sep5 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnu_pipe_perm As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pipe_sep6 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnu_pipe_pid As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pipe_parea As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_pipe_sep7 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnu_pipe_props As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Unlike its neighbours, this field has no underscores, so a search for the mnu_pipe_ prefix
    ''' will not find it.
    ''' </summary>
    Public WithEvents mnuPipe As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The mnu_vf_ fields belong to the second menu; renaming one means renaming it in every
    ''' Handles clause that names it, or the project will not compile.
    ''' </summary>
    Public WithEvents mnu_vf_reg As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_vf_regcap As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_vf_regmon As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_vf_regrlf As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_vf_rrdual As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_vf_regrlf2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_vf_regprop As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_vf_sep1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnu_vf_fitting As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_vf_fitprop As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_vf_sep2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnu_vf_valve As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_vf_vlvprop As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_vf_sep3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnu_vf_rlfvlv As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_vf_rlfvlvsys As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_vf_rlfprop As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_vf_sep4 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Setting any of these fields to Nothing removes the handlers that Handles clauses attached to
    ''' it, and because the fields are Public, code outside the form can do that too.
    ''' </summary>
    Public WithEvents mnu_vf_calcsta As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_vf_matchsta As System.Windows.Forms.ToolStripMenuItem
#End Region

End Class
