Partial Friend Class CalcService
	Inherits System.Windows.Forms.Form

	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcService))
		Me.TT = New System.Windows.Forms.ToolTip(Me.components)
		Me.CMD_HELP = New System.Windows.Forms.Button()
		Me.CMD_SEL_GRP = New System.Windows.Forms.Button()
		Me.CMD_SEL_EFV = New System.Windows.Forms.Button()
		Me.CMD_EFV_INFO = New System.Windows.Forms.Button()
		Me.CMD_RISER_INFO = New System.Windows.Forms.Button()
		Me.CMD_SEL_RISER = New System.Windows.Forms.Button()
		Me.CMD_TAP_INFO = New System.Windows.Forms.Button()
		Me.CMD_SEL_TAP = New System.Windows.Forms.Button()
		Me.CMD_SEL_PIPE = New System.Windows.Forms.Button()
		Me.CMD_PIPE_INFO = New System.Windows.Forms.Button()
		Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
		Me.LST_MTRL = New System.Windows.Forms.ComboBox()
		Me.UNIT_LST_QUS = New System.Windows.Forms.ComboBox()
		Me.DAT_Q = New System.Windows.Forms.TextBox()
		Me.DAT_ZD = New System.Windows.Forms.TextBox()
		Me.DAT_PD = New System.Windows.Forms.TextBox()
		Me.DAT_LST_RISER = New System.Windows.Forms.ComboBox()
		Me.DAT_VEL = New System.Windows.Forms.TextBox()
		Me.UNIT_LST_VELUS = New System.Windows.Forms.ComboBox()
		Me.CK_MULTI = New System.Windows.Forms.CheckBox()
		Me.DAT_L = New System.Windows.Forms.TextBox()
		Me.DAT_LST_D = New System.Windows.Forms.ComboBox()
		Me.UNIT_LST_DUS = New System.Windows.Forms.ComboBox()
		Me.UNIT_LST_LUS = New System.Windows.Forms.ComboBox()
		Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox()
		Me.DAT_T = New System.Windows.Forms.TextBox()
		Me.DAT_ZS = New System.Windows.Forms.TextBox()
		Me.DAT_PS = New System.Windows.Forms.TextBox()
		Me.COMP_FIT = New System.Windows.Forms.ListBox()
		Me.CMD_ADD = New System.Windows.Forms.Button()
		Me.CMD_DEL = New System.Windows.Forms.Button()
		Me.CMD_INS = New System.Windows.Forms.Button()
		Me.CMD_CLR = New System.Windows.Forms.Button()
		Me.DAT_E = New System.Windows.Forms.TextBox()
		Me.UNIT_LST_EUS = New System.Windows.Forms.ComboBox()
		Me.DAT_LST_EQ = New System.Windows.Forms.ComboBox()
		Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
		Me.DAT_LST_TAP = New System.Windows.Forms.ComboBox()
		Me.DAT_LST_EFV = New System.Windows.Forms.ComboBox()
		Me.CALC_LBL_Q = New System.Windows.Forms.Label()
		Me.CALC_LBL_PD = New System.Windows.Forms.Label()
		Me.CALC_LBL_VEL = New System.Windows.Forms.Label()
		Me.CALC_LBL_D = New System.Windows.Forms.Label()
		Me.CALC_LBL_L = New System.Windows.Forms.Label()
		Me.CALC_LBL_PS = New System.Windows.Forms.Label()
		Me.CMD_CLEAR = New System.Windows.Forms.Button()
		Me.CMD_CANCEL = New System.Windows.Forms.Button()
		Me.DAT_QMIN_SEV = New System.Windows.Forms.TextBox()
		Me.DAT_LMAX = New System.Windows.Forms.TextBox()
		Me.DAT_MINTRIP = New System.Windows.Forms.TextBox()
		Me.DAT_MAXTRIP = New System.Windows.Forms.TextBox()
		Me.DAT_EQL = New System.Windows.Forms.TextBox()
		Me.DAT_RESET_EFV = New System.Windows.Forms.TextBox()
		Me.DAT_QMAX_EFV = New System.Windows.Forms.TextBox()
		Me.DAT_DP = New System.Windows.Forms.TextBox()
		Me.DAT_PIPESIZE = New System.Windows.Forms.TextBox()
		Me.CMD_NOTE = New System.Windows.Forms.Button()
		Me.CMD_OPEN = New System.Windows.Forms.Button()
		Me.CMD_BASE = New System.Windows.Forms.Button()
		Me.CMD_CALC = New System.Windows.Forms.Button()
		Me.CMD_PRINT = New System.Windows.Forms.Button()
		Me.CMD_SAVE = New System.Windows.Forms.Button()
		Me.CMD_CLOSE = New System.Windows.Forms.Button()
		Me.CMD_CON_MEN = New System.Windows.Forms.Button()
		Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
		Me.LN_5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
		Me.LN_2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
		Me.LN_3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
		Me.LN_4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
		Me.LN_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
		Me.FRM_1 = New System.Windows.Forms.GroupBox()
		Me.LBL_SIZING = New System.Windows.Forms.Label()
		Me.LBL_ELEVD = New System.Windows.Forms.Label()
		Me.LBL_DEMAND = New System.Windows.Forms.Label()
		Me.UNITS_Z = New System.Windows.Forms.Label()
		Me.UNITS_P = New System.Windows.Forms.Label()
		Me.LBL_RISER = New System.Windows.Forms.Label()
		Me.LBL_SERV = New System.Windows.Forms.Label()
		Me.LBL_TEMP = New System.Windows.Forms.Label()
		Me.LBL_ELEVS = New System.Windows.Forms.Label()
		Me.LBL_SUPPLY = New System.Windows.Forms.Label()
		Me.LBL_COMP = New System.Windows.Forms.Label()
		Me.LBL_EFF = New System.Windows.Forms.Label()
		Me.LBL_EQN = New System.Windows.Forms.Label()
		Me.LBL_TAP = New System.Windows.Forms.Label()
		Me.LBL_EFV = New System.Windows.Forms.Label()
		Me.FRM_2 = New System.Windows.Forms.GroupBox()
		Me.LBL_MINQ = New System.Windows.Forms.Label()
		Me.LBL_MAXL = New System.Windows.Forms.Label()
		Me.LBL_MINEFV = New System.Windows.Forms.Label()
		Me.LBL_MAXEFV = New System.Windows.Forms.Label()
		Me.LBL_EQUIVL = New System.Windows.Forms.Label()
		Me.LBL_EFVTIME = New System.Windows.Forms.Label()
		Me.LBL_EFVRATE = New System.Windows.Forms.Label()
		Me.LBL_PDROP = New System.Windows.Forms.Label()
		Me.LBL_PIPESIZE = New System.Windows.Forms.Label()
		Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
		Me.FRM_1.SuspendLayout()
		Me.FRM_2.SuspendLayout()
		Me.CON_MEN.SuspendLayout()
		Me.SuspendLayout()
		'
		'CMD_HELP
		'
		Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_HELP.Location = New System.Drawing.Point(473, 568)
		Me.CMD_HELP.Name = "CMD_HELP"
		Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_HELP.Size = New System.Drawing.Size(151, 25)
		Me.CMD_HELP.TabIndex = 40
		Me.CMD_HELP.Text = "&Help"
		Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
		Me.CMD_HELP.UseVisualStyleBackColor = False
		'
		'CMD_SEL_GRP
		'
		Me.CMD_SEL_GRP.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SEL_GRP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SEL_GRP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_SEL_GRP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SEL_GRP.Location = New System.Drawing.Point(170, 364)
		Me.CMD_SEL_GRP.Name = "CMD_SEL_GRP"
		Me.CMD_SEL_GRP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SEL_GRP.Size = New System.Drawing.Size(13, 20)
		Me.CMD_SEL_GRP.TabIndex = 38
		Me.CMD_SEL_GRP.Text = "?"
		Me.TT.SetToolTip(Me.CMD_SEL_GRP, "Click To Display A Selection Screen")
		Me.CMD_SEL_GRP.UseVisualStyleBackColor = False
		Me.CMD_SEL_GRP.Visible = False
		'
		'CMD_SEL_EFV
		'
		Me.CMD_SEL_EFV.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SEL_EFV.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SEL_EFV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_SEL_EFV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SEL_EFV.Location = New System.Drawing.Point(169, 152)
		Me.CMD_SEL_EFV.Name = "CMD_SEL_EFV"
		Me.CMD_SEL_EFV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SEL_EFV.Size = New System.Drawing.Size(13, 20)
		Me.CMD_SEL_EFV.TabIndex = 16
		Me.CMD_SEL_EFV.Text = "?"
		Me.TT.SetToolTip(Me.CMD_SEL_EFV, "Click To Display A Selection Screen")
		Me.CMD_SEL_EFV.UseVisualStyleBackColor = False
		'
		'CMD_EFV_INFO
		'
		Me.CMD_EFV_INFO.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_EFV_INFO.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_EFV_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_EFV_INFO.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_EFV_INFO.Location = New System.Drawing.Point(363, 152)
		Me.CMD_EFV_INFO.Name = "CMD_EFV_INFO"
		Me.CMD_EFV_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_EFV_INFO.Size = New System.Drawing.Size(13, 20)
		Me.CMD_EFV_INFO.TabIndex = 18
		Me.CMD_EFV_INFO.Text = "i"
		Me.TT.SetToolTip(Me.CMD_EFV_INFO, "Click To Display The Device Data")
		Me.CMD_EFV_INFO.UseVisualStyleBackColor = False
		'
		'CMD_RISER_INFO
		'
		Me.CMD_RISER_INFO.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_RISER_INFO.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_RISER_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_RISER_INFO.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_RISER_INFO.Location = New System.Drawing.Point(730, 288)
		Me.CMD_RISER_INFO.Name = "CMD_RISER_INFO"
		Me.CMD_RISER_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_RISER_INFO.Size = New System.Drawing.Size(13, 20)
		Me.CMD_RISER_INFO.TabIndex = 59
		Me.CMD_RISER_INFO.Text = "i"
		Me.TT.SetToolTip(Me.CMD_RISER_INFO, "Click To Display The Device Data")
		Me.CMD_RISER_INFO.UseVisualStyleBackColor = False
		'
		'CMD_SEL_RISER
		'
		Me.CMD_SEL_RISER.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SEL_RISER.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SEL_RISER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_SEL_RISER.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SEL_RISER.Location = New System.Drawing.Point(537, 288)
		Me.CMD_SEL_RISER.Name = "CMD_SEL_RISER"
		Me.CMD_SEL_RISER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SEL_RISER.Size = New System.Drawing.Size(13, 20)
		Me.CMD_SEL_RISER.TabIndex = 57
		Me.CMD_SEL_RISER.Text = "?"
		Me.TT.SetToolTip(Me.CMD_SEL_RISER, "Click To Display A Selection Screen")
		Me.CMD_SEL_RISER.UseVisualStyleBackColor = False
		'
		'CMD_TAP_INFO
		'
		Me.CMD_TAP_INFO.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_TAP_INFO.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_TAP_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_TAP_INFO.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_TAP_INFO.Location = New System.Drawing.Point(363, 36)
		Me.CMD_TAP_INFO.Name = "CMD_TAP_INFO"
		Me.CMD_TAP_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_TAP_INFO.Size = New System.Drawing.Size(13, 20)
		Me.CMD_TAP_INFO.TabIndex = 5
		Me.CMD_TAP_INFO.Text = "i"
		Me.TT.SetToolTip(Me.CMD_TAP_INFO, "Click To Display The Device Data")
		Me.CMD_TAP_INFO.UseVisualStyleBackColor = False
		'
		'CMD_SEL_TAP
		'
		Me.CMD_SEL_TAP.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SEL_TAP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SEL_TAP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_SEL_TAP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SEL_TAP.Location = New System.Drawing.Point(169, 36)
		Me.CMD_SEL_TAP.Name = "CMD_SEL_TAP"
		Me.CMD_SEL_TAP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SEL_TAP.Size = New System.Drawing.Size(13, 20)
		Me.CMD_SEL_TAP.TabIndex = 3
		Me.CMD_SEL_TAP.Text = "?"
		Me.TT.SetToolTip(Me.CMD_SEL_TAP, "Click To Display A Selection Screen")
		Me.CMD_SEL_TAP.UseVisualStyleBackColor = False
		'
		'CMD_SEL_PIPE
		'
		Me.CMD_SEL_PIPE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SEL_PIPE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SEL_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_SEL_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SEL_PIPE.Location = New System.Drawing.Point(81, 208)
		Me.CMD_SEL_PIPE.Name = "CMD_SEL_PIPE"
		Me.CMD_SEL_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SEL_PIPE.Size = New System.Drawing.Size(13, 20)
		Me.CMD_SEL_PIPE.TabIndex = 21
		Me.CMD_SEL_PIPE.Text = "?"
		Me.TT.SetToolTip(Me.CMD_SEL_PIPE, "Click To Display A Selection Screen")
		Me.CMD_SEL_PIPE.UseVisualStyleBackColor = False
		'
		'CMD_PIPE_INFO
		'
		Me.CMD_PIPE_INFO.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_PIPE_INFO.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_PIPE_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_PIPE_INFO.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_PIPE_INFO.Location = New System.Drawing.Point(363, 208)
		Me.CMD_PIPE_INFO.Name = "CMD_PIPE_INFO"
		Me.CMD_PIPE_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_PIPE_INFO.Size = New System.Drawing.Size(13, 20)
		Me.CMD_PIPE_INFO.TabIndex = 24
		Me.CMD_PIPE_INFO.Text = "i"
		Me.TT.SetToolTip(Me.CMD_PIPE_INFO, "Click To Display The Device Data")
		Me.CMD_PIPE_INFO.UseVisualStyleBackColor = False
		'
		'UNIT_LST_ZUS
		'
		Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(272, 84)
		Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
		Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_ZUS.TabIndex = 11
		Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
		'
		'LST_MTRL
		'
		Me.LST_MTRL.BackColor = System.Drawing.SystemColors.Window
		Me.LST_MTRL.Cursor = System.Windows.Forms.Cursors.Default
		Me.LST_MTRL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.LST_MTRL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LST_MTRL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LST_MTRL.Location = New System.Drawing.Point(184, 364)
		Me.LST_MTRL.Name = "LST_MTRL"
		Me.LST_MTRL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LST_MTRL.Size = New System.Drawing.Size(177, 22)
		Me.LST_MTRL.TabIndex = 39
		Me.TT.SetToolTip(Me.LST_MTRL, "Select An Item From The List Or Click '?' To Display A Selection Screen")
		Me.LST_MTRL.Visible = False
		'
		'UNIT_LST_QUS
		'
		Me.UNIT_LST_QUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_QUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_QUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_QUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_QUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_QUS.Location = New System.Drawing.Point(640, 220)
		Me.UNIT_LST_QUS.Name = "UNIT_LST_QUS"
		Me.UNIT_LST_QUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_QUS.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_QUS.TabIndex = 49
		Me.TT.SetToolTip(Me.UNIT_LST_QUS, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_Q
		'
		Me.DAT_Q.AcceptsReturn = True
		Me.DAT_Q.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_Q.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_Q.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_Q.Location = New System.Drawing.Point(552, 220)
		Me.DAT_Q.MaxLength = 0
		Me.DAT_Q.Multiline = True
		Me.DAT_Q.Name = "DAT_Q"
		Me.DAT_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_Q.Size = New System.Drawing.Size(85, 22)
		Me.DAT_Q.TabIndex = 48
		Me.TT.SetToolTip(Me.DAT_Q, "Type A Value")
		'
		'DAT_ZD
		'
		Me.DAT_ZD.AcceptsReturn = True
		Me.DAT_ZD.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_ZD.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_ZD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_ZD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_ZD.Location = New System.Drawing.Point(552, 312)
		Me.DAT_ZD.MaxLength = 0
		Me.DAT_ZD.Multiline = True
		Me.DAT_ZD.Name = "DAT_ZD"
		Me.DAT_ZD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_ZD.Size = New System.Drawing.Size(85, 22)
		Me.DAT_ZD.TabIndex = 54
		Me.TT.SetToolTip(Me.DAT_ZD, "Type A Value")
		Me.DAT_ZD.Visible = False
		'
		'DAT_PD
		'
		Me.DAT_PD.AcceptsReturn = True
		Me.DAT_PD.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_PD.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_PD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_PD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_PD.Location = New System.Drawing.Point(552, 244)
		Me.DAT_PD.MaxLength = 0
		Me.DAT_PD.Multiline = True
		Me.DAT_PD.Name = "DAT_PD"
		Me.DAT_PD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_PD.Size = New System.Drawing.Size(85, 22)
		Me.DAT_PD.TabIndex = 51
		Me.TT.SetToolTip(Me.DAT_PD, "Type A Value")
		'
		'DAT_LST_RISER
		'
		Me.DAT_LST_RISER.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_LST_RISER.Cursor = System.Windows.Forms.Cursors.Default
		Me.DAT_LST_RISER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.DAT_LST_RISER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_LST_RISER.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_LST_RISER.Location = New System.Drawing.Point(552, 288)
		Me.DAT_LST_RISER.Name = "DAT_LST_RISER"
		Me.DAT_LST_RISER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_LST_RISER.Size = New System.Drawing.Size(177, 22)
		Me.DAT_LST_RISER.TabIndex = 58
		Me.TT.SetToolTip(Me.DAT_LST_RISER, "Select An Item From The List Or Click '?' To Display A Selection Screen")
		'
		'DAT_VEL
		'
		Me.DAT_VEL.AcceptsReturn = True
		Me.DAT_VEL.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_VEL.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_VEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_VEL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_VEL.Location = New System.Drawing.Point(184, 256)
		Me.DAT_VEL.MaxLength = 0
		Me.DAT_VEL.Multiline = True
		Me.DAT_VEL.Name = "DAT_VEL"
		Me.DAT_VEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_VEL.Size = New System.Drawing.Size(85, 22)
		Me.DAT_VEL.TabIndex = 29
		Me.TT.SetToolTip(Me.DAT_VEL, "Type A Value")
		'
		'UNIT_LST_VELUS
		'
		Me.UNIT_LST_VELUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_VELUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_VELUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_VELUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_VELUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_VELUS.Location = New System.Drawing.Point(272, 256)
		Me.UNIT_LST_VELUS.Name = "UNIT_LST_VELUS"
		Me.UNIT_LST_VELUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_VELUS.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_VELUS.TabIndex = 30
		Me.TT.SetToolTip(Me.UNIT_LST_VELUS, "Dimensional Units - Select A Unit From The List")
		'
		'CK_MULTI
		'
		Me.CK_MULTI.BackColor = System.Drawing.SystemColors.Control
		Me.CK_MULTI.Cursor = System.Windows.Forms.Cursors.Default
		Me.CK_MULTI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CK_MULTI.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CK_MULTI.Location = New System.Drawing.Point(24, 336)
		Me.CK_MULTI.Name = "CK_MULTI"
		Me.CK_MULTI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CK_MULTI.Size = New System.Drawing.Size(329, 17)
		Me.CK_MULTI.TabIndex = 36
		Me.CK_MULTI.Text = "Allow Composite/Multiple Pipe Sizes"
		Me.TT.SetToolTip(Me.CK_MULTI, "Select To Indicate Multiple Pipe Sizes Are Allowed")
		Me.CK_MULTI.UseVisualStyleBackColor = False
		'
		'DAT_L
		'
		Me.DAT_L.AcceptsReturn = True
		Me.DAT_L.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_L.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_L.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_L.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_L.Location = New System.Drawing.Point(184, 232)
		Me.DAT_L.MaxLength = 0
		Me.DAT_L.Multiline = True
		Me.DAT_L.Name = "DAT_L"
		Me.DAT_L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_L.Size = New System.Drawing.Size(85, 22)
		Me.DAT_L.TabIndex = 26
		Me.TT.SetToolTip(Me.DAT_L, "Type A Value")
		'
		'DAT_LST_D
		'
		Me.DAT_LST_D.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_LST_D.Cursor = System.Windows.Forms.Cursors.Default
		Me.DAT_LST_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_LST_D.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_LST_D.Location = New System.Drawing.Point(96, 208)
		Me.DAT_LST_D.Name = "DAT_LST_D"
		Me.DAT_LST_D.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_LST_D.Size = New System.Drawing.Size(174, 22)
		Me.DAT_LST_D.TabIndex = 22
		Me.TT.SetToolTip(Me.DAT_LST_D, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection S" &
        "creen")
		'
		'UNIT_LST_DUS
		'
		Me.UNIT_LST_DUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_DUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_DUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_DUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_DUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_DUS.Location = New System.Drawing.Point(272, 208)
		Me.UNIT_LST_DUS.Name = "UNIT_LST_DUS"
		Me.UNIT_LST_DUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_DUS.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_DUS.TabIndex = 23
		Me.TT.SetToolTip(Me.UNIT_LST_DUS, "Dimensional Units - Select A Unit From The List")
		'
		'UNIT_LST_LUS
		'
		Me.UNIT_LST_LUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_LUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_LUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_LUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_LUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_LUS.Location = New System.Drawing.Point(272, 232)
		Me.UNIT_LST_LUS.Name = "UNIT_LST_LUS"
		Me.UNIT_LST_LUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_LUS.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_LUS.TabIndex = 27
		Me.TT.SetToolTip(Me.UNIT_LST_LUS, "Dimensional Units - Select A Unit From The List")
		'
		'UNIT_LST_TUS
		'
		Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_TUS.Location = New System.Drawing.Point(272, 108)
		Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
		Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_TUS.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_TUS.TabIndex = 14
		Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_T
		'
		Me.DAT_T.AcceptsReturn = True
		Me.DAT_T.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_T.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_T.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_T.Location = New System.Drawing.Point(184, 108)
		Me.DAT_T.MaxLength = 0
		Me.DAT_T.Multiline = True
		Me.DAT_T.Name = "DAT_T"
		Me.DAT_T.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_T.Size = New System.Drawing.Size(85, 22)
		Me.DAT_T.TabIndex = 13
		Me.TT.SetToolTip(Me.DAT_T, "Type A Value")
		'
		'DAT_ZS
		'
		Me.DAT_ZS.AcceptsReturn = True
		Me.DAT_ZS.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_ZS.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_ZS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_ZS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_ZS.Location = New System.Drawing.Point(184, 84)
		Me.DAT_ZS.MaxLength = 0
		Me.DAT_ZS.Multiline = True
		Me.DAT_ZS.Name = "DAT_ZS"
		Me.DAT_ZS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_ZS.Size = New System.Drawing.Size(85, 22)
		Me.DAT_ZS.TabIndex = 10
		Me.TT.SetToolTip(Me.DAT_ZS, "Type A Value")
		'
		'DAT_PS
		'
		Me.DAT_PS.AcceptsReturn = True
		Me.DAT_PS.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_PS.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_PS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_PS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_PS.Location = New System.Drawing.Point(184, 60)
		Me.DAT_PS.MaxLength = 0
		Me.DAT_PS.Multiline = True
		Me.DAT_PS.Name = "DAT_PS"
		Me.DAT_PS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_PS.Size = New System.Drawing.Size(85, 22)
		Me.DAT_PS.TabIndex = 7
		Me.TT.SetToolTip(Me.DAT_PS, "Type A Value")
		'
		'COMP_FIT
		'
		Me.COMP_FIT.BackColor = System.Drawing.SystemColors.Window
		Me.COMP_FIT.Cursor = System.Windows.Forms.Cursors.Default
		Me.COMP_FIT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.COMP_FIT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.COMP_FIT.ItemHeight = 14
		Me.COMP_FIT.Location = New System.Drawing.Point(416, 36)
		Me.COMP_FIT.Name = "COMP_FIT"
		Me.COMP_FIT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.COMP_FIT.Size = New System.Drawing.Size(314, 88)
		Me.COMP_FIT.TabIndex = 41
		Me.TT.SetToolTip(Me.COMP_FIT, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
		'
		'CMD_ADD
		'
		Me.CMD_ADD.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_ADD.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_ADD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_ADD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_ADD.Location = New System.Drawing.Point(416, 131)
		Me.CMD_ADD.Name = "CMD_ADD"
		Me.CMD_ADD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_ADD.Size = New System.Drawing.Size(155, 25)
		Me.CMD_ADD.TabIndex = 42
		Me.CMD_ADD.Text = "Add"
		Me.TT.SetToolTip(Me.CMD_ADD, "Click To Add An Item To The List")
		Me.CMD_ADD.UseVisualStyleBackColor = False
		'
		'CMD_DEL
		'
		Me.CMD_DEL.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_DEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_DEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_DEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_DEL.Location = New System.Drawing.Point(575, 131)
		Me.CMD_DEL.Name = "CMD_DEL"
		Me.CMD_DEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_DEL.Size = New System.Drawing.Size(155, 25)
		Me.CMD_DEL.TabIndex = 43
		Me.CMD_DEL.Text = "Delete"
		Me.TT.SetToolTip(Me.CMD_DEL, "Click To Delete The Selected Item From The List")
		Me.CMD_DEL.UseVisualStyleBackColor = False
		'
		'CMD_INS
		'
		Me.CMD_INS.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_INS.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_INS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_INS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_INS.Location = New System.Drawing.Point(416, 159)
		Me.CMD_INS.Name = "CMD_INS"
		Me.CMD_INS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_INS.Size = New System.Drawing.Size(155, 25)
		Me.CMD_INS.TabIndex = 44
		Me.CMD_INS.Text = "Insert"
		Me.TT.SetToolTip(Me.CMD_INS, "Click To Insert An Item To The List")
		Me.CMD_INS.UseVisualStyleBackColor = False
		'
		'CMD_CLR
		'
		Me.CMD_CLR.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLR.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLR.Location = New System.Drawing.Point(575, 159)
		Me.CMD_CLR.Name = "CMD_CLR"
		Me.CMD_CLR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLR.Size = New System.Drawing.Size(155, 25)
		Me.CMD_CLR.TabIndex = 45
		Me.CMD_CLR.Text = "Clear"
		Me.TT.SetToolTip(Me.CMD_CLR, "Click To Clear The List")
		Me.CMD_CLR.UseVisualStyleBackColor = False
		'
		'DAT_E
		'
		Me.DAT_E.AcceptsReturn = True
		Me.DAT_E.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_E.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_E.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_E.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_E.Location = New System.Drawing.Point(184, 280)
		Me.DAT_E.MaxLength = 0
		Me.DAT_E.Multiline = True
		Me.DAT_E.Name = "DAT_E"
		Me.DAT_E.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_E.Size = New System.Drawing.Size(85, 22)
		Me.DAT_E.TabIndex = 32
		Me.TT.SetToolTip(Me.DAT_E, "Type A Value")
		'
		'UNIT_LST_EUS
		'
		Me.UNIT_LST_EUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_EUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_EUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_EUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_EUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_EUS.Location = New System.Drawing.Point(272, 280)
		Me.UNIT_LST_EUS.Name = "UNIT_LST_EUS"
		Me.UNIT_LST_EUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_EUS.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_EUS.TabIndex = 33
		Me.TT.SetToolTip(Me.UNIT_LST_EUS, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_LST_EQ
		'
		Me.DAT_LST_EQ.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_LST_EQ.Cursor = System.Windows.Forms.Cursors.Default
		Me.DAT_LST_EQ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.DAT_LST_EQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_LST_EQ.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_LST_EQ.Location = New System.Drawing.Point(184, 304)
		Me.DAT_LST_EQ.Name = "DAT_LST_EQ"
		Me.DAT_LST_EQ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_LST_EQ.Size = New System.Drawing.Size(177, 22)
		Me.DAT_LST_EQ.TabIndex = 35
		Me.TT.SetToolTip(Me.DAT_LST_EQ, "Select An Item From The List")
		'
		'UNIT_LST_PUS
		'
		Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_PUS.Location = New System.Drawing.Point(272, 60)
		Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
		Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_PUS.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_PUS.Sorted = True
		Me.UNIT_LST_PUS.TabIndex = 8
		Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_LST_TAP
		'
		Me.DAT_LST_TAP.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_LST_TAP.Cursor = System.Windows.Forms.Cursors.Default
		Me.DAT_LST_TAP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.DAT_LST_TAP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_LST_TAP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_LST_TAP.Location = New System.Drawing.Point(184, 36)
		Me.DAT_LST_TAP.Name = "DAT_LST_TAP"
		Me.DAT_LST_TAP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_LST_TAP.Size = New System.Drawing.Size(177, 22)
		Me.DAT_LST_TAP.TabIndex = 4
		Me.TT.SetToolTip(Me.DAT_LST_TAP, "Select An Item From The List Or Click '?' To Display A Selection Screen")
		'
		'DAT_LST_EFV
		'
		Me.DAT_LST_EFV.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_LST_EFV.Cursor = System.Windows.Forms.Cursors.Default
		Me.DAT_LST_EFV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.DAT_LST_EFV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_LST_EFV.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_LST_EFV.Location = New System.Drawing.Point(184, 152)
		Me.DAT_LST_EFV.Name = "DAT_LST_EFV"
		Me.DAT_LST_EFV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_LST_EFV.Size = New System.Drawing.Size(177, 22)
		Me.DAT_LST_EFV.TabIndex = 17
		Me.TT.SetToolTip(Me.DAT_LST_EFV, "Select An Item From The List Or Click '?' To Display A Selection Screen")
		'
		'CALC_LBL_Q
		'
		Me.CALC_LBL_Q.AutoSize = True
		Me.CALC_LBL_Q.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_Q.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_Q.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_Q.Location = New System.Drawing.Point(412, 224)
		Me.CALC_LBL_Q.Name = "CALC_LBL_Q"
		Me.CALC_LBL_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_Q.Size = New System.Drawing.Size(34, 14)
		Me.CALC_LBL_Q.TabIndex = 47
		Me.CALC_LBL_Q.Tag = "11"
		Me.CALC_LBL_Q.Text = "Load:"
		Me.TT.SetToolTip(Me.CALC_LBL_Q, "Click To Indicate As Calculated Item")
		'
		'CALC_LBL_PD
		'
		Me.CALC_LBL_PD.AutoSize = True
		Me.CALC_LBL_PD.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_PD.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_PD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_PD.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_PD.Location = New System.Drawing.Point(412, 248)
		Me.CALC_LBL_PD.Name = "CALC_LBL_PD"
		Me.CALC_LBL_PD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_PD.Size = New System.Drawing.Size(54, 14)
		Me.CALC_LBL_PD.TabIndex = 50
		Me.CALC_LBL_PD.Tag = "12"
		Me.CALC_LBL_PD.Text = "Pressure:"
		Me.TT.SetToolTip(Me.CALC_LBL_PD, "Click To Indicate As Calculated Item")
		'
		'CALC_LBL_VEL
		'
		Me.CALC_LBL_VEL.AutoSize = True
		Me.CALC_LBL_VEL.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_VEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_VEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_VEL.ForeColor = System.Drawing.Color.Blue
		Me.CALC_LBL_VEL.Location = New System.Drawing.Point(24, 260)
		Me.CALC_LBL_VEL.Name = "CALC_LBL_VEL"
		Me.CALC_LBL_VEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_VEL.Size = New System.Drawing.Size(95, 14)
		Me.CALC_LBL_VEL.TabIndex = 28
		Me.CALC_LBL_VEL.Tag = "9"
		Me.CALC_LBL_VEL.Text = "Maximum Velocity:"
		Me.TT.SetToolTip(Me.CALC_LBL_VEL, "Click To Indicate As Calculated Item")
		'
		'CALC_LBL_D
		'
		Me.CALC_LBL_D.AutoSize = True
		Me.CALC_LBL_D.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_D.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_D.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_D.Location = New System.Drawing.Point(24, 212)
		Me.CALC_LBL_D.Name = "CALC_LBL_D"
		Me.CALC_LBL_D.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_D.Size = New System.Drawing.Size(52, 14)
		Me.CALC_LBL_D.TabIndex = 20
		Me.CALC_LBL_D.Tag = "7"
		Me.CALC_LBL_D.Text = "Diameter:"
		Me.TT.SetToolTip(Me.CALC_LBL_D, "Click To Indicate As Calculated Item")
		'
		'CALC_LBL_L
		'
		Me.CALC_LBL_L.AutoSize = True
		Me.CALC_LBL_L.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_L.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_L.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_L.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_L.Location = New System.Drawing.Point(24, 236)
		Me.CALC_LBL_L.Name = "CALC_LBL_L"
		Me.CALC_LBL_L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_L.Size = New System.Drawing.Size(43, 14)
		Me.CALC_LBL_L.TabIndex = 25
		Me.CALC_LBL_L.Tag = "8"
		Me.CALC_LBL_L.Text = "Length:"
		Me.TT.SetToolTip(Me.CALC_LBL_L, "Click To Indicate As Calculated Item")
		'
		'CALC_LBL_PS
		'
		Me.CALC_LBL_PS.AutoSize = True
		Me.CALC_LBL_PS.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_PS.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_PS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_PS.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_PS.Location = New System.Drawing.Point(24, 64)
		Me.CALC_LBL_PS.Name = "CALC_LBL_PS"
		Me.CALC_LBL_PS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_PS.Size = New System.Drawing.Size(54, 14)
		Me.CALC_LBL_PS.TabIndex = 6
		Me.CALC_LBL_PS.Tag = "1"
		Me.CALC_LBL_PS.Text = "Pressure:"
		Me.TT.SetToolTip(Me.CALC_LBL_PS, "Click To Indicate As Calculated Item")
		'
		'CMD_CLEAR
		'
		Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLEAR.Location = New System.Drawing.Point(318, 568)
		Me.CMD_CLEAR.Name = "CMD_CLEAR"
		Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLEAR.Size = New System.Drawing.Size(151, 25)
		Me.CMD_CLEAR.TabIndex = 39
		Me.CMD_CLEAR.Text = "Clea&r"
		Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
		Me.CMD_CLEAR.UseVisualStyleBackColor = False
		'
		'CMD_CANCEL
		'
		Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 596)
		Me.CMD_CANCEL.Name = "CMD_CANCEL"
		Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CANCEL.Size = New System.Drawing.Size(151, 25)
		Me.CMD_CANCEL.TabIndex = 42
		Me.CMD_CANCEL.Text = "Ca&ncel"
		Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
		Me.CMD_CANCEL.UseVisualStyleBackColor = False
		'
		'DAT_QMIN_SEV
		'
		Me.DAT_QMIN_SEV.AcceptsReturn = True
		Me.DAT_QMIN_SEV.BackColor = System.Drawing.Color.Yellow
		Me.DAT_QMIN_SEV.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_QMIN_SEV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_QMIN_SEV.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_QMIN_SEV.Location = New System.Drawing.Point(152, 68)
		Me.DAT_QMIN_SEV.MaxLength = 0
		Me.DAT_QMIN_SEV.Multiline = True
		Me.DAT_QMIN_SEV.Name = "DAT_QMIN_SEV"
		Me.DAT_QMIN_SEV.ReadOnly = True
		Me.DAT_QMIN_SEV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_QMIN_SEV.Size = New System.Drawing.Size(197, 22)
		Me.DAT_QMIN_SEV.TabIndex = 9
		Me.DAT_QMIN_SEV.TabStop = False
		Me.TT.SetToolTip(Me.DAT_QMIN_SEV, "Calculated Value")
		'
		'DAT_LMAX
		'
		Me.DAT_LMAX.AcceptsReturn = True
		Me.DAT_LMAX.BackColor = System.Drawing.Color.Yellow
		Me.DAT_LMAX.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_LMAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_LMAX.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_LMAX.Location = New System.Drawing.Point(536, 44)
		Me.DAT_LMAX.MaxLength = 0
		Me.DAT_LMAX.Multiline = True
		Me.DAT_LMAX.Name = "DAT_LMAX"
		Me.DAT_LMAX.ReadOnly = True
		Me.DAT_LMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_LMAX.Size = New System.Drawing.Size(197, 22)
		Me.DAT_LMAX.TabIndex = 7
		Me.DAT_LMAX.TabStop = False
		Me.TT.SetToolTip(Me.DAT_LMAX, "Calculated Value")
		'
		'DAT_MINTRIP
		'
		Me.DAT_MINTRIP.AcceptsReturn = True
		Me.DAT_MINTRIP.BackColor = System.Drawing.Color.Yellow
		Me.DAT_MINTRIP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_MINTRIP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_MINTRIP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_MINTRIP.Location = New System.Drawing.Point(152, 92)
		Me.DAT_MINTRIP.MaxLength = 0
		Me.DAT_MINTRIP.Multiline = True
		Me.DAT_MINTRIP.Name = "DAT_MINTRIP"
		Me.DAT_MINTRIP.ReadOnly = True
		Me.DAT_MINTRIP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_MINTRIP.Size = New System.Drawing.Size(197, 22)
		Me.DAT_MINTRIP.TabIndex = 13
		Me.DAT_MINTRIP.TabStop = False
		Me.TT.SetToolTip(Me.DAT_MINTRIP, "Calculated Value")
		'
		'DAT_MAXTRIP
		'
		Me.DAT_MAXTRIP.AcceptsReturn = True
		Me.DAT_MAXTRIP.BackColor = System.Drawing.Color.Yellow
		Me.DAT_MAXTRIP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_MAXTRIP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_MAXTRIP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_MAXTRIP.Location = New System.Drawing.Point(536, 20)
		Me.DAT_MAXTRIP.MaxLength = 0
		Me.DAT_MAXTRIP.Multiline = True
		Me.DAT_MAXTRIP.Name = "DAT_MAXTRIP"
		Me.DAT_MAXTRIP.ReadOnly = True
		Me.DAT_MAXTRIP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_MAXTRIP.Size = New System.Drawing.Size(197, 22)
		Me.DAT_MAXTRIP.TabIndex = 3
		Me.DAT_MAXTRIP.TabStop = False
		Me.TT.SetToolTip(Me.DAT_MAXTRIP, "Calculated Value")
		'
		'DAT_EQL
		'
		Me.DAT_EQL.AcceptsReturn = True
		Me.DAT_EQL.BackColor = System.Drawing.Color.Yellow
		Me.DAT_EQL.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_EQL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_EQL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_EQL.Location = New System.Drawing.Point(152, 20)
		Me.DAT_EQL.MaxLength = 0
		Me.DAT_EQL.Multiline = True
		Me.DAT_EQL.Name = "DAT_EQL"
		Me.DAT_EQL.ReadOnly = True
		Me.DAT_EQL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_EQL.Size = New System.Drawing.Size(197, 22)
		Me.DAT_EQL.TabIndex = 1
		Me.DAT_EQL.TabStop = False
		Me.TT.SetToolTip(Me.DAT_EQL, "Calculated Value")
		'
		'DAT_RESET_EFV
		'
		Me.DAT_RESET_EFV.AcceptsReturn = True
		Me.DAT_RESET_EFV.BackColor = System.Drawing.Color.Yellow
		Me.DAT_RESET_EFV.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_RESET_EFV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_RESET_EFV.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_RESET_EFV.Location = New System.Drawing.Point(536, 92)
		Me.DAT_RESET_EFV.MaxLength = 0
		Me.DAT_RESET_EFV.Multiline = True
		Me.DAT_RESET_EFV.Name = "DAT_RESET_EFV"
		Me.DAT_RESET_EFV.ReadOnly = True
		Me.DAT_RESET_EFV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_RESET_EFV.Size = New System.Drawing.Size(197, 22)
		Me.DAT_RESET_EFV.TabIndex = 15
		Me.DAT_RESET_EFV.TabStop = False
		Me.TT.SetToolTip(Me.DAT_RESET_EFV, "Calculated Value")
		'
		'DAT_QMAX_EFV
		'
		Me.DAT_QMAX_EFV.AcceptsReturn = True
		Me.DAT_QMAX_EFV.BackColor = System.Drawing.Color.Yellow
		Me.DAT_QMAX_EFV.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_QMAX_EFV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_QMAX_EFV.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_QMAX_EFV.Location = New System.Drawing.Point(536, 68)
		Me.DAT_QMAX_EFV.MaxLength = 0
		Me.DAT_QMAX_EFV.Multiline = True
		Me.DAT_QMAX_EFV.Name = "DAT_QMAX_EFV"
		Me.DAT_QMAX_EFV.ReadOnly = True
		Me.DAT_QMAX_EFV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_QMAX_EFV.Size = New System.Drawing.Size(197, 22)
		Me.DAT_QMAX_EFV.TabIndex = 11
		Me.DAT_QMAX_EFV.TabStop = False
		Me.TT.SetToolTip(Me.DAT_QMAX_EFV, "Calculated Value")
		'
		'DAT_DP
		'
		Me.DAT_DP.AcceptsReturn = True
		Me.DAT_DP.BackColor = System.Drawing.Color.Yellow
		Me.DAT_DP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_DP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_DP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_DP.Location = New System.Drawing.Point(152, 44)
		Me.DAT_DP.MaxLength = 0
		Me.DAT_DP.Multiline = True
		Me.DAT_DP.Name = "DAT_DP"
		Me.DAT_DP.ReadOnly = True
		Me.DAT_DP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_DP.Size = New System.Drawing.Size(197, 22)
		Me.DAT_DP.TabIndex = 5
		Me.DAT_DP.TabStop = False
		Me.TT.SetToolTip(Me.DAT_DP, "Calculated Value")
		'
		'DAT_PIPESIZE
		'
		Me.DAT_PIPESIZE.AcceptsReturn = True
		Me.DAT_PIPESIZE.BackColor = System.Drawing.Color.Yellow
		Me.DAT_PIPESIZE.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_PIPESIZE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_PIPESIZE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_PIPESIZE.Location = New System.Drawing.Point(152, 116)
		Me.DAT_PIPESIZE.MaxLength = 0
		Me.DAT_PIPESIZE.Multiline = True
		Me.DAT_PIPESIZE.Name = "DAT_PIPESIZE"
		Me.DAT_PIPESIZE.ReadOnly = True
		Me.DAT_PIPESIZE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_PIPESIZE.Size = New System.Drawing.Size(581, 22)
		Me.DAT_PIPESIZE.TabIndex = 17
		Me.DAT_PIPESIZE.TabStop = False
		Me.TT.SetToolTip(Me.DAT_PIPESIZE, "Calculated Value")
		Me.DAT_PIPESIZE.Visible = False
		'
		'CMD_NOTE
		'
		Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_NOTE.Location = New System.Drawing.Point(628, 568)
		Me.CMD_NOTE.Name = "CMD_NOTE"
		Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_NOTE.Size = New System.Drawing.Size(149, 25)
		Me.CMD_NOTE.TabIndex = 41
		Me.CMD_NOTE.Text = "No&tes"
		Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
		Me.CMD_NOTE.UseVisualStyleBackColor = False
		'
		'CMD_OPEN
		'
		Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_OPEN.Location = New System.Drawing.Point(163, 596)
		Me.CMD_OPEN.Name = "CMD_OPEN"
		Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_OPEN.Size = New System.Drawing.Size(151, 25)
		Me.CMD_OPEN.TabIndex = 43
		Me.CMD_OPEN.Text = "&Open"
		Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
		Me.CMD_OPEN.UseVisualStyleBackColor = False
		'
		'CMD_BASE
		'
		Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_BASE.Location = New System.Drawing.Point(163, 568)
		Me.CMD_BASE.Name = "CMD_BASE"
		Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_BASE.Size = New System.Drawing.Size(151, 25)
		Me.CMD_BASE.TabIndex = 38
		Me.CMD_BASE.Text = "&Base Conditions"
		Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
		Me.CMD_BASE.UseVisualStyleBackColor = False
		'
		'CMD_CALC
		'
		Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CALC.Location = New System.Drawing.Point(8, 568)
		Me.CMD_CALC.Name = "CMD_CALC"
		Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CALC.Size = New System.Drawing.Size(151, 25)
		Me.CMD_CALC.TabIndex = 37
		Me.CMD_CALC.Text = "Ca&lculate"
		Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
		Me.CMD_CALC.UseVisualStyleBackColor = False
		'
		'CMD_PRINT
		'
		Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_PRINT.Location = New System.Drawing.Point(473, 596)
		Me.CMD_PRINT.Name = "CMD_PRINT"
		Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_PRINT.Size = New System.Drawing.Size(151, 25)
		Me.CMD_PRINT.TabIndex = 45
		Me.CMD_PRINT.Text = "&Print"
		Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print The Current Data & Results")
		Me.CMD_PRINT.UseVisualStyleBackColor = False
		'
		'CMD_SAVE
		'
		Me.CMD_SAVE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SAVE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SAVE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_SAVE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SAVE.Location = New System.Drawing.Point(318, 596)
		Me.CMD_SAVE.Name = "CMD_SAVE"
		Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SAVE.Size = New System.Drawing.Size(151, 25)
		Me.CMD_SAVE.TabIndex = 44
		Me.CMD_SAVE.Text = "&Save"
		Me.TT.SetToolTip(Me.CMD_SAVE, "Click To Save The Current Data To A File")
		Me.CMD_SAVE.UseVisualStyleBackColor = False
		'
		'CMD_CLOSE
		'
		Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLOSE.Location = New System.Drawing.Point(628, 596)
		Me.CMD_CLOSE.Name = "CMD_CLOSE"
		Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLOSE.Size = New System.Drawing.Size(120, 25)
		Me.CMD_CLOSE.TabIndex = 46
		Me.CMD_CLOSE.Text = "&Close"
		Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
		Me.CMD_CLOSE.UseVisualStyleBackColor = False
		'
		'CMD_CON_MEN
		'
		Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
		Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CON_MEN.Location = New System.Drawing.Point(752, 596)
		Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
		Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
		Me.CMD_CON_MEN.TabIndex = 47
		Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
		Me.CMD_CON_MEN.UseVisualStyleBackColor = False
		'
		'ShapeContainer1
		'
		Me.ShapeContainer1.Location = New System.Drawing.Point(0, 13)
		Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
		Me.ShapeContainer1.Name = "ShapeContainer1"
		Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LN_5, Me.LN_2, Me.LN_3, Me.LN_4, Me.LN_1})
		Me.ShapeContainer1.Size = New System.Drawing.Size(769, 388)
		Me.ShapeContainer1.TabIndex = 0
		Me.ShapeContainer1.TabStop = False
		'
		'LN_5
		'
		Me.LN_5.BorderColor = System.Drawing.SystemColors.WindowText
		Me.LN_5.Enabled = False
		Me.LN_5.Name = "LN_5"
		Me.LN_5.X1 = 748
		Me.LN_5.X2 = 398
		Me.LN_5.Y1 = 263
		Me.LN_5.Y2 = 263
		'
		'LN_2
		'
		Me.LN_2.BorderColor = System.Drawing.SystemColors.WindowText
		Me.LN_2.Enabled = False
		Me.LN_2.Name = "LN_2"
		Me.LN_2.X1 = 378
		Me.LN_2.X2 = 12
		Me.LN_2.Y1 = 171
		Me.LN_2.Y2 = 171
		'
		'LN_3
		'
		Me.LN_3.BorderColor = System.Drawing.SystemColors.WindowText
		Me.LN_3.Enabled = False
		Me.LN_3.Name = "LN_3"
		Me.LN_3.X1 = 388
		Me.LN_3.X2 = 388
		Me.LN_3.Y1 = 7
		Me.LN_3.Y2 = 371
		'
		'LN_4
		'
		Me.LN_4.BorderColor = System.Drawing.SystemColors.WindowText
		Me.LN_4.Enabled = False
		Me.LN_4.Name = "LN_4"
		Me.LN_4.X1 = 378
		Me.LN_4.X2 = 12
		Me.LN_4.Y1 = 127
		Me.LN_4.Y2 = 127
		'
		'LN_1
		'
		Me.LN_1.BorderColor = System.Drawing.SystemColors.WindowText
		Me.LN_1.Enabled = False
		Me.LN_1.Name = "LN_1"
		Me.LN_1.X1 = 748
		Me.LN_1.X2 = 398
		Me.LN_1.Y1 = 179
		Me.LN_1.Y2 = 179
		'
		'FRM_1
		'
		Me.FRM_1.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_1.Controls.Add(Me.CMD_SEL_GRP)
		Me.FRM_1.Controls.Add(Me.CMD_SEL_EFV)
		Me.FRM_1.Controls.Add(Me.CMD_EFV_INFO)
		Me.FRM_1.Controls.Add(Me.CMD_RISER_INFO)
		Me.FRM_1.Controls.Add(Me.CMD_SEL_RISER)
		Me.FRM_1.Controls.Add(Me.CMD_TAP_INFO)
		Me.FRM_1.Controls.Add(Me.CMD_SEL_TAP)
		Me.FRM_1.Controls.Add(Me.CMD_SEL_PIPE)
		Me.FRM_1.Controls.Add(Me.CMD_PIPE_INFO)
		Me.FRM_1.Controls.Add(Me.UNIT_LST_ZUS)
		Me.FRM_1.Controls.Add(Me.LST_MTRL)
		Me.FRM_1.Controls.Add(Me.UNIT_LST_QUS)
		Me.FRM_1.Controls.Add(Me.DAT_Q)
		Me.FRM_1.Controls.Add(Me.DAT_ZD)
		Me.FRM_1.Controls.Add(Me.DAT_PD)
		Me.FRM_1.Controls.Add(Me.DAT_LST_RISER)
		Me.FRM_1.Controls.Add(Me.DAT_VEL)
		Me.FRM_1.Controls.Add(Me.UNIT_LST_VELUS)
		Me.FRM_1.Controls.Add(Me.CK_MULTI)
		Me.FRM_1.Controls.Add(Me.DAT_L)
		Me.FRM_1.Controls.Add(Me.DAT_LST_D)
		Me.FRM_1.Controls.Add(Me.UNIT_LST_DUS)
		Me.FRM_1.Controls.Add(Me.UNIT_LST_LUS)
		Me.FRM_1.Controls.Add(Me.UNIT_LST_TUS)
		Me.FRM_1.Controls.Add(Me.DAT_T)
		Me.FRM_1.Controls.Add(Me.DAT_ZS)
		Me.FRM_1.Controls.Add(Me.DAT_PS)
		Me.FRM_1.Controls.Add(Me.COMP_FIT)
		Me.FRM_1.Controls.Add(Me.CMD_ADD)
		Me.FRM_1.Controls.Add(Me.CMD_DEL)
		Me.FRM_1.Controls.Add(Me.CMD_INS)
		Me.FRM_1.Controls.Add(Me.CMD_CLR)
		Me.FRM_1.Controls.Add(Me.DAT_E)
		Me.FRM_1.Controls.Add(Me.UNIT_LST_EUS)
		Me.FRM_1.Controls.Add(Me.DAT_LST_EQ)
		Me.FRM_1.Controls.Add(Me.UNIT_LST_PUS)
		Me.FRM_1.Controls.Add(Me.DAT_LST_TAP)
		Me.FRM_1.Controls.Add(Me.DAT_LST_EFV)
		Me.FRM_1.Controls.Add(Me.LBL_SIZING)
		Me.FRM_1.Controls.Add(Me.CALC_LBL_Q)
		Me.FRM_1.Controls.Add(Me.CALC_LBL_PD)
		Me.FRM_1.Controls.Add(Me.LBL_ELEVD)
		Me.FRM_1.Controls.Add(Me.LBL_DEMAND)
		Me.FRM_1.Controls.Add(Me.UNITS_Z)
		Me.FRM_1.Controls.Add(Me.UNITS_P)
		Me.FRM_1.Controls.Add(Me.LBL_RISER)
		Me.FRM_1.Controls.Add(Me.CALC_LBL_VEL)
		Me.FRM_1.Controls.Add(Me.CALC_LBL_D)
		Me.FRM_1.Controls.Add(Me.CALC_LBL_L)
		Me.FRM_1.Controls.Add(Me.LBL_SERV)
		Me.FRM_1.Controls.Add(Me.LBL_TEMP)
		Me.FRM_1.Controls.Add(Me.CALC_LBL_PS)
		Me.FRM_1.Controls.Add(Me.LBL_ELEVS)
		Me.FRM_1.Controls.Add(Me.LBL_SUPPLY)
		Me.FRM_1.Controls.Add(Me.LBL_COMP)
		Me.FRM_1.Controls.Add(Me.LBL_EFF)
		Me.FRM_1.Controls.Add(Me.LBL_EQN)
		Me.FRM_1.Controls.Add(Me.LBL_TAP)
		Me.FRM_1.Controls.Add(Me.LBL_EFV)
		Me.FRM_1.Controls.Add(Me.ShapeContainer1)
		Me.FRM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_1.Location = New System.Drawing.Point(8, 4)
		Me.FRM_1.Name = "FRM_1"
		Me.FRM_1.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_1.Size = New System.Drawing.Size(769, 401)
		Me.FRM_1.TabIndex = 0
		Me.FRM_1.TabStop = False
		'
		'LBL_SIZING
		'
		Me.LBL_SIZING.AutoSize = True
		Me.LBL_SIZING.BackColor = System.Drawing.Color.Transparent
		Me.LBL_SIZING.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_SIZING.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_SIZING.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_SIZING.Location = New System.Drawing.Point(24, 368)
		Me.LBL_SIZING.Name = "LBL_SIZING"
		Me.LBL_SIZING.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_SIZING.Size = New System.Drawing.Size(70, 14)
		Me.LBL_SIZING.TabIndex = 37
		Me.LBL_SIZING.Text = "Pipe Material:"
		Me.LBL_SIZING.Visible = False
		'
		'LBL_ELEVD
		'
		Me.LBL_ELEVD.AutoSize = True
		Me.LBL_ELEVD.BackColor = System.Drawing.Color.Transparent
		Me.LBL_ELEVD.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_ELEVD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_ELEVD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_ELEVD.Location = New System.Drawing.Point(408, 316)
		Me.LBL_ELEVD.Name = "LBL_ELEVD"
		Me.LBL_ELEVD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_ELEVD.Size = New System.Drawing.Size(53, 14)
		Me.LBL_ELEVD.TabIndex = 53
		Me.LBL_ELEVD.Text = "Elevation:"
		Me.LBL_ELEVD.Visible = False
		'
		'LBL_DEMAND
		'
		Me.LBL_DEMAND.AutoSize = True
		Me.LBL_DEMAND.BackColor = System.Drawing.Color.Transparent
		Me.LBL_DEMAND.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_DEMAND.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_DEMAND.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_DEMAND.Location = New System.Drawing.Point(408, 200)
		Me.LBL_DEMAND.Name = "LBL_DEMAND"
		Me.LBL_DEMAND.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_DEMAND.Size = New System.Drawing.Size(108, 14)
		Me.LBL_DEMAND.TabIndex = 46
		Me.LBL_DEMAND.Text = "Demand Conditions..."
		'
		'UNITS_Z
		'
		Me.UNITS_Z.AutoSize = True
		Me.UNITS_Z.BackColor = System.Drawing.Color.Transparent
		Me.UNITS_Z.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNITS_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNITS_Z.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITS_Z.Location = New System.Drawing.Point(644, 316)
		Me.UNITS_Z.Name = "UNITS_Z"
		Me.UNITS_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNITS_Z.Size = New System.Drawing.Size(31, 14)
		Me.UNITS_Z.TabIndex = 55
		Me.UNITS_Z.Text = "Units"
		Me.UNITS_Z.Visible = False
		'
		'UNITS_P
		'
		Me.UNITS_P.AutoSize = True
		Me.UNITS_P.BackColor = System.Drawing.Color.Transparent
		Me.UNITS_P.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNITS_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNITS_P.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITS_P.Location = New System.Drawing.Point(644, 248)
		Me.UNITS_P.Name = "UNITS_P"
		Me.UNITS_P.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNITS_P.Size = New System.Drawing.Size(31, 14)
		Me.UNITS_P.TabIndex = 52
		Me.UNITS_P.Text = "Units"
		'
		'LBL_RISER
		'
		Me.LBL_RISER.AutoSize = True
		Me.LBL_RISER.BackColor = System.Drawing.Color.Transparent
		Me.LBL_RISER.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_RISER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_RISER.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_RISER.Location = New System.Drawing.Point(408, 292)
		Me.LBL_RISER.Name = "LBL_RISER"
		Me.LBL_RISER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_RISER.Size = New System.Drawing.Size(118, 14)
		Me.LBL_RISER.TabIndex = 56
		Me.LBL_RISER.Text = "Riser/Termination Type:"
		'
		'LBL_SERV
		'
		Me.LBL_SERV.AutoSize = True
		Me.LBL_SERV.BackColor = System.Drawing.Color.Transparent
		Me.LBL_SERV.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_SERV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_SERV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_SERV.Location = New System.Drawing.Point(16, 192)
		Me.LBL_SERV.Name = "LBL_SERV"
		Me.LBL_SERV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_SERV.Size = New System.Drawing.Size(76, 14)
		Me.LBL_SERV.TabIndex = 19
		Me.LBL_SERV.Text = "Service Line..."
		'
		'LBL_TEMP
		'
		Me.LBL_TEMP.AutoSize = True
		Me.LBL_TEMP.BackColor = System.Drawing.Color.Transparent
		Me.LBL_TEMP.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_TEMP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_TEMP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_TEMP.Location = New System.Drawing.Point(24, 112)
		Me.LBL_TEMP.Name = "LBL_TEMP"
		Me.LBL_TEMP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_TEMP.Size = New System.Drawing.Size(70, 14)
		Me.LBL_TEMP.TabIndex = 12
		Me.LBL_TEMP.Text = "Temperature:"
		'
		'LBL_ELEVS
		'
		Me.LBL_ELEVS.AutoSize = True
		Me.LBL_ELEVS.BackColor = System.Drawing.Color.Transparent
		Me.LBL_ELEVS.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_ELEVS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_ELEVS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_ELEVS.Location = New System.Drawing.Point(24, 88)
		Me.LBL_ELEVS.Name = "LBL_ELEVS"
		Me.LBL_ELEVS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_ELEVS.Size = New System.Drawing.Size(53, 14)
		Me.LBL_ELEVS.TabIndex = 9
		Me.LBL_ELEVS.Text = "Elevation:"
		'
		'LBL_SUPPLY
		'
		Me.LBL_SUPPLY.AutoSize = True
		Me.LBL_SUPPLY.BackColor = System.Drawing.Color.Transparent
		Me.LBL_SUPPLY.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_SUPPLY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_SUPPLY.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_SUPPLY.Location = New System.Drawing.Point(16, 16)
		Me.LBL_SUPPLY.Name = "LBL_SUPPLY"
		Me.LBL_SUPPLY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_SUPPLY.Size = New System.Drawing.Size(102, 14)
		Me.LBL_SUPPLY.TabIndex = 1
		Me.LBL_SUPPLY.Text = "Supply Conditions..."
		'
		'LBL_COMP
		'
		Me.LBL_COMP.AutoSize = True
		Me.LBL_COMP.BackColor = System.Drawing.Color.Transparent
		Me.LBL_COMP.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_COMP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_COMP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_COMP.Location = New System.Drawing.Point(408, 16)
		Me.LBL_COMP.Name = "LBL_COMP"
		Me.LBL_COMP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_COMP.Size = New System.Drawing.Size(113, 14)
		Me.LBL_COMP.TabIndex = 40
		Me.LBL_COMP.Text = "Fittings/Components..."
		'
		'LBL_EFF
		'
		Me.LBL_EFF.AutoSize = True
		Me.LBL_EFF.BackColor = System.Drawing.Color.Transparent
		Me.LBL_EFF.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_EFF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_EFF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_EFF.Location = New System.Drawing.Point(24, 284)
		Me.LBL_EFF.Name = "LBL_EFF"
		Me.LBL_EFF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_EFF.Size = New System.Drawing.Size(81, 14)
		Me.LBL_EFF.TabIndex = 31
		Me.LBL_EFF.Text = "Pipe Efficiency:"
		'
		'LBL_EQN
		'
		Me.LBL_EQN.AutoSize = True
		Me.LBL_EQN.BackColor = System.Drawing.Color.Transparent
		Me.LBL_EQN.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_EQN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_EQN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_EQN.Location = New System.Drawing.Point(24, 308)
		Me.LBL_EQN.Name = "LBL_EQN"
		Me.LBL_EQN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_EQN.Size = New System.Drawing.Size(101, 14)
		Me.LBL_EQN.TabIndex = 34
		Me.LBL_EQN.Text = "Pipe Flow Equation:"
		'
		'LBL_TAP
		'
		Me.LBL_TAP.AutoSize = True
		Me.LBL_TAP.BackColor = System.Drawing.Color.Transparent
		Me.LBL_TAP.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_TAP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_TAP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_TAP.Location = New System.Drawing.Point(24, 40)
		Me.LBL_TAP.Name = "LBL_TAP"
		Me.LBL_TAP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_TAP.Size = New System.Drawing.Size(110, 14)
		Me.LBL_TAP.TabIndex = 2
		Me.LBL_TAP.Text = "Tap/Connection Type:"
		'
		'LBL_EFV
		'
		Me.LBL_EFV.AutoSize = True
		Me.LBL_EFV.BackColor = System.Drawing.Color.Transparent
		Me.LBL_EFV.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_EFV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_EFV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_EFV.Location = New System.Drawing.Point(16, 156)
		Me.LBL_EFV.Name = "LBL_EFV"
		Me.LBL_EFV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_EFV.Size = New System.Drawing.Size(129, 14)
		Me.LBL_EFV.TabIndex = 15
		Me.LBL_EFV.Text = "Excess Flow Valve Type:"
		'
		'FRM_2
		'
		Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_2.Controls.Add(Me.DAT_QMIN_SEV)
		Me.FRM_2.Controls.Add(Me.DAT_LMAX)
		Me.FRM_2.Controls.Add(Me.DAT_MINTRIP)
		Me.FRM_2.Controls.Add(Me.DAT_MAXTRIP)
		Me.FRM_2.Controls.Add(Me.DAT_EQL)
		Me.FRM_2.Controls.Add(Me.DAT_RESET_EFV)
		Me.FRM_2.Controls.Add(Me.DAT_QMAX_EFV)
		Me.FRM_2.Controls.Add(Me.DAT_DP)
		Me.FRM_2.Controls.Add(Me.DAT_PIPESIZE)
		Me.FRM_2.Controls.Add(Me.LBL_MINQ)
		Me.FRM_2.Controls.Add(Me.LBL_MAXL)
		Me.FRM_2.Controls.Add(Me.LBL_MINEFV)
		Me.FRM_2.Controls.Add(Me.LBL_MAXEFV)
		Me.FRM_2.Controls.Add(Me.LBL_EQUIVL)
		Me.FRM_2.Controls.Add(Me.LBL_EFVTIME)
		Me.FRM_2.Controls.Add(Me.LBL_EFVRATE)
		Me.FRM_2.Controls.Add(Me.LBL_PDROP)
		Me.FRM_2.Controls.Add(Me.LBL_PIPESIZE)
		Me.FRM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_2.Location = New System.Drawing.Point(8, 408)
		Me.FRM_2.Name = "FRM_2"
		Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_2.Size = New System.Drawing.Size(769, 153)
		Me.FRM_2.TabIndex = 1
		Me.FRM_2.TabStop = False
		Me.FRM_2.Text = "Calculated Values..."
		'
		'LBL_MINQ
		'
		Me.LBL_MINQ.AutoSize = True
		Me.LBL_MINQ.BackColor = System.Drawing.Color.Transparent
		Me.LBL_MINQ.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_MINQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_MINQ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_MINQ.Location = New System.Drawing.Point(16, 72)
		Me.LBL_MINQ.Name = "LBL_MINQ"
		Me.LBL_MINQ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_MINQ.Size = New System.Drawing.Size(97, 14)
		Me.LBL_MINQ.TabIndex = 8
		Me.LBL_MINQ.Text = "Min Severed Flow:"
		'
		'LBL_MAXL
		'
		Me.LBL_MAXL.AutoSize = True
		Me.LBL_MAXL.BackColor = System.Drawing.Color.Transparent
		Me.LBL_MAXL.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_MAXL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_MAXL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_MAXL.Location = New System.Drawing.Point(398, 48)
		Me.LBL_MAXL.Name = "LBL_MAXL"
		Me.LBL_MAXL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_MAXL.Size = New System.Drawing.Size(115, 14)
		Me.LBL_MAXL.TabIndex = 6
		Me.LBL_MAXL.Text = "Max Protected Length:"
		'
		'LBL_MINEFV
		'
		Me.LBL_MINEFV.AutoSize = True
		Me.LBL_MINEFV.BackColor = System.Drawing.Color.Transparent
		Me.LBL_MINEFV.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_MINEFV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_MINEFV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_MINEFV.Location = New System.Drawing.Point(16, 96)
		Me.LBL_MINEFV.Name = "LBL_MINEFV"
		Me.LBL_MINEFV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_MINEFV.Size = New System.Drawing.Size(96, 14)
		Me.LBL_MINEFV.TabIndex = 12
		Me.LBL_MINEFV.Text = "Min EFV Trip Point:"
		'
		'LBL_MAXEFV
		'
		Me.LBL_MAXEFV.AutoSize = True
		Me.LBL_MAXEFV.BackColor = System.Drawing.Color.Transparent
		Me.LBL_MAXEFV.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_MAXEFV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_MAXEFV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_MAXEFV.Location = New System.Drawing.Point(398, 24)
		Me.LBL_MAXEFV.Name = "LBL_MAXEFV"
		Me.LBL_MAXEFV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_MAXEFV.Size = New System.Drawing.Size(100, 14)
		Me.LBL_MAXEFV.TabIndex = 2
		Me.LBL_MAXEFV.Text = "Max EFV Trip Point:"
		'
		'LBL_EQUIVL
		'
		Me.LBL_EQUIVL.AutoSize = True
		Me.LBL_EQUIVL.BackColor = System.Drawing.Color.Transparent
		Me.LBL_EQUIVL.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_EQUIVL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_EQUIVL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_EQUIVL.Location = New System.Drawing.Point(16, 24)
		Me.LBL_EQUIVL.Name = "LBL_EQUIVL"
		Me.LBL_EQUIVL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_EQUIVL.Size = New System.Drawing.Size(95, 14)
		Me.LBL_EQUIVL.TabIndex = 0
		Me.LBL_EQUIVL.Text = "Equivalent Length:"
		'
		'LBL_EFVTIME
		'
		Me.LBL_EFVTIME.AutoSize = True
		Me.LBL_EFVTIME.BackColor = System.Drawing.Color.Transparent
		Me.LBL_EFVTIME.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_EFVTIME.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_EFVTIME.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_EFVTIME.Location = New System.Drawing.Point(398, 96)
		Me.LBL_EFVTIME.Name = "LBL_EFVTIME"
		Me.LBL_EFVTIME.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_EFVTIME.Size = New System.Drawing.Size(86, 14)
		Me.LBL_EFVTIME.TabIndex = 14
		Me.LBL_EFVTIME.Text = "EFV Reset Time:"
		'
		'LBL_EFVRATE
		'
		Me.LBL_EFVRATE.AutoSize = True
		Me.LBL_EFVRATE.BackColor = System.Drawing.Color.Transparent
		Me.LBL_EFVRATE.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_EFVRATE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_EFVRATE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_EFVRATE.Location = New System.Drawing.Point(398, 72)
		Me.LBL_EFVRATE.Name = "LBL_EFVRATE"
		Me.LBL_EFVRATE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_EFVRATE.Size = New System.Drawing.Size(122, 14)
		Me.LBL_EFVRATE.TabIndex = 10
		Me.LBL_EFVRATE.Text = "Max EFV By-Pass Rate:"
		'
		'LBL_PDROP
		'
		Me.LBL_PDROP.AutoSize = True
		Me.LBL_PDROP.BackColor = System.Drawing.Color.Transparent
		Me.LBL_PDROP.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_PDROP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_PDROP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_PDROP.Location = New System.Drawing.Point(16, 48)
		Me.LBL_PDROP.Name = "LBL_PDROP"
		Me.LBL_PDROP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_PDROP.Size = New System.Drawing.Size(80, 14)
		Me.LBL_PDROP.TabIndex = 4
		Me.LBL_PDROP.Text = "Pressure Drop:"
		'
		'LBL_PIPESIZE
		'
		Me.LBL_PIPESIZE.AutoSize = True
		Me.LBL_PIPESIZE.BackColor = System.Drawing.Color.Transparent
		Me.LBL_PIPESIZE.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_PIPESIZE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_PIPESIZE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_PIPESIZE.Location = New System.Drawing.Point(16, 120)
		Me.LBL_PIPESIZE.Name = "LBL_PIPESIZE"
		Me.LBL_PIPESIZE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_PIPESIZE.Size = New System.Drawing.Size(99, 14)
		Me.LBL_PIPESIZE.TabIndex = 16
		Me.LBL_PIPESIZE.Text = "Selected Pipe Size:"
		Me.LBL_PIPESIZE.Visible = False
		'
		'CON_MEN
		'
		Me.CON_MEN.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_OPEN_DUP})
		Me.CON_MEN.Name = "CON_MEN"
		Me.CON_MEN.Size = New System.Drawing.Size(220, 26)
		'
		'MENU_OPEN_DUP
		'
		Me.MENU_OPEN_DUP.Name = "MENU_OPEN_DUP"
		Me.MENU_OPEN_DUP.Size = New System.Drawing.Size(219, 22)
		Me.MENU_OPEN_DUP.Text = "Open Duplicate Calculation"
		'
		'CalcService
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(786, 640)
		Me.Controls.Add(Me.CMD_CON_MEN)
		Me.Controls.Add(Me.CMD_HELP)
		Me.Controls.Add(Me.FRM_1)
		Me.Controls.Add(Me.CMD_CLEAR)
		Me.Controls.Add(Me.CMD_CANCEL)
		Me.Controls.Add(Me.FRM_2)
		Me.Controls.Add(Me.CMD_NOTE)
		Me.Controls.Add(Me.CMD_OPEN)
		Me.Controls.Add(Me.CMD_BASE)
		Me.Controls.Add(Me.CMD_CALC)
		Me.Controls.Add(Me.CMD_PRINT)
		Me.Controls.Add(Me.CMD_SAVE)
		Me.Controls.Add(Me.CMD_CLOSE)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(20, 88)
		Me.MaximizeBox = False
		Me.Name = "CalcService"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Text = "Service Line Sizing..."
		Me.FRM_1.ResumeLayout(False)
		Me.FRM_1.PerformLayout()
		Me.FRM_2.ResumeLayout(False)
		Me.FRM_2.PerformLayout()
		Me.CON_MEN.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
End Class
