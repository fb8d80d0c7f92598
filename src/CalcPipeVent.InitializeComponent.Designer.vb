Partial Class CalcPipeVent
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcPipeVent))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_PLOT = New System.Windows.Forms.Button()
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CK_POUT = New System.Windows.Forms.CheckBox()
        Me.DAT_POUT = New System.Windows.Forms.TextBox()
        Me.DAT_DVOL = New System.Windows.Forms.TextBox()
        Me.DAT_VOLF = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_VOLUS = New System.Windows.Forms.ComboBox()
        Me.DAT_VOLIN = New System.Windows.Forms.TextBox()
        Me.DAT_N = New System.Windows.Forms.TextBox()
        Me.COMP_VENT = New System.Windows.Forms.ListBox()
        Me.CMD_ADD2 = New System.Windows.Forms.Button()
        Me.CMD_DEL2 = New System.Windows.Forms.Button()
        Me.CMD_INS2 = New System.Windows.Forms.Button()
        Me.CMD_CLR2 = New System.Windows.Forms.Button()
        Me.DAT_LST_EQ = New System.Windows.Forms.ComboBox()
        Me.DAT_TIME = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_TIMEUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_EUS = New System.Windows.Forms.ComboBox()
        Me.DAT_E = New System.Windows.Forms.TextBox()
        Me.CK_PF = New System.Windows.Forms.CheckBox()
        Me.DAT_PF = New System.Windows.Forms.TextBox()
        Me.DAT_PIN = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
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
        Me.CMD_BASE = New System.Windows.Forms.Button()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.FRM_DATA = New System.Windows.Forms.GroupBox()
        Me.UNITS_POUT = New System.Windows.Forms.Label()
        Me.UNITS_PF = New System.Windows.Forms.Label()
        Me.LBL_PF = New System.Windows.Forms.Label()
        Me.LBL_POUT = New System.Windows.Forms.Label()
        Me.LBL_DVOL = New System.Windows.Forms.Label()
        Me.UNITS_DVOL = New System.Windows.Forms.Label()
        Me.LBL_VOLF = New System.Windows.Forms.Label()
        Me.UNITS_VOLF = New System.Windows.Forms.Label()
        Me.LBL_VOLIN = New System.Windows.Forms.Label()
        Me.LBL_CALC = New System.Windows.Forms.Label()
        Me.LBL_N = New System.Windows.Forms.Label()
        Me.LBL_PIN = New System.Windows.Forms.Label()
        Me.LBL_EQ = New System.Windows.Forms.Label()
        Me.LBL_E = New System.Windows.Forms.Label()
        Me.LBL_VENT = New System.Windows.Forms.Label()
        Me.LBL_COND = New System.Windows.Forms.Label()
        Me.LBL_Z = New System.Windows.Forms.Label()
        Me.LBL_T = New System.Windows.Forms.Label()
        Me.LBL_SEG = New System.Windows.Forms.Label()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRM_DATA.SuspendLayout()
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
        Me.CMD_PLOT.Location = New System.Drawing.Point(156, 344)
        Me.CMD_PLOT.Name = "CMD_PLOT"
        Me.CMD_PLOT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PLOT.Size = New System.Drawing.Size(144, 25)
        Me.CMD_PLOT.TabIndex = 28
        Me.CMD_PLOT.Text = "Plot Res&ults"
        Me.TT.SetToolTip(Me.CMD_PLOT, "Click To View A Plot Of The Results")
        Me.CMD_PLOT.UseVisualStyleBackColor = False
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(600, 344)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(144, 25)
        Me.CMD_HELP.TabIndex = 31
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
        Me.CMD_CLEAR.Location = New System.Drawing.Point(452, 344)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(144, 25)
        Me.CMD_CLEAR.TabIndex = 30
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 372)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(174, 25)
        Me.CMD_CANCEL.TabIndex = 33
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'CK_POUT
        '
        Me.CK_POUT.BackColor = System.Drawing.SystemColors.Control
        Me.CK_POUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_POUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_POUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_POUT.Location = New System.Drawing.Point(712, 36)
        Me.CK_POUT.Name = "CK_POUT"
        Me.CK_POUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_POUT.Size = New System.Drawing.Size(165, 17)
        Me.CK_POUT.TabIndex = 14
        Me.CK_POUT.Text = "Atmospheric Pressure"
        Me.TT.SetToolTip(Me.CK_POUT, "Select To Set The Outlet Pressure Equal To The Atmospheric Pressure")
        Me.CK_POUT.UseVisualStyleBackColor = False
        '
        'DAT_POUT
        '
        Me.DAT_POUT.AcceptsReturn = True
        Me.DAT_POUT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_POUT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_POUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_POUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_POUT.Location = New System.Drawing.Point(712, 56)
        Me.DAT_POUT.MaxLength = 0
        Me.DAT_POUT.Multiline = True
        Me.DAT_POUT.Name = "DAT_POUT"
        Me.DAT_POUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_POUT.Size = New System.Drawing.Size(57, 22)
        Me.DAT_POUT.TabIndex = 15
        Me.TT.SetToolTip(Me.DAT_POUT, "Type A Value")
        '
        'DAT_DVOL
        '
        Me.DAT_DVOL.AcceptsReturn = True
        Me.DAT_DVOL.BackColor = System.Drawing.Color.Yellow
        Me.DAT_DVOL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DVOL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DVOL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DVOL.Location = New System.Drawing.Point(436, 288)
        Me.DAT_DVOL.MaxLength = 0
        Me.DAT_DVOL.Multiline = True
        Me.DAT_DVOL.Name = "DAT_DVOL"
        Me.DAT_DVOL.ReadOnly = True
        Me.DAT_DVOL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DVOL.Size = New System.Drawing.Size(81, 22)
        Me.DAT_DVOL.TabIndex = 49
        Me.DAT_DVOL.TabStop = False
        Me.TT.SetToolTip(Me.DAT_DVOL, "Calculated Value")
        '
        'DAT_VOLF
        '
        Me.DAT_VOLF.AcceptsReturn = True
        Me.DAT_VOLF.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VOLF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VOLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VOLF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VOLF.Location = New System.Drawing.Point(436, 264)
        Me.DAT_VOLF.MaxLength = 0
        Me.DAT_VOLF.Multiline = True
        Me.DAT_VOLF.Name = "DAT_VOLF"
        Me.DAT_VOLF.ReadOnly = True
        Me.DAT_VOLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VOLF.Size = New System.Drawing.Size(81, 22)
        Me.DAT_VOLF.TabIndex = 46
        Me.DAT_VOLF.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VOLF, "Calculated Value")
        '
        'UNIT_LST_VOLUS
        '
        Me.UNIT_LST_VOLUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VOLUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VOLUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VOLUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VOLUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VOLUS.Location = New System.Drawing.Point(520, 240)
        Me.UNIT_LST_VOLUS.Name = "UNIT_LST_VOLUS"
        Me.UNIT_LST_VOLUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VOLUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_VOLUS.TabIndex = 44
        Me.TT.SetToolTip(Me.UNIT_LST_VOLUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_VOLIN
        '
        Me.DAT_VOLIN.AcceptsReturn = True
        Me.DAT_VOLIN.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VOLIN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VOLIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VOLIN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VOLIN.Location = New System.Drawing.Point(436, 240)
        Me.DAT_VOLIN.MaxLength = 0
        Me.DAT_VOLIN.Multiline = True
        Me.DAT_VOLIN.Name = "DAT_VOLIN"
        Me.DAT_VOLIN.ReadOnly = True
        Me.DAT_VOLIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VOLIN.Size = New System.Drawing.Size(81, 22)
        Me.DAT_VOLIN.TabIndex = 43
        Me.DAT_VOLIN.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VOLIN, "Calculated Value")
        '
        'DAT_N
        '
        Me.DAT_N.AcceptsReturn = True
        Me.DAT_N.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_N.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_N.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_N.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_N.Location = New System.Drawing.Point(712, 128)
        Me.DAT_N.MaxLength = 0
        Me.DAT_N.Multiline = True
        Me.DAT_N.Name = "DAT_N"
        Me.DAT_N.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_N.Size = New System.Drawing.Size(57, 22)
        Me.DAT_N.TabIndex = 23
        Me.TT.SetToolTip(Me.DAT_N, "Type A Value")
        '
        'COMP_VENT
        '
        Me.COMP_VENT.BackColor = System.Drawing.SystemColors.Window
        Me.COMP_VENT.Cursor = System.Windows.Forms.Cursors.Default
        Me.COMP_VENT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMP_VENT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.COMP_VENT.ItemHeight = 14
        Me.COMP_VENT.Location = New System.Drawing.Point(320, 36)
        Me.COMP_VENT.Name = "COMP_VENT"
        Me.COMP_VENT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.COMP_VENT.Size = New System.Drawing.Size(269, 60)
        Me.COMP_VENT.TabIndex = 8
        Me.TT.SetToolTip(Me.COMP_VENT, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        '
        'CMD_ADD2
        '
        Me.CMD_ADD2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_ADD2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ADD2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ADD2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ADD2.Location = New System.Drawing.Point(320, 107)
        Me.CMD_ADD2.Name = "CMD_ADD2"
        Me.CMD_ADD2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ADD2.Size = New System.Drawing.Size(135, 25)
        Me.CMD_ADD2.TabIndex = 9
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
        Me.CMD_DEL2.Location = New System.Drawing.Point(455, 107)
        Me.CMD_DEL2.Name = "CMD_DEL2"
        Me.CMD_DEL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_DEL2.Size = New System.Drawing.Size(135, 25)
        Me.CMD_DEL2.TabIndex = 10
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
        Me.CMD_INS2.Location = New System.Drawing.Point(320, 135)
        Me.CMD_INS2.Name = "CMD_INS2"
        Me.CMD_INS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INS2.Size = New System.Drawing.Size(135, 25)
        Me.CMD_INS2.TabIndex = 11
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
        Me.CMD_CLR2.Location = New System.Drawing.Point(455, 135)
        Me.CMD_CLR2.Name = "CMD_CLR2"
        Me.CMD_CLR2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLR2.Size = New System.Drawing.Size(135, 25)
        Me.CMD_CLR2.TabIndex = 12
        Me.CMD_CLR2.Text = "Clear"
        Me.TT.SetToolTip(Me.CMD_CLR2, "Click To Clear The List")
        Me.CMD_CLR2.UseVisualStyleBackColor = False
        '
        'DAT_LST_EQ
        '
        Me.DAT_LST_EQ.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_EQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_EQ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DAT_LST_EQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_EQ.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_EQ.Location = New System.Drawing.Point(712, 104)
        Me.DAT_LST_EQ.Name = "DAT_LST_EQ"
        Me.DAT_LST_EQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_EQ.Size = New System.Drawing.Size(153, 22)
        Me.DAT_LST_EQ.TabIndex = 21
        Me.TT.SetToolTip(Me.DAT_LST_EQ, "Select An Item From The List")
        '
        'DAT_TIME
        '
        Me.DAT_TIME.AcceptsReturn = True
        Me.DAT_TIME.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TIME.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TIME.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TIME.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TIME.Location = New System.Drawing.Point(556, 184)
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
        Me.UNIT_LST_TIMEUS.Location = New System.Drawing.Point(640, 184)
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
        Me.UNIT_LST_EUS.Location = New System.Drawing.Point(772, 80)
        Me.UNIT_LST_EUS.Name = "UNIT_LST_EUS"
        Me.UNIT_LST_EUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_EUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_EUS.TabIndex = 19
        Me.TT.SetToolTip(Me.UNIT_LST_EUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_E
        '
        Me.DAT_E.AcceptsReturn = True
        Me.DAT_E.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_E.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_E.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_E.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_E.Location = New System.Drawing.Point(712, 80)
        Me.DAT_E.MaxLength = 0
        Me.DAT_E.Multiline = True
        Me.DAT_E.Name = "DAT_E"
        Me.DAT_E.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_E.Size = New System.Drawing.Size(57, 22)
        Me.DAT_E.TabIndex = 18
        Me.TT.SetToolTip(Me.DAT_E, "Type A Value")
        '
        'CK_PF
        '
        Me.CK_PF.AutoSize = True
        Me.CK_PF.BackColor = System.Drawing.SystemColors.Control
        Me.CK_PF.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_PF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_PF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_PF.Location = New System.Drawing.Point(116, 224)
        Me.CK_PF.Name = "CK_PF"
        Me.CK_PF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_PF.Size = New System.Drawing.Size(134, 18)
        Me.CK_PF.TabIndex = 31
        Me.CK_PF.Text = "Atmospheric Pressure"
        Me.TT.SetToolTip(Me.CK_PF, "Select To Set The Final Pressure Equal To The Atmospheric Pressure")
        Me.CK_PF.UseVisualStyleBackColor = False
        '
        'DAT_PF
        '
        Me.DAT_PF.AcceptsReturn = True
        Me.DAT_PF.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PF.Location = New System.Drawing.Point(116, 244)
        Me.DAT_PF.MaxLength = 0
        Me.DAT_PF.Multiline = True
        Me.DAT_PF.Name = "DAT_PF"
        Me.DAT_PF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PF.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PF.TabIndex = 29
        Me.TT.SetToolTip(Me.DAT_PF, "Type A Value")
        '
        'DAT_PIN
        '
        Me.DAT_PIN.AcceptsReturn = True
        Me.DAT_PIN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PIN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PIN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PIN.Location = New System.Drawing.Point(116, 196)
        Me.DAT_PIN.MaxLength = 0
        Me.DAT_PIN.Multiline = True
        Me.DAT_PIN.Name = "DAT_PIN"
        Me.DAT_PIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PIN.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PIN.TabIndex = 26
        Me.TT.SetToolTip(Me.DAT_PIN, "Type A Value")
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(200, 196)
        Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
        Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_PUS.Sorted = True
        Me.UNIT_LST_PUS.TabIndex = 27
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_ZUS
        '
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(200, 268)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_ZUS.TabIndex = 34
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_Z
        '
        Me.DAT_Z.AcceptsReturn = True
        Me.DAT_Z.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z.Location = New System.Drawing.Point(116, 268)
        Me.DAT_Z.MaxLength = 0
        Me.DAT_Z.Multiline = True
        Me.DAT_Z.Name = "DAT_Z"
        Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Z.TabIndex = 33
        Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
        '
        'DAT_T
        '
        Me.DAT_T.AcceptsReturn = True
        Me.DAT_T.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_T.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T.Location = New System.Drawing.Point(116, 292)
        Me.DAT_T.MaxLength = 0
        Me.DAT_T.Multiline = True
        Me.DAT_T.Name = "DAT_T"
        Me.DAT_T.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T.Size = New System.Drawing.Size(81, 22)
        Me.DAT_T.TabIndex = 36
        Me.TT.SetToolTip(Me.DAT_T, "Type A Value")
        '
        'UNIT_LST_TUS
        '
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(200, 292)
        Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
        Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_TUS.TabIndex = 37
        Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
        '
        'CMD_CLR1
        '
        Me.CMD_CLR1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLR1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLR1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLR1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLR1.Location = New System.Drawing.Point(159, 135)
        Me.CMD_CLR1.Name = "CMD_CLR1"
        Me.CMD_CLR1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLR1.Size = New System.Drawing.Size(135, 25)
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
        Me.CMD_INS1.Size = New System.Drawing.Size(135, 25)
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
        Me.CMD_DEL1.Location = New System.Drawing.Point(159, 107)
        Me.CMD_DEL1.Name = "CMD_DEL1"
        Me.CMD_DEL1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_DEL1.Size = New System.Drawing.Size(135, 25)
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
        Me.CMD_ADD1.Size = New System.Drawing.Size(135, 25)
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
        Me.CALC_LBL_TIME.Location = New System.Drawing.Point(320, 188)
        Me.CALC_LBL_TIME.Name = "CALC_LBL_TIME"
        Me.CALC_LBL_TIME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_TIME.Size = New System.Drawing.Size(198, 14)
        Me.CALC_LBL_TIME.TabIndex = 38
        Me.CALC_LBL_TIME.Tag = "8"
        Me.CALC_LBL_TIME.Text = "Elapsed Time To Vent To Final Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_TIME, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_PF
        '
        Me.CALC_LBL_PF.AutoSize = True
        Me.CALC_LBL_PF.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_PF.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_PF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_PF.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_PF.Location = New System.Drawing.Point(20, 224)
        Me.CALC_LBL_PF.Name = "CALC_LBL_PF"
        Me.CALC_LBL_PF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_PF.Size = New System.Drawing.Size(79, 14)
        Me.CALC_LBL_PF.TabIndex = 43
        Me.CALC_LBL_PF.Tag = "5"
        Me.CALC_LBL_PF.Text = "Final Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_PF, "Click To Indicate As Calculated Item")
        '
        'CMD_NOTE
        '
        Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NOTE.Location = New System.Drawing.Point(748, 344)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(145, 25)
        Me.CMD_NOTE.TabIndex = 32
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
        Me.CMD_OPEN.Location = New System.Drawing.Point(186, 372)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(174, 25)
        Me.CMD_OPEN.TabIndex = 34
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
        Me.CMD_BASE.Location = New System.Drawing.Point(304, 344)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(144, 25)
        Me.CMD_BASE.TabIndex = 29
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
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 344)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(144, 25)
        Me.CMD_CALC.TabIndex = 27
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(542, 372)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(174, 25)
        Me.CMD_PRINT.TabIndex = 36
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(364, 372)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(174, 25)
        Me.CMD_SAVE.TabIndex = 35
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(720, 372)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(144, 25)
        Me.CMD_CLOSE.TabIndex = 37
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
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(868, 372)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 51
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1, Me.LN_4, Me.LN_3, Me.LN_1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(885, 320)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LineShape1.Enabled = False
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 304
        Me.LineShape1.X2 = 304
        Me.LineShape1.Y1 = 7
        Me.LineShape1.Y2 = 149
        '
        'LN_4
        '
        Me.LN_4.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_4.Enabled = False
        Me.LN_4.Name = "LN_4"
        Me.LN_4.X1 = 12
        Me.LN_4.X2 = 870
        Me.LN_4.Y1 = 159
        Me.LN_4.Y2 = 159
        '
        'LN_3
        '
        Me.LN_3.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_3.Enabled = False
        Me.LN_3.Name = "LN_3"
        Me.LN_3.X1 = 314
        Me.LN_3.X2 = 870
        Me.LN_3.Y1 = 203
        Me.LN_3.Y2 = 203
        '
        'LN_1
        '
        Me.LN_1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_1.Enabled = False
        Me.LN_1.Name = "LN_1"
        Me.LN_1.X1 = 304
        Me.LN_1.X2 = 304
        Me.LN_1.Y1 = 169
        Me.LN_1.Y2 = 306
        '
        'FRM_DATA
        '
        Me.FRM_DATA.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_DATA.Controls.Add(Me.CK_POUT)
        Me.FRM_DATA.Controls.Add(Me.DAT_POUT)
        Me.FRM_DATA.Controls.Add(Me.DAT_DVOL)
        Me.FRM_DATA.Controls.Add(Me.DAT_VOLF)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_VOLUS)
        Me.FRM_DATA.Controls.Add(Me.DAT_VOLIN)
        Me.FRM_DATA.Controls.Add(Me.DAT_N)
        Me.FRM_DATA.Controls.Add(Me.COMP_VENT)
        Me.FRM_DATA.Controls.Add(Me.CMD_ADD2)
        Me.FRM_DATA.Controls.Add(Me.CMD_DEL2)
        Me.FRM_DATA.Controls.Add(Me.CMD_INS2)
        Me.FRM_DATA.Controls.Add(Me.CMD_CLR2)
        Me.FRM_DATA.Controls.Add(Me.DAT_LST_EQ)
        Me.FRM_DATA.Controls.Add(Me.DAT_TIME)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_TIMEUS)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_EUS)
        Me.FRM_DATA.Controls.Add(Me.DAT_E)
        Me.FRM_DATA.Controls.Add(Me.CK_PF)
        Me.FRM_DATA.Controls.Add(Me.DAT_PF)
        Me.FRM_DATA.Controls.Add(Me.DAT_PIN)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_DATA.Controls.Add(Me.DAT_Z)
        Me.FRM_DATA.Controls.Add(Me.DAT_T)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_DATA.Controls.Add(Me.CMD_CLR1)
        Me.FRM_DATA.Controls.Add(Me.CMD_INS1)
        Me.FRM_DATA.Controls.Add(Me.CMD_DEL1)
        Me.FRM_DATA.Controls.Add(Me.CMD_ADD1)
        Me.FRM_DATA.Controls.Add(Me.COMP_PIPE)
        Me.FRM_DATA.Controls.Add(Me.UNITS_POUT)
        Me.FRM_DATA.Controls.Add(Me.UNITS_PF)
        Me.FRM_DATA.Controls.Add(Me.LBL_PF)
        Me.FRM_DATA.Controls.Add(Me.LBL_POUT)
        Me.FRM_DATA.Controls.Add(Me.LBL_DVOL)
        Me.FRM_DATA.Controls.Add(Me.UNITS_DVOL)
        Me.FRM_DATA.Controls.Add(Me.LBL_VOLF)
        Me.FRM_DATA.Controls.Add(Me.UNITS_VOLF)
        Me.FRM_DATA.Controls.Add(Me.LBL_VOLIN)
        Me.FRM_DATA.Controls.Add(Me.LBL_CALC)
        Me.FRM_DATA.Controls.Add(Me.LBL_N)
        Me.FRM_DATA.Controls.Add(Me.LBL_PIN)
        Me.FRM_DATA.Controls.Add(Me.LBL_EQ)
        Me.FRM_DATA.Controls.Add(Me.LBL_E)
        Me.FRM_DATA.Controls.Add(Me.LBL_VENT)
        Me.FRM_DATA.Controls.Add(Me.CALC_LBL_TIME)
        Me.FRM_DATA.Controls.Add(Me.CALC_LBL_PF)
        Me.FRM_DATA.Controls.Add(Me.LBL_COND)
        Me.FRM_DATA.Controls.Add(Me.LBL_Z)
        Me.FRM_DATA.Controls.Add(Me.LBL_T)
        Me.FRM_DATA.Controls.Add(Me.LBL_SEG)
        Me.FRM_DATA.Controls.Add(Me.ShapeContainer1)
        Me.FRM_DATA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_DATA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_DATA.Location = New System.Drawing.Point(8, 4)
        Me.FRM_DATA.Name = "FRM_DATA"
        Me.FRM_DATA.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_DATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_DATA.Size = New System.Drawing.Size(885, 333)
        Me.FRM_DATA.TabIndex = 0
        Me.FRM_DATA.TabStop = False
        Me.FRM_DATA.Text = "Pipe Data..."
        '
        'UNITS_POUT
        '
        Me.UNITS_POUT.AutoSize = True
        Me.UNITS_POUT.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_POUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_POUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_POUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_POUT.Location = New System.Drawing.Point(776, 60)
        Me.UNITS_POUT.Name = "UNITS_POUT"
        Me.UNITS_POUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_POUT.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_POUT.TabIndex = 16
        Me.UNITS_POUT.Text = "UNITS"
        '
        'UNITS_PF
        '
        Me.UNITS_PF.AutoSize = True
        Me.UNITS_PF.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_PF.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_PF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_PF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_PF.Location = New System.Drawing.Point(204, 248)
        Me.UNITS_PF.Name = "UNITS_PF"
        Me.UNITS_PF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_PF.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_PF.TabIndex = 30
        Me.UNITS_PF.Text = "UNITS"
        '
        'LBL_PF
        '
        Me.LBL_PF.AutoSize = True
        Me.LBL_PF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PF.Location = New System.Drawing.Point(24, 224)
        Me.LBL_PF.Name = "LBL_PF"
        Me.LBL_PF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PF.Size = New System.Drawing.Size(79, 14)
        Me.LBL_PF.TabIndex = 28
        Me.LBL_PF.Text = "Final Pressure:"
        Me.LBL_PF.Visible = False
        '
        'LBL_POUT
        '
        Me.LBL_POUT.AutoSize = True
        Me.LBL_POUT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_POUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_POUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_POUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_POUT.Location = New System.Drawing.Point(608, 36)
        Me.LBL_POUT.Name = "LBL_POUT"
        Me.LBL_POUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_POUT.Size = New System.Drawing.Size(85, 14)
        Me.LBL_POUT.TabIndex = 13
        Me.LBL_POUT.Text = "Outlet Pressure:"
        '
        'LBL_DVOL
        '
        Me.LBL_DVOL.AutoSize = True
        Me.LBL_DVOL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DVOL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DVOL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DVOL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DVOL.Location = New System.Drawing.Point(320, 292)
        Me.LBL_DVOL.Name = "LBL_DVOL"
        Me.LBL_DVOL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DVOL.Size = New System.Drawing.Size(96, 14)
        Me.LBL_DVOL.TabIndex = 48
        Me.LBL_DVOL.Text = "Change In Volume:"
        '
        'UNITS_DVOL
        '
        Me.UNITS_DVOL.AutoSize = True
        Me.UNITS_DVOL.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_DVOL.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_DVOL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_DVOL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_DVOL.Location = New System.Drawing.Point(524, 292)
        Me.UNITS_DVOL.Name = "UNITS_DVOL"
        Me.UNITS_DVOL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_DVOL.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_DVOL.TabIndex = 50
        Me.UNITS_DVOL.Text = "UNITS"
        '
        'LBL_VOLF
        '
        Me.LBL_VOLF.AutoSize = True
        Me.LBL_VOLF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VOLF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VOLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VOLF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VOLF.Location = New System.Drawing.Point(320, 268)
        Me.LBL_VOLF.Name = "LBL_VOLF"
        Me.LBL_VOLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VOLF.Size = New System.Drawing.Size(70, 14)
        Me.LBL_VOLF.TabIndex = 45
        Me.LBL_VOLF.Text = "Final Volume:"
        '
        'UNITS_VOLF
        '
        Me.UNITS_VOLF.AutoSize = True
        Me.UNITS_VOLF.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_VOLF.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_VOLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_VOLF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_VOLF.Location = New System.Drawing.Point(524, 268)
        Me.UNITS_VOLF.Name = "UNITS_VOLF"
        Me.UNITS_VOLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_VOLF.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_VOLF.TabIndex = 47
        Me.UNITS_VOLF.Text = "UNITS"
        '
        'LBL_VOLIN
        '
        Me.LBL_VOLIN.AutoSize = True
        Me.LBL_VOLIN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VOLIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VOLIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VOLIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VOLIN.Location = New System.Drawing.Point(320, 244)
        Me.LBL_VOLIN.Name = "LBL_VOLIN"
        Me.LBL_VOLIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VOLIN.Size = New System.Drawing.Size(71, 14)
        Me.LBL_VOLIN.TabIndex = 42
        Me.LBL_VOLIN.Text = "Initial Volume:"
        '
        'LBL_CALC
        '
        Me.LBL_CALC.AutoSize = True
        Me.LBL_CALC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC.Location = New System.Drawing.Point(312, 224)
        Me.LBL_CALC.Name = "LBL_CALC"
        Me.LBL_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC.Size = New System.Drawing.Size(102, 14)
        Me.LBL_CALC.TabIndex = 41
        Me.LBL_CALC.Text = "Calculated Values..."
        '
        'LBL_N
        '
        Me.LBL_N.AutoSize = True
        Me.LBL_N.BackColor = System.Drawing.Color.Transparent
        Me.LBL_N.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_N.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_N.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_N.Location = New System.Drawing.Point(608, 132)
        Me.LBL_N.Name = "LBL_N"
        Me.LBL_N.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_N.Size = New System.Drawing.Size(93, 14)
        Me.LBL_N.TabIndex = 22
        Me.LBL_N.Text = "Number Of Vents:"
        '
        'LBL_PIN
        '
        Me.LBL_PIN.AutoSize = True
        Me.LBL_PIN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PIN.Location = New System.Drawing.Point(24, 200)
        Me.LBL_PIN.Name = "LBL_PIN"
        Me.LBL_PIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PIN.Size = New System.Drawing.Size(80, 14)
        Me.LBL_PIN.TabIndex = 25
        Me.LBL_PIN.Text = "Initial Pressure:"
        '
        'LBL_EQ
        '
        Me.LBL_EQ.AutoSize = True
        Me.LBL_EQ.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EQ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EQ.Location = New System.Drawing.Point(608, 108)
        Me.LBL_EQ.Name = "LBL_EQ"
        Me.LBL_EQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EQ.Size = New System.Drawing.Size(76, 14)
        Me.LBL_EQ.TabIndex = 20
        Me.LBL_EQ.Text = "Vent Equation:"
        '
        'LBL_E
        '
        Me.LBL_E.AutoSize = True
        Me.LBL_E.BackColor = System.Drawing.Color.Transparent
        Me.LBL_E.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_E.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_E.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_E.Location = New System.Drawing.Point(608, 84)
        Me.LBL_E.Name = "LBL_E"
        Me.LBL_E.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_E.Size = New System.Drawing.Size(83, 14)
        Me.LBL_E.TabIndex = 17
        Me.LBL_E.Text = "Vent Efficiency:"
        '
        'LBL_VENT
        '
        Me.LBL_VENT.AutoSize = True
        Me.LBL_VENT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VENT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VENT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VENT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VENT.Location = New System.Drawing.Point(312, 20)
        Me.LBL_VENT.Name = "LBL_VENT"
        Me.LBL_VENT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VENT.Size = New System.Drawing.Size(95, 14)
        Me.LBL_VENT.TabIndex = 7
        Me.LBL_VENT.Text = "Vent Connection..."
        '
        'LBL_COND
        '
        Me.LBL_COND.AutoSize = True
        Me.LBL_COND.BackColor = System.Drawing.Color.Transparent
        Me.LBL_COND.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_COND.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COND.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_COND.Location = New System.Drawing.Point(16, 180)
        Me.LBL_COND.Name = "LBL_COND"
        Me.LBL_COND.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_COND.Size = New System.Drawing.Size(66, 14)
        Me.LBL_COND.TabIndex = 24
        Me.LBL_COND.Text = "Conditions..."
        '
        'LBL_Z
        '
        Me.LBL_Z.AutoSize = True
        Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z.Location = New System.Drawing.Point(24, 272)
        Me.LBL_Z.Name = "LBL_Z"
        Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
        Me.LBL_Z.TabIndex = 32
        Me.LBL_Z.Text = "Elevation:"
        '
        'LBL_T
        '
        Me.LBL_T.AutoSize = True
        Me.LBL_T.BackColor = System.Drawing.Color.Transparent
        Me.LBL_T.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_T.Location = New System.Drawing.Point(24, 296)
        Me.LBL_T.Name = "LBL_T"
        Me.LBL_T.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_T.Size = New System.Drawing.Size(70, 14)
        Me.LBL_T.TabIndex = 35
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
        Me.LBL_SEG.Size = New System.Drawing.Size(131, 14)
        Me.LBL_SEG.TabIndex = 1
        Me.LBL_SEG.Text = "Segments To Be Vented..."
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
        'CalcPipeVent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(901, 416)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_PLOT)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.FRM_DATA)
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
        Me.Name = "CalcPipeVent"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Pipe Vent Time..."
        Me.FRM_DATA.ResumeLayout(False)
        Me.FRM_DATA.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
