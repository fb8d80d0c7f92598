Partial Class CalcPipeFill
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcPipeFill))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_PLOT = New System.Windows.Forms.Button()
        Me.CMD_BASE = New System.Windows.Forms.Button()
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.DAT_VOL = New System.Windows.Forms.TextBox()
        Me.DAT_VF = New System.Windows.Forms.TextBox()
        Me.DAT_VI = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_VOLUS = New System.Windows.Forms.ComboBox()
        Me.COMP_FILL = New System.Windows.Forms.ListBox()
        Me.CMD_ADD2 = New System.Windows.Forms.Button()
        Me.CMD_DEL2 = New System.Windows.Forms.Button()
        Me.CMD_INS2 = New System.Windows.Forms.Button()
        Me.CMD_CLR2 = New System.Windows.Forms.Button()
        Me.LST_EQ = New System.Windows.Forms.ComboBox()
        Me.DAT_TIME = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_TIMEUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_EUS = New System.Windows.Forms.ComboBox()
        Me.DAT_EFF = New System.Windows.Forms.TextBox()
        Me.CK_ATMOP = New System.Windows.Forms.CheckBox()
        Me.CK_SUPP = New System.Windows.Forms.CheckBox()
        Me.DAT_PF = New System.Windows.Forms.TextBox()
        Me.DAT_PI = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
        Me.DAT_P = New System.Windows.Forms.TextBox()
        Me.DAT_Z = New System.Windows.Forms.TextBox()
        Me.DAT_T = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox()
        Me.CMD_CLR1 = New System.Windows.Forms.Button()
        Me.CMD_INS1 = New System.Windows.Forms.Button()
        Me.CMD_DEL1 = New System.Windows.Forms.Button()
        Me.CMD_ADD1 = New System.Windows.Forms.Button()
        Me.COMP_PIPE = New System.Windows.Forms.ListBox()
        Me.CALC_LBL_TIME = New System.Windows.Forms.Label()
        Me.CALC_LBL_PF = New System.Windows.Forms.Label()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LN_4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.FRM_2 = New System.Windows.Forms.GroupBox()
        Me.UNITS_VF = New System.Windows.Forms.Label()
        Me.UNITS_VOL = New System.Windows.Forms.Label()
        Me.LBL_VOL = New System.Windows.Forms.Label()
        Me.LBL_VF = New System.Windows.Forms.Label()
        Me.LBL_VI = New System.Windows.Forms.Label()
        Me.FRM_1 = New System.Windows.Forms.GroupBox()
        Me.UNITS_PF = New System.Windows.Forms.Label()
        Me.UNITS_PI = New System.Windows.Forms.Label()
        Me.LBL_PI = New System.Windows.Forms.Label()
        Me.LBL_EQ = New System.Windows.Forms.Label()
        Me.LBL_EFF = New System.Windows.Forms.Label()
        Me.LBL_CON = New System.Windows.Forms.Label()
        Me.LBL_CONDF = New System.Windows.Forms.Label()
        Me.LBL_CONDS = New System.Windows.Forms.Label()
        Me.LBL_CONDI = New System.Windows.Forms.Label()
        Me.LBL_Z = New System.Windows.Forms.Label()
        Me.LBL_P = New System.Windows.Forms.Label()
        Me.LBL_T = New System.Windows.Forms.Label()
        Me.LBL_SEG = New System.Windows.Forms.Label()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRM_2.SuspendLayout()
        Me.FRM_1.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_PLOT
        '
        Me.CMD_PLOT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PLOT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PLOT.Enabled = False
        Me.CMD_PLOT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PLOT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PLOT.Location = New System.Drawing.Point(156, 364)
        Me.CMD_PLOT.Name = "CMD_PLOT"
        Me.CMD_PLOT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PLOT.Size = New System.Drawing.Size(144, 25)
        Me.CMD_PLOT.TabIndex = 27
        Me.CMD_PLOT.Text = "Plot Res&ults"
        Me.TT.SetToolTip(Me.CMD_PLOT, "Click To View A Plot Of The Results")
        Me.CMD_PLOT.UseVisualStyleBackColor = False
        '
        'CMD_BASE
        '
        Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BASE.Location = New System.Drawing.Point(304, 364)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(144, 25)
        Me.CMD_BASE.TabIndex = 28
        Me.CMD_BASE.Text = "&Base Conditions"
        Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
        Me.CMD_BASE.UseVisualStyleBackColor = False
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(600, 364)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(144, 25)
        Me.CMD_HELP.TabIndex = 30
        Me.CMD_HELP.Text = "&Help"
        Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
        Me.CMD_HELP.UseVisualStyleBackColor = False
        '
        'CMD_CLEAR
        '
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(452, 364)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(144, 25)
        Me.CMD_CLEAR.TabIndex = 29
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 392)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(174, 25)
        Me.CMD_CANCEL.TabIndex = 32
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'DAT_VOL
        '
        Me.DAT_VOL.AcceptsReturn = True
        Me.DAT_VOL.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VOL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VOL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VOL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VOL.Location = New System.Drawing.Point(714, 20)
        Me.DAT_VOL.MaxLength = 0
        Me.DAT_VOL.Multiline = True
        Me.DAT_VOL.Name = "DAT_VOL"
        Me.DAT_VOL.ReadOnly = True
        Me.DAT_VOL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VOL.Size = New System.Drawing.Size(81, 22)
        Me.DAT_VOL.TabIndex = 7
        Me.DAT_VOL.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VOL, "Calculated Value")
        '
        'DAT_VF
        '
        Me.DAT_VF.AcceptsReturn = True
        Me.DAT_VF.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VF.Location = New System.Drawing.Point(408, 20)
        Me.DAT_VF.MaxLength = 0
        Me.DAT_VF.Multiline = True
        Me.DAT_VF.Name = "DAT_VF"
        Me.DAT_VF.ReadOnly = True
        Me.DAT_VF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VF.Size = New System.Drawing.Size(81, 22)
        Me.DAT_VF.TabIndex = 4
        Me.DAT_VF.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VF, "Calculated Value")
        '
        'DAT_VI
        '
        Me.DAT_VI.AcceptsReturn = True
        Me.DAT_VI.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VI.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VI.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VI.Location = New System.Drawing.Point(112, 20)
        Me.DAT_VI.MaxLength = 0
        Me.DAT_VI.Multiline = True
        Me.DAT_VI.Name = "DAT_VI"
        Me.DAT_VI.ReadOnly = True
        Me.DAT_VI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VI.Size = New System.Drawing.Size(81, 22)
        Me.DAT_VI.TabIndex = 1
        Me.DAT_VI.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VI, "Calculated Value")
        '
        'UNIT_LST_VOLUS
        '
        Me.UNIT_LST_VOLUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VOLUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VOLUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VOLUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VOLUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VOLUS.Location = New System.Drawing.Point(196, 20)
        Me.UNIT_LST_VOLUS.Name = "UNIT_LST_VOLUS"
        Me.UNIT_LST_VOLUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VOLUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_VOLUS.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_VOLUS, "Dimensional Units - Select A Unit From The List")
        '
        'COMP_FILL
        '
        Me.COMP_FILL.BackColor = System.Drawing.SystemColors.Window
        Me.COMP_FILL.Cursor = System.Windows.Forms.Cursors.Default
        Me.COMP_FILL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMP_FILL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.COMP_FILL.ItemHeight = 14
        Me.COMP_FILL.Location = New System.Drawing.Point(324, 112)
        Me.COMP_FILL.Name = "COMP_FILL"
        Me.COMP_FILL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.COMP_FILL.Size = New System.Drawing.Size(269, 60)
        Me.COMP_FILL.TabIndex = 28
        Me.TT.SetToolTip(Me.COMP_FILL, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        '
        'CMD_ADD2
        '
        Me.CMD_ADD2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_ADD2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ADD2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ADD2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ADD2.Location = New System.Drawing.Point(324, 183)
        Me.CMD_ADD2.Name = "CMD_ADD2"
        Me.CMD_ADD2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ADD2.Size = New System.Drawing.Size(133, 25)
        Me.CMD_ADD2.TabIndex = 29
        Me.CMD_ADD2.Text = "Add"
        Me.TT.SetToolTip(Me.CMD_ADD2, "Click To Add An Item To The List")
        Me.CMD_ADD2.UseVisualStyleBackColor = False
        '
        'CMD_DEL2
        '
        Me.CMD_DEL2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_DEL2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_DEL2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_DEL2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_DEL2.Location = New System.Drawing.Point(461, 183)
        Me.CMD_DEL2.Name = "CMD_DEL2"
        Me.CMD_DEL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_DEL2.Size = New System.Drawing.Size(132, 25)
        Me.CMD_DEL2.TabIndex = 30
        Me.CMD_DEL2.Text = "Delete"
        Me.TT.SetToolTip(Me.CMD_DEL2, "Click To Delete The Selected Item From The List")
        Me.CMD_DEL2.UseVisualStyleBackColor = False
        '
        'CMD_INS2
        '
        Me.CMD_INS2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INS2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INS2.Location = New System.Drawing.Point(324, 211)
        Me.CMD_INS2.Name = "CMD_INS2"
        Me.CMD_INS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INS2.Size = New System.Drawing.Size(133, 25)
        Me.CMD_INS2.TabIndex = 31
        Me.CMD_INS2.Text = "Insert"
        Me.TT.SetToolTip(Me.CMD_INS2, "Click To Insert An Item To The List")
        Me.CMD_INS2.UseVisualStyleBackColor = False
        '
        'CMD_CLR2
        '
        Me.CMD_CLR2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLR2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLR2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLR2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLR2.Location = New System.Drawing.Point(461, 211)
        Me.CMD_CLR2.Name = "CMD_CLR2"
        Me.CMD_CLR2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLR2.Size = New System.Drawing.Size(132, 25)
        Me.CMD_CLR2.TabIndex = 32
        Me.CMD_CLR2.Text = "Clear"
        Me.TT.SetToolTip(Me.CMD_CLR2, "Click To Clear The List")
        Me.CMD_CLR2.UseVisualStyleBackColor = False
        '
        'LST_EQ
        '
        Me.LST_EQ.BackColor = System.Drawing.SystemColors.Window
        Me.LST_EQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_EQ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_EQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_EQ.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_EQ.Location = New System.Drawing.Point(692, 132)
        Me.LST_EQ.Name = "LST_EQ"
        Me.LST_EQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_EQ.Size = New System.Drawing.Size(177, 22)
        Me.LST_EQ.TabIndex = 37
        Me.TT.SetToolTip(Me.LST_EQ, "Select An Item From The List")
        '
        'DAT_TIME
        '
        Me.DAT_TIME.AcceptsReturn = True
        Me.DAT_TIME.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TIME.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TIME.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TIME.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TIME.Location = New System.Drawing.Point(544, 256)
        Me.DAT_TIME.MaxLength = 0
        Me.DAT_TIME.Multiline = True
        Me.DAT_TIME.Name = "DAT_TIME"
        Me.DAT_TIME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TIME.Size = New System.Drawing.Size(81, 22)
        Me.DAT_TIME.TabIndex = 39
        Me.TT.SetToolTip(Me.DAT_TIME, "Type A Value")
        '
        'UNIT_LST_TIMEUS
        '
        Me.UNIT_LST_TIMEUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TIMEUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TIMEUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TIMEUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TIMEUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TIMEUS.Location = New System.Drawing.Point(628, 256)
        Me.UNIT_LST_TIMEUS.Name = "UNIT_LST_TIMEUS"
        Me.UNIT_LST_TIMEUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TIMEUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_TIMEUS.TabIndex = 40
        Me.TT.SetToolTip(Me.UNIT_LST_TIMEUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_EUS
        '
        Me.UNIT_LST_EUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_EUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_EUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_EUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_EUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_EUS.Location = New System.Drawing.Point(776, 108)
        Me.UNIT_LST_EUS.Name = "UNIT_LST_EUS"
        Me.UNIT_LST_EUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_EUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_EUS.TabIndex = 35
        Me.TT.SetToolTip(Me.UNIT_LST_EUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_EFF
        '
        Me.DAT_EFF.AcceptsReturn = True
        Me.DAT_EFF.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_EFF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_EFF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_EFF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_EFF.Location = New System.Drawing.Point(692, 108)
        Me.DAT_EFF.MaxLength = 0
        Me.DAT_EFF.Multiline = True
        Me.DAT_EFF.Name = "DAT_EFF"
        Me.DAT_EFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_EFF.Size = New System.Drawing.Size(81, 22)
        Me.DAT_EFF.TabIndex = 34
        Me.TT.SetToolTip(Me.DAT_EFF, "Type A Value")
        '
        'CK_ATMOP
        '
        Me.CK_ATMOP.BackColor = System.Drawing.SystemColors.Control
        Me.CK_ATMOP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_ATMOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_ATMOP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_ATMOP.Location = New System.Drawing.Point(324, 36)
        Me.CK_ATMOP.Name = "CK_ATMOP"
        Me.CK_ATMOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_ATMOP.Size = New System.Drawing.Size(269, 17)
        Me.CK_ATMOP.TabIndex = 18
        Me.CK_ATMOP.Text = "Equal To Atmospheric Pressure"
        Me.TT.SetToolTip(Me.CK_ATMOP, "Select To Set Initial Pressure To The Atmospheric Pressure Value")
        Me.CK_ATMOP.UseVisualStyleBackColor = False
        '
        'CK_SUPP
        '
        Me.CK_SUPP.BackColor = System.Drawing.SystemColors.Control
        Me.CK_SUPP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_SUPP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_SUPP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_SUPP.Location = New System.Drawing.Point(608, 36)
        Me.CK_SUPP.Name = "CK_SUPP"
        Me.CK_SUPP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_SUPP.Size = New System.Drawing.Size(269, 17)
        Me.CK_SUPP.TabIndex = 23
        Me.CK_SUPP.Text = "Equal To Supply Pressure"
        Me.TT.SetToolTip(Me.CK_SUPP, "Select To Set The Final Pressure Equal To The Supply Pressure")
        Me.CK_SUPP.UseVisualStyleBackColor = False
        '
        'DAT_PF
        '
        Me.DAT_PF.AcceptsReturn = True
        Me.DAT_PF.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PF.Location = New System.Drawing.Point(692, 56)
        Me.DAT_PF.MaxLength = 0
        Me.DAT_PF.Multiline = True
        Me.DAT_PF.Name = "DAT_PF"
        Me.DAT_PF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PF.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PF.TabIndex = 25
        Me.TT.SetToolTip(Me.DAT_PF, "Type A Value ")
        '
        'DAT_PI
        '
        Me.DAT_PI.AcceptsReturn = True
        Me.DAT_PI.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PI.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PI.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PI.Location = New System.Drawing.Point(408, 56)
        Me.DAT_PI.MaxLength = 0
        Me.DAT_PI.Multiline = True
        Me.DAT_PI.Name = "DAT_PI"
        Me.DAT_PI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PI.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PI.TabIndex = 20
        Me.TT.SetToolTip(Me.DAT_PI, "Type A Value")
        '
        'UNIT_LST_ZUS
        '
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(196, 220)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_ZUS.TabIndex = 13
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(196, 196)
        Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
        Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_PUS.Sorted = True
        Me.UNIT_LST_PUS.TabIndex = 10
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_P
        '
        Me.DAT_P.AcceptsReturn = True
        Me.DAT_P.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_P.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_P.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_P.Location = New System.Drawing.Point(112, 196)
        Me.DAT_P.MaxLength = 0
        Me.DAT_P.Multiline = True
        Me.DAT_P.Name = "DAT_P"
        Me.DAT_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_P.Size = New System.Drawing.Size(81, 22)
        Me.DAT_P.TabIndex = 9
        Me.TT.SetToolTip(Me.DAT_P, "Type A Value")
        '
        'DAT_Z
        '
        Me.DAT_Z.AcceptsReturn = True
        Me.DAT_Z.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z.Location = New System.Drawing.Point(112, 220)
        Me.DAT_Z.MaxLength = 0
        Me.DAT_Z.Multiline = True
        Me.DAT_Z.Name = "DAT_Z"
        Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Z.TabIndex = 12
        Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
        '
        'DAT_T
        '
        Me.DAT_T.AcceptsReturn = True
        Me.DAT_T.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_T.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T.Location = New System.Drawing.Point(112, 244)
        Me.DAT_T.MaxLength = 0
        Me.DAT_T.Multiline = True
        Me.DAT_T.Name = "DAT_T"
        Me.DAT_T.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T.Size = New System.Drawing.Size(81, 22)
        Me.DAT_T.TabIndex = 15
        Me.TT.SetToolTip(Me.DAT_T, "Type A Value")
        '
        'UNIT_LST_TUS
        '
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(196, 244)
        Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
        Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_TUS.TabIndex = 16
        Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
        '
        'CMD_CLR1
        '
        Me.CMD_CLR1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLR1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLR1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLR1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLR1.Location = New System.Drawing.Point(161, 135)
        Me.CMD_CLR1.Name = "CMD_CLR1"
        Me.CMD_CLR1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLR1.Size = New System.Drawing.Size(132, 25)
        Me.CMD_CLR1.TabIndex = 6
        Me.CMD_CLR1.Text = "Clear"
        Me.TT.SetToolTip(Me.CMD_CLR1, "Click To Clear The List")
        Me.CMD_CLR1.UseVisualStyleBackColor = False
        '
        'CMD_INS1
        '
        Me.CMD_INS1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INS1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INS1.Location = New System.Drawing.Point(24, 135)
        Me.CMD_INS1.Name = "CMD_INS1"
        Me.CMD_INS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INS1.Size = New System.Drawing.Size(133, 25)
        Me.CMD_INS1.TabIndex = 5
        Me.CMD_INS1.Text = "Insert"
        Me.TT.SetToolTip(Me.CMD_INS1, "Click To Insert An Item To The List")
        Me.CMD_INS1.UseVisualStyleBackColor = False
        '
        'CMD_DEL1
        '
        Me.CMD_DEL1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_DEL1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_DEL1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_DEL1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_DEL1.Location = New System.Drawing.Point(161, 107)
        Me.CMD_DEL1.Name = "CMD_DEL1"
        Me.CMD_DEL1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_DEL1.Size = New System.Drawing.Size(132, 25)
        Me.CMD_DEL1.TabIndex = 4
        Me.CMD_DEL1.Text = "Delete"
        Me.TT.SetToolTip(Me.CMD_DEL1, "Click To Delete The Selected Item From The List")
        Me.CMD_DEL1.UseVisualStyleBackColor = False
        '
        'CMD_ADD1
        '
        Me.CMD_ADD1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_ADD1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ADD1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ADD1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ADD1.Location = New System.Drawing.Point(24, 107)
        Me.CMD_ADD1.Name = "CMD_ADD1"
        Me.CMD_ADD1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ADD1.Size = New System.Drawing.Size(133, 25)
        Me.CMD_ADD1.TabIndex = 3
        Me.CMD_ADD1.Text = "Add"
        Me.TT.SetToolTip(Me.CMD_ADD1, "Click To Add An Item To The List")
        Me.CMD_ADD1.UseVisualStyleBackColor = False
        '
        'COMP_PIPE
        '
        Me.COMP_PIPE.BackColor = System.Drawing.SystemColors.Window
        Me.COMP_PIPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.COMP_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMP_PIPE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.COMP_PIPE.ItemHeight = 14
        Me.COMP_PIPE.Location = New System.Drawing.Point(24, 36)
        Me.COMP_PIPE.Name = "COMP_PIPE"
        Me.COMP_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.COMP_PIPE.Size = New System.Drawing.Size(269, 60)
        Me.COMP_PIPE.TabIndex = 2
        Me.TT.SetToolTip(Me.COMP_PIPE, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        '
        'CALC_LBL_TIME
        '
        Me.CALC_LBL_TIME.AutoSize = True
        Me.CALC_LBL_TIME.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_TIME.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_TIME.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_TIME.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_TIME.Location = New System.Drawing.Point(316, 260)
        Me.CALC_LBL_TIME.Name = "CALC_LBL_TIME"
        Me.CALC_LBL_TIME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_TIME.Size = New System.Drawing.Size(188, 14)
        Me.CALC_LBL_TIME.TabIndex = 38
        Me.CALC_LBL_TIME.Tag = "8"
        Me.CALC_LBL_TIME.Text = "Elapsed Time To Fill To Final Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_TIME, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_PF
        '
        Me.CALC_LBL_PF.AutoSize = True
        Me.CALC_LBL_PF.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_PF.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_PF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_PF.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_PF.Location = New System.Drawing.Point(608, 60)
        Me.CALC_LBL_PF.Name = "CALC_LBL_PF"
        Me.CALC_LBL_PF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_PF.Size = New System.Drawing.Size(54, 14)
        Me.CALC_LBL_PF.TabIndex = 24
        Me.CALC_LBL_PF.Tag = "5"
        Me.CALC_LBL_PF.Text = "Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_PF, "Click To Indicate As Calculated Item")
        '
        'CMD_NOTE
        '
        Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NOTE.Location = New System.Drawing.Point(748, 364)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(145, 25)
        Me.CMD_NOTE.TabIndex = 31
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
        Me.CMD_OPEN.Location = New System.Drawing.Point(186, 392)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(174, 25)
        Me.CMD_OPEN.TabIndex = 33
        Me.CMD_OPEN.Text = "&Open"
        Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
        Me.CMD_OPEN.UseVisualStyleBackColor = False
        '
        'CMD_CALC
        '
        Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 364)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(144, 25)
        Me.CMD_CALC.TabIndex = 26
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(542, 392)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(174, 25)
        Me.CMD_PRINT.TabIndex = 35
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(364, 392)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(174, 25)
        Me.CMD_SAVE.TabIndex = 34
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(720, 392)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(144, 25)
        Me.CMD_CLOSE.TabIndex = 36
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
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(868, 392)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 37
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LN_4, Me.LN_3, Me.LN_1, Me.LN_2})
        Me.ShapeContainer1.Size = New System.Drawing.Size(885, 280)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'LN_4
        '
        Me.LN_4.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_4.Enabled = False
        Me.LN_4.Name = "LN_4"
        Me.LN_4.X1 = 316
        Me.LN_4.X2 = 872
        Me.LN_4.Y1 = 231
        Me.LN_4.Y2 = 231
        '
        'LN_3
        '
        Me.LN_3.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_3.Enabled = False
        Me.LN_3.Name = "LN_3"
        Me.LN_3.X1 = 316
        Me.LN_3.X2 = 872
        Me.LN_3.Y1 = 75
        Me.LN_3.Y2 = 75
        '
        'LN_1
        '
        Me.LN_1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_1.Enabled = False
        Me.LN_1.Name = "LN_1"
        Me.LN_1.X1 = 12
        Me.LN_1.X2 = 294
        Me.LN_1.Y1 = 159
        Me.LN_1.Y2 = 159
        '
        'LN_2
        '
        Me.LN_2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_2.Enabled = False
        Me.LN_2.Name = "LN_2"
        Me.LN_2.X1 = 306
        Me.LN_2.X2 = 306
        Me.LN_2.Y1 = 7
        Me.LN_2.Y2 = 263
        '
        'FRM_2
        '
        Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_2.Controls.Add(Me.DAT_VOL)
        Me.FRM_2.Controls.Add(Me.DAT_VF)
        Me.FRM_2.Controls.Add(Me.DAT_VI)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_VOLUS)
        Me.FRM_2.Controls.Add(Me.UNITS_VF)
        Me.FRM_2.Controls.Add(Me.UNITS_VOL)
        Me.FRM_2.Controls.Add(Me.LBL_VOL)
        Me.FRM_2.Controls.Add(Me.LBL_VF)
        Me.FRM_2.Controls.Add(Me.LBL_VI)
        Me.FRM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_2.Location = New System.Drawing.Point(8, 300)
        Me.FRM_2.Name = "FRM_2"
        Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_2.Size = New System.Drawing.Size(885, 57)
        Me.FRM_2.TabIndex = 1
        Me.FRM_2.TabStop = False
        Me.FRM_2.Tag = "1"
        Me.FRM_2.Text = "Calculated Values..."
        '
        'UNITS_VF
        '
        Me.UNITS_VF.AutoSize = True
        Me.UNITS_VF.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_VF.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_VF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_VF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_VF.Location = New System.Drawing.Point(496, 24)
        Me.UNITS_VF.Name = "UNITS_VF"
        Me.UNITS_VF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_VF.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_VF.TabIndex = 5
        Me.UNITS_VF.Text = "UNITS"
        '
        'UNITS_VOL
        '
        Me.UNITS_VOL.AutoSize = True
        Me.UNITS_VOL.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_VOL.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_VOL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_VOL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_VOL.Location = New System.Drawing.Point(802, 24)
        Me.UNITS_VOL.Name = "UNITS_VOL"
        Me.UNITS_VOL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_VOL.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_VOL.TabIndex = 8
        Me.UNITS_VOL.Text = "UNITS"
        '
        'LBL_VOL
        '
        Me.LBL_VOL.AutoSize = True
        Me.LBL_VOL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VOL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VOL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VOL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VOL.Location = New System.Drawing.Point(608, 24)
        Me.LBL_VOL.Name = "LBL_VOL"
        Me.LBL_VOL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VOL.Size = New System.Drawing.Size(96, 14)
        Me.LBL_VOL.TabIndex = 6
        Me.LBL_VOL.Text = "Change In Volume:"
        '
        'LBL_VF
        '
        Me.LBL_VF.AutoSize = True
        Me.LBL_VF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VF.Location = New System.Drawing.Point(324, 24)
        Me.LBL_VF.Name = "LBL_VF"
        Me.LBL_VF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VF.Size = New System.Drawing.Size(70, 14)
        Me.LBL_VF.TabIndex = 3
        Me.LBL_VF.Text = "Final Volume:"
        '
        'LBL_VI
        '
        Me.LBL_VI.AutoSize = True
        Me.LBL_VI.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VI.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VI.Location = New System.Drawing.Point(16, 24)
        Me.LBL_VI.Name = "LBL_VI"
        Me.LBL_VI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VI.Size = New System.Drawing.Size(71, 14)
        Me.LBL_VI.TabIndex = 0
        Me.LBL_VI.Text = "Initial Volume:"
        '
        'FRM_1
        '
        Me.FRM_1.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_1.Controls.Add(Me.COMP_FILL)
        Me.FRM_1.Controls.Add(Me.CMD_ADD2)
        Me.FRM_1.Controls.Add(Me.CMD_DEL2)
        Me.FRM_1.Controls.Add(Me.CMD_INS2)
        Me.FRM_1.Controls.Add(Me.CMD_CLR2)
        Me.FRM_1.Controls.Add(Me.LST_EQ)
        Me.FRM_1.Controls.Add(Me.DAT_TIME)
        Me.FRM_1.Controls.Add(Me.UNIT_LST_TIMEUS)
        Me.FRM_1.Controls.Add(Me.UNIT_LST_EUS)
        Me.FRM_1.Controls.Add(Me.DAT_EFF)
        Me.FRM_1.Controls.Add(Me.CK_ATMOP)
        Me.FRM_1.Controls.Add(Me.CK_SUPP)
        Me.FRM_1.Controls.Add(Me.DAT_PF)
        Me.FRM_1.Controls.Add(Me.DAT_PI)
        Me.FRM_1.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_1.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_1.Controls.Add(Me.DAT_P)
        Me.FRM_1.Controls.Add(Me.DAT_Z)
        Me.FRM_1.Controls.Add(Me.DAT_T)
        Me.FRM_1.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_1.Controls.Add(Me.CMD_CLR1)
        Me.FRM_1.Controls.Add(Me.CMD_INS1)
        Me.FRM_1.Controls.Add(Me.CMD_DEL1)
        Me.FRM_1.Controls.Add(Me.CMD_ADD1)
        Me.FRM_1.Controls.Add(Me.COMP_PIPE)
        Me.FRM_1.Controls.Add(Me.UNITS_PF)
        Me.FRM_1.Controls.Add(Me.UNITS_PI)
        Me.FRM_1.Controls.Add(Me.LBL_PI)
        Me.FRM_1.Controls.Add(Me.LBL_EQ)
        Me.FRM_1.Controls.Add(Me.LBL_EFF)
        Me.FRM_1.Controls.Add(Me.LBL_CON)
        Me.FRM_1.Controls.Add(Me.CALC_LBL_TIME)
        Me.FRM_1.Controls.Add(Me.CALC_LBL_PF)
        Me.FRM_1.Controls.Add(Me.LBL_CONDF)
        Me.FRM_1.Controls.Add(Me.LBL_CONDS)
        Me.FRM_1.Controls.Add(Me.LBL_CONDI)
        Me.FRM_1.Controls.Add(Me.LBL_Z)
        Me.FRM_1.Controls.Add(Me.LBL_P)
        Me.FRM_1.Controls.Add(Me.LBL_T)
        Me.FRM_1.Controls.Add(Me.LBL_SEG)
        Me.FRM_1.Controls.Add(Me.ShapeContainer1)
        Me.FRM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_1.Location = New System.Drawing.Point(8, 4)
        Me.FRM_1.Name = "FRM_1"
        Me.FRM_1.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_1.Size = New System.Drawing.Size(885, 293)
        Me.FRM_1.TabIndex = 0
        Me.FRM_1.TabStop = False
        Me.FRM_1.Tag = "0"
        Me.FRM_1.Text = "Pipe Data..."
        '
        'UNITS_PF
        '
        Me.UNITS_PF.AutoSize = True
        Me.UNITS_PF.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_PF.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_PF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_PF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_PF.Location = New System.Drawing.Point(780, 60)
        Me.UNITS_PF.Name = "UNITS_PF"
        Me.UNITS_PF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_PF.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_PF.TabIndex = 26
        Me.UNITS_PF.Text = "UNITS"
        '
        'UNITS_PI
        '
        Me.UNITS_PI.AutoSize = True
        Me.UNITS_PI.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_PI.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_PI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_PI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_PI.Location = New System.Drawing.Point(496, 60)
        Me.UNITS_PI.Name = "UNITS_PI"
        Me.UNITS_PI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_PI.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_PI.TabIndex = 21
        Me.UNITS_PI.Text = "UNITS"
        '
        'LBL_PI
        '
        Me.LBL_PI.AutoSize = True
        Me.LBL_PI.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PI.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PI.Location = New System.Drawing.Point(324, 60)
        Me.LBL_PI.Name = "LBL_PI"
        Me.LBL_PI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PI.Size = New System.Drawing.Size(54, 14)
        Me.LBL_PI.TabIndex = 19
        Me.LBL_PI.Text = "Pressure:"
        '
        'LBL_EQ
        '
        Me.LBL_EQ.AutoSize = True
        Me.LBL_EQ.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EQ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EQ.Location = New System.Drawing.Point(608, 136)
        Me.LBL_EQ.Name = "LBL_EQ"
        Me.LBL_EQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EQ.Size = New System.Drawing.Size(51, 14)
        Me.LBL_EQ.TabIndex = 36
        Me.LBL_EQ.Text = "Equation:"
        '
        'LBL_EFF
        '
        Me.LBL_EFF.AutoSize = True
        Me.LBL_EFF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EFF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EFF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EFF.Location = New System.Drawing.Point(608, 112)
        Me.LBL_EFF.Name = "LBL_EFF"
        Me.LBL_EFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EFF.Size = New System.Drawing.Size(58, 14)
        Me.LBL_EFF.TabIndex = 33
        Me.LBL_EFF.Text = "Efficiency:"
        '
        'LBL_CON
        '
        Me.LBL_CON.AutoSize = True
        Me.LBL_CON.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CON.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CON.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CON.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CON.Location = New System.Drawing.Point(316, 96)
        Me.LBL_CON.Name = "LBL_CON"
        Me.LBL_CON.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CON.Size = New System.Drawing.Size(85, 14)
        Me.LBL_CON.TabIndex = 27
        Me.LBL_CON.Text = "Fill Connection..."
        '
        'LBL_CONDF
        '
        Me.LBL_CONDF.AutoSize = True
        Me.LBL_CONDF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CONDF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CONDF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CONDF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CONDF.Location = New System.Drawing.Point(600, 20)
        Me.LBL_CONDF.Name = "LBL_CONDF"
        Me.LBL_CONDF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CONDF.Size = New System.Drawing.Size(91, 14)
        Me.LBL_CONDF.TabIndex = 22
        Me.LBL_CONDF.Text = "Final Conditions..."
        '
        'LBL_CONDS
        '
        Me.LBL_CONDS.AutoSize = True
        Me.LBL_CONDS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CONDS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CONDS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CONDS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CONDS.Location = New System.Drawing.Point(16, 180)
        Me.LBL_CONDS.Name = "LBL_CONDS"
        Me.LBL_CONDS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CONDS.Size = New System.Drawing.Size(102, 14)
        Me.LBL_CONDS.TabIndex = 7
        Me.LBL_CONDS.Text = "Supply Conditions..."
        '
        'LBL_CONDI
        '
        Me.LBL_CONDI.AutoSize = True
        Me.LBL_CONDI.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CONDI.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CONDI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CONDI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CONDI.Location = New System.Drawing.Point(316, 20)
        Me.LBL_CONDI.Name = "LBL_CONDI"
        Me.LBL_CONDI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CONDI.Size = New System.Drawing.Size(92, 14)
        Me.LBL_CONDI.TabIndex = 17
        Me.LBL_CONDI.Text = "Initial Conditions..."
        '
        'LBL_Z
        '
        Me.LBL_Z.AutoSize = True
        Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z.Location = New System.Drawing.Point(24, 224)
        Me.LBL_Z.Name = "LBL_Z"
        Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
        Me.LBL_Z.TabIndex = 11
        Me.LBL_Z.Text = "Elevation:"
        '
        'LBL_P
        '
        Me.LBL_P.AutoSize = True
        Me.LBL_P.BackColor = System.Drawing.Color.Transparent
        Me.LBL_P.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_P.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_P.Location = New System.Drawing.Point(24, 200)
        Me.LBL_P.Name = "LBL_P"
        Me.LBL_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_P.Size = New System.Drawing.Size(54, 14)
        Me.LBL_P.TabIndex = 8
        Me.LBL_P.Text = "Pressure:"
        '
        'LBL_T
        '
        Me.LBL_T.AutoSize = True
        Me.LBL_T.BackColor = System.Drawing.Color.Transparent
        Me.LBL_T.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_T.Location = New System.Drawing.Point(24, 248)
        Me.LBL_T.Name = "LBL_T"
        Me.LBL_T.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_T.Size = New System.Drawing.Size(70, 14)
        Me.LBL_T.TabIndex = 14
        Me.LBL_T.Text = "Temperature:"
        '
        'LBL_SEG
        '
        Me.LBL_SEG.AutoSize = True
        Me.LBL_SEG.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SEG.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SEG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SEG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SEG.Location = New System.Drawing.Point(16, 20)
        Me.LBL_SEG.Name = "LBL_SEG"
        Me.LBL_SEG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SEG.Size = New System.Drawing.Size(121, 14)
        Me.LBL_SEG.TabIndex = 1
        Me.LBL_SEG.Text = "Segments To Be Filled..."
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
        'CalcPipeFill
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(901, 434)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_PLOT)
        Me.Controls.Add(Me.CMD_BASE)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.FRM_2)
        Me.Controls.Add(Me.FRM_1)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.CMD_OPEN)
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
        Me.Name = "CalcPipeFill"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Pipe Fill Time..."
        Me.FRM_2.ResumeLayout(False)
        Me.FRM_2.PerformLayout()
        Me.FRM_1.ResumeLayout(False)
        Me.FRM_1.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
