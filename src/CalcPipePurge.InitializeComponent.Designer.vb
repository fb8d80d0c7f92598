Partial Class CalcPipePurge
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcPipePurge))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.LST_METHOD = New System.Windows.Forms.ComboBox()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.DAT_EVENT = New System.Windows.Forms.TextBox()
        Me.DAT_VEL = New System.Windows.Forms.TextBox()
        Me.DAT_PSUP = New System.Windows.Forms.TextBox()
        Me.DAT_VSF = New System.Windows.Forms.TextBox()
        Me.DAT_CALC = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_TIMEUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_VELUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_QUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_LUS = New System.Windows.Forms.ComboBox()
        Me.DAT_SLUG = New System.Windows.Forms.TextBox()
        Me.DAT_DEFF = New System.Windows.Forms.TextBox()
        Me.DAT_TIME = New System.Windows.Forms.TextBox()
        Me.DAT_VOLEX = New System.Windows.Forms.TextBox()
        Me.OPT_TIME = New System.Windows.Forms.RadioButton()
        Me.OPT_VOLEX = New System.Windows.Forms.RadioButton()
        Me.OPT_NP = New System.Windows.Forms.RadioButton()
        Me.OPT_AIRP = New System.Windows.Forms.RadioButton()
        Me.OPT_GASP = New System.Windows.Forms.RadioButton()
        Me.OPT_NI = New System.Windows.Forms.RadioButton()
        Me.OPT_GASI = New System.Windows.Forms.RadioButton()
        Me.OPT_AIRI = New System.Windows.Forms.RadioButton()
        Me.CK_ATMOP = New System.Windows.Forms.CheckBox()
        Me.DAT_POUT = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_VOLUS = New System.Windows.Forms.ComboBox()
        Me.DAT_NUM = New System.Windows.Forms.TextBox()
        Me.COMP_VENT = New System.Windows.Forms.ListBox()
        Me.CMD_ADD2 = New System.Windows.Forms.Button()
        Me.CMD_DEL2 = New System.Windows.Forms.Button()
        Me.CMD_INS2 = New System.Windows.Forms.Button()
        Me.CMD_CLR2 = New System.Windows.Forms.Button()
        Me.LST_EQ = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_EUS = New System.Windows.Forms.ComboBox()
        Me.DAT_EPIPE = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
        Me.DAT_Z = New System.Windows.Forms.TextBox()
        Me.DAT_T = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox()
        Me.CMD_CLR1 = New System.Windows.Forms.Button()
        Me.CMD_INS1 = New System.Windows.Forms.Button()
        Me.CMD_DEL1 = New System.Windows.Forms.Button()
        Me.CMD_ADD1 = New System.Windows.Forms.Button()
        Me.COMP_SEG = New System.Windows.Forms.ListBox()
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
        Me.LN_5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.FRM_1 = New System.Windows.Forms.GroupBox()
        Me.FRM_2 = New System.Windows.Forms.GroupBox()
        Me.FRM_3 = New System.Windows.Forms.GroupBox()
        Me.UNITS_PER1 = New System.Windows.Forms.Label()
        Me.FRM_5 = New System.Windows.Forms.GroupBox()
        Me.FRM_4 = New System.Windows.Forms.GroupBox()
        Me.LBL_CALC2 = New System.Windows.Forms.Label()
        Me.UNITS_VEFF = New System.Windows.Forms.Label()
        Me.LBL_VEFF = New System.Windows.Forms.Label()
        Me.LBL_VEL = New System.Windows.Forms.Label()
        Me.UNITS_VEL = New System.Windows.Forms.Label()
        Me.UNITS_SUPP = New System.Windows.Forms.Label()
        Me.LBL_SUPP = New System.Windows.Forms.Label()
        Me.LBL_VSF = New System.Windows.Forms.Label()
        Me.LBL_TIMEUS = New System.Windows.Forms.Label()
        Me.LBL_VELUS = New System.Windows.Forms.Label()
        Me.LBL_QUS = New System.Windows.Forms.Label()
        Me.UNITS_PER2 = New System.Windows.Forms.Label()
        Me.LBL_SLUG = New System.Windows.Forms.Label()
        Me.LBL_DEFF = New System.Windows.Forms.Label()
        Me.LBL_OUTP = New System.Windows.Forms.Label()
        Me.LBL_VOLUS = New System.Windows.Forms.Label()
        Me.LBL_CALC1 = New System.Windows.Forms.Label()
        Me.LBL_NUM = New System.Windows.Forms.Label()
        Me.LBL_EQ = New System.Windows.Forms.Label()
        Me.LBL_PEFF = New System.Windows.Forms.Label()
        Me.LBL_VENT = New System.Windows.Forms.Label()
        Me.LBL_COND = New System.Windows.Forms.Label()
        Me.LBL_Z = New System.Windows.Forms.Label()
        Me.LBL_T = New System.Windows.Forms.Label()
        Me.LBL_SEG = New System.Windows.Forms.Label()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRM_1.SuspendLayout()
        Me.FRM_2.SuspendLayout()
        Me.FRM_3.SuspendLayout()
        Me.FRM_5.SuspendLayout()
        Me.FRM_4.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(542, 552)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(174, 25)
        Me.CMD_HELP.TabIndex = 47
        Me.CMD_HELP.Text = "&Help"
        Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
        Me.CMD_HELP.UseVisualStyleBackColor = False
        '
        'LST_METHOD
        '
        Me.LST_METHOD.BackColor = System.Drawing.SystemColors.Window
        Me.LST_METHOD.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_METHOD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_METHOD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_METHOD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_METHOD.Location = New System.Drawing.Point(16, 20)
        Me.LST_METHOD.Name = "LST_METHOD"
        Me.LST_METHOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_METHOD.Size = New System.Drawing.Size(853, 22)
        Me.LST_METHOD.TabIndex = 0
        Me.TT.SetToolTip(Me.LST_METHOD, "Select An Item From The List")
        '
        'CMD_CLEAR
        '
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(364, 552)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(174, 25)
        Me.CMD_CLEAR.TabIndex = 46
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 580)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(174, 25)
        Me.CMD_CANCEL.TabIndex = 49
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'DAT_EVENT
        '
        Me.DAT_EVENT.AcceptsReturn = True
        Me.DAT_EVENT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_EVENT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_EVENT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_EVENT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_EVENT.Location = New System.Drawing.Point(716, 104)
        Me.DAT_EVENT.MaxLength = 0
        Me.DAT_EVENT.Multiline = True
        Me.DAT_EVENT.Name = "DAT_EVENT"
        Me.DAT_EVENT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_EVENT.Size = New System.Drawing.Size(57, 22)
        Me.DAT_EVENT.TabIndex = 21
        Me.TT.SetToolTip(Me.DAT_EVENT, "Type A Value")
        '
        'DAT_VEL
        '
        Me.DAT_VEL.AcceptsReturn = True
        Me.DAT_VEL.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_VEL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VEL.Enabled = False
        Me.DAT_VEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VEL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VEL.Location = New System.Drawing.Point(128, 308)
        Me.DAT_VEL.MaxLength = 0
        Me.DAT_VEL.Multiline = True
        Me.DAT_VEL.Name = "DAT_VEL"
        Me.DAT_VEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VEL.Size = New System.Drawing.Size(81, 22)
        Me.DAT_VEL.TabIndex = 41
        Me.TT.SetToolTip(Me.DAT_VEL, "Type A Value")
        '
        'DAT_PSUP
        '
        Me.DAT_PSUP.AcceptsReturn = True
        Me.DAT_PSUP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PSUP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PSUP.Enabled = False
        Me.DAT_PSUP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PSUP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PSUP.Location = New System.Drawing.Point(128, 284)
        Me.DAT_PSUP.MaxLength = 0
        Me.DAT_PSUP.Multiline = True
        Me.DAT_PSUP.Name = "DAT_PSUP"
        Me.DAT_PSUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PSUP.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PSUP.TabIndex = 38
        Me.TT.SetToolTip(Me.DAT_PSUP, "Type A Value")
        '
        'DAT_VSF
        '
        Me.DAT_VSF.AcceptsReturn = True
        Me.DAT_VSF.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_VSF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VSF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VSF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VSF.Location = New System.Drawing.Point(512, 288)
        Me.DAT_VSF.MaxLength = 0
        Me.DAT_VSF.Multiline = True
        Me.DAT_VSF.Name = "DAT_VSF"
        Me.DAT_VSF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VSF.Size = New System.Drawing.Size(81, 22)
        Me.DAT_VSF.TabIndex = 45
        Me.TT.SetToolTip(Me.DAT_VSF, "Type A Value")
        '
        'DAT_CALC
        '
        Me.DAT_CALC.AcceptsReturn = True
        Me.DAT_CALC.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CALC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CALC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CALC.Location = New System.Drawing.Point(292, 372)
        Me.DAT_CALC.MaxLength = 0
        Me.DAT_CALC.Multiline = True
        Me.DAT_CALC.Name = "DAT_CALC"
        Me.DAT_CALC.ReadOnly = True
        Me.DAT_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CALC.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DAT_CALC.Size = New System.Drawing.Size(577, 93)
        Me.DAT_CALC.TabIndex = 61
        Me.DAT_CALC.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CALC, "Calculation Values")
        '
        'UNIT_LST_TIMEUS
        '
        Me.UNIT_LST_TIMEUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TIMEUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TIMEUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TIMEUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TIMEUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TIMEUS.Location = New System.Drawing.Point(128, 444)
        Me.UNIT_LST_TIMEUS.Name = "UNIT_LST_TIMEUS"
        Me.UNIT_LST_TIMEUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TIMEUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_TIMEUS.TabIndex = 59
        Me.TT.SetToolTip(Me.UNIT_LST_TIMEUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_VELUS
        '
        Me.UNIT_LST_VELUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VELUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VELUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VELUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VELUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VELUS.Location = New System.Drawing.Point(128, 420)
        Me.UNIT_LST_VELUS.Name = "UNIT_LST_VELUS"
        Me.UNIT_LST_VELUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VELUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_VELUS.TabIndex = 57
        Me.TT.SetToolTip(Me.UNIT_LST_VELUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_QUS
        '
        Me.UNIT_LST_QUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_QUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_QUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_QUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_QUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_QUS.Location = New System.Drawing.Point(128, 396)
        Me.UNIT_LST_QUS.Name = "UNIT_LST_QUS"
        Me.UNIT_LST_QUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_QUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_QUS.TabIndex = 55
        Me.TT.SetToolTip(Me.UNIT_LST_QUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_LUS
        '
        Me.UNIT_LST_LUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_LUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_LUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_LUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_LUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_LUS.Location = New System.Drawing.Point(212, 260)
        Me.UNIT_LST_LUS.Name = "UNIT_LST_LUS"
        Me.UNIT_LST_LUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_LUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_LUS.TabIndex = 36
        Me.TT.SetToolTip(Me.UNIT_LST_LUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_SLUG
        '
        Me.DAT_SLUG.AcceptsReturn = True
        Me.DAT_SLUG.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_SLUG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SLUG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SLUG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SLUG.Location = New System.Drawing.Point(128, 260)
        Me.DAT_SLUG.MaxLength = 0
        Me.DAT_SLUG.Multiline = True
        Me.DAT_SLUG.Name = "DAT_SLUG"
        Me.DAT_SLUG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SLUG.Size = New System.Drawing.Size(81, 22)
        Me.DAT_SLUG.TabIndex = 35
        Me.TT.SetToolTip(Me.DAT_SLUG, "Type A Value")
        '
        'DAT_DEFF
        '
        Me.DAT_DEFF.AcceptsReturn = True
        Me.DAT_DEFF.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_DEFF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DEFF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DEFF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DEFF.Location = New System.Drawing.Point(512, 312)
        Me.DAT_DEFF.MaxLength = 0
        Me.DAT_DEFF.Multiline = True
        Me.DAT_DEFF.Name = "DAT_DEFF"
        Me.DAT_DEFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DEFF.Size = New System.Drawing.Size(81, 22)
        Me.DAT_DEFF.TabIndex = 47
        Me.TT.SetToolTip(Me.DAT_DEFF, "Type A Value")
        '
        'DAT_TIME
        '
        Me.DAT_TIME.AcceptsReturn = True
        Me.DAT_TIME.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TIME.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TIME.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TIME.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TIME.Location = New System.Drawing.Point(216, 44)
        Me.DAT_TIME.MaxLength = 0
        Me.DAT_TIME.Multiline = True
        Me.DAT_TIME.Name = "DAT_TIME"
        Me.DAT_TIME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TIME.Size = New System.Drawing.Size(45, 22)
        Me.DAT_TIME.TabIndex = 3
        Me.TT.SetToolTip(Me.DAT_TIME, "Type A Value")
        '
        'DAT_VOLEX
        '
        Me.DAT_VOLEX.AcceptsReturn = True
        Me.DAT_VOLEX.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_VOLEX.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VOLEX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VOLEX.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VOLEX.Location = New System.Drawing.Point(216, 20)
        Me.DAT_VOLEX.MaxLength = 0
        Me.DAT_VOLEX.Multiline = True
        Me.DAT_VOLEX.Name = "DAT_VOLEX"
        Me.DAT_VOLEX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VOLEX.Size = New System.Drawing.Size(45, 22)
        Me.DAT_VOLEX.TabIndex = 1
        Me.TT.SetToolTip(Me.DAT_VOLEX, "Type A Value")
        '
        'OPT_TIME
        '
        Me.OPT_TIME.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_TIME.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_TIME.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_TIME.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_TIME.Location = New System.Drawing.Point(12, 48)
        Me.OPT_TIME.Name = "OPT_TIME"
        Me.OPT_TIME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_TIME.Size = New System.Drawing.Size(193, 17)
        Me.OPT_TIME.TabIndex = 2
        Me.OPT_TIME.TabStop = True
        Me.OPT_TIME.Text = "Extended Time Duration:"
        Me.TT.SetToolTip(Me.OPT_TIME, "Select The Desired Option")
        Me.OPT_TIME.UseVisualStyleBackColor = False
        '
        'OPT_VOLEX
        '
        Me.OPT_VOLEX.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_VOLEX.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_VOLEX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_VOLEX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_VOLEX.Location = New System.Drawing.Point(12, 24)
        Me.OPT_VOLEX.Name = "OPT_VOLEX"
        Me.OPT_VOLEX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_VOLEX.Size = New System.Drawing.Size(209, 17)
        Me.OPT_VOLEX.TabIndex = 0
        Me.OPT_VOLEX.TabStop = True
        Me.OPT_VOLEX.Text = "Number Of Volume Exchanges:"
        Me.TT.SetToolTip(Me.OPT_VOLEX, "Select The Desired Option")
        Me.OPT_VOLEX.UseVisualStyleBackColor = False
        '
        'OPT_NP
        '
        Me.OPT_NP.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_NP.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_NP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_NP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_NP.Location = New System.Drawing.Point(132, 24)
        Me.OPT_NP.Name = "OPT_NP"
        Me.OPT_NP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_NP.Size = New System.Drawing.Size(85, 17)
        Me.OPT_NP.TabIndex = 2
        Me.OPT_NP.TabStop = True
        Me.OPT_NP.Text = "Nitrogen"
        Me.TT.SetToolTip(Me.OPT_NP, "Select The Desired Option")
        Me.OPT_NP.UseVisualStyleBackColor = False
        '
        'OPT_AIRP
        '
        Me.OPT_AIRP.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_AIRP.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_AIRP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_AIRP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_AIRP.Location = New System.Drawing.Point(16, 24)
        Me.OPT_AIRP.Name = "OPT_AIRP"
        Me.OPT_AIRP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_AIRP.Size = New System.Drawing.Size(57, 17)
        Me.OPT_AIRP.TabIndex = 0
        Me.OPT_AIRP.TabStop = True
        Me.OPT_AIRP.Text = "Air"
        Me.TT.SetToolTip(Me.OPT_AIRP, "Select The Desired Option")
        Me.OPT_AIRP.UseVisualStyleBackColor = False
        '
        'OPT_GASP
        '
        Me.OPT_GASP.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_GASP.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_GASP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_GASP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_GASP.Location = New System.Drawing.Point(72, 24)
        Me.OPT_GASP.Name = "OPT_GASP"
        Me.OPT_GASP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_GASP.Size = New System.Drawing.Size(61, 17)
        Me.OPT_GASP.TabIndex = 1
        Me.OPT_GASP.TabStop = True
        Me.OPT_GASP.Text = "Gas"
        Me.TT.SetToolTip(Me.OPT_GASP, "Select The Desired Option")
        Me.OPT_GASP.UseVisualStyleBackColor = False
        '
        'OPT_NI
        '
        Me.OPT_NI.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_NI.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_NI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_NI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_NI.Location = New System.Drawing.Point(132, 24)
        Me.OPT_NI.Name = "OPT_NI"
        Me.OPT_NI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_NI.Size = New System.Drawing.Size(85, 17)
        Me.OPT_NI.TabIndex = 2
        Me.OPT_NI.TabStop = True
        Me.OPT_NI.Text = "Nitrogen"
        Me.TT.SetToolTip(Me.OPT_NI, "Select The Desired Option")
        Me.OPT_NI.UseVisualStyleBackColor = False
        '
        'OPT_GASI
        '
        Me.OPT_GASI.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_GASI.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_GASI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_GASI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_GASI.Location = New System.Drawing.Point(72, 24)
        Me.OPT_GASI.Name = "OPT_GASI"
        Me.OPT_GASI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_GASI.Size = New System.Drawing.Size(61, 17)
        Me.OPT_GASI.TabIndex = 1
        Me.OPT_GASI.TabStop = True
        Me.OPT_GASI.Text = "Gas"
        Me.TT.SetToolTip(Me.OPT_GASI, "Select The Desired Option")
        Me.OPT_GASI.UseVisualStyleBackColor = False
        '
        'OPT_AIRI
        '
        Me.OPT_AIRI.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_AIRI.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_AIRI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_AIRI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_AIRI.Location = New System.Drawing.Point(16, 24)
        Me.OPT_AIRI.Name = "OPT_AIRI"
        Me.OPT_AIRI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_AIRI.Size = New System.Drawing.Size(53, 17)
        Me.OPT_AIRI.TabIndex = 0
        Me.OPT_AIRI.TabStop = True
        Me.OPT_AIRI.Text = "Air"
        Me.TT.SetToolTip(Me.OPT_AIRI, "Select The Desired Option")
        Me.OPT_AIRI.UseVisualStyleBackColor = False
        '
        'CK_ATMOP
        '
        Me.CK_ATMOP.BackColor = System.Drawing.SystemColors.Control
        Me.CK_ATMOP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_ATMOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_ATMOP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_ATMOP.Location = New System.Drawing.Point(716, 36)
        Me.CK_ATMOP.Name = "CK_ATMOP"
        Me.CK_ATMOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_ATMOP.Size = New System.Drawing.Size(161, 17)
        Me.CK_ATMOP.TabIndex = 14
        Me.CK_ATMOP.Text = "Atmospheric Pressure"
        Me.TT.SetToolTip(Me.CK_ATMOP, "Select To Set The Outlet Pressure Equal To The Atmospheric Pressure")
        Me.CK_ATMOP.UseVisualStyleBackColor = False
        '
        'DAT_POUT
        '
        Me.DAT_POUT.AcceptsReturn = True
        Me.DAT_POUT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_POUT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_POUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_POUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_POUT.Location = New System.Drawing.Point(716, 56)
        Me.DAT_POUT.MaxLength = 0
        Me.DAT_POUT.Multiline = True
        Me.DAT_POUT.Name = "DAT_POUT"
        Me.DAT_POUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_POUT.Size = New System.Drawing.Size(57, 22)
        Me.DAT_POUT.TabIndex = 15
        Me.TT.SetToolTip(Me.DAT_POUT, "Type A Value")
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(776, 56)
        Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
        Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_PUS.TabIndex = 16
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_VOLUS
        '
        Me.UNIT_LST_VOLUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VOLUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VOLUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VOLUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VOLUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VOLUS.Location = New System.Drawing.Point(128, 372)
        Me.UNIT_LST_VOLUS.Name = "UNIT_LST_VOLUS"
        Me.UNIT_LST_VOLUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VOLUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_VOLUS.TabIndex = 53
        Me.TT.SetToolTip(Me.UNIT_LST_VOLUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_NUM
        '
        Me.DAT_NUM.AcceptsReturn = True
        Me.DAT_NUM.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_NUM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_NUM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_NUM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_NUM.Location = New System.Drawing.Point(716, 152)
        Me.DAT_NUM.MaxLength = 0
        Me.DAT_NUM.Multiline = True
        Me.DAT_NUM.Name = "DAT_NUM"
        Me.DAT_NUM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_NUM.Size = New System.Drawing.Size(57, 22)
        Me.DAT_NUM.TabIndex = 26
        Me.TT.SetToolTip(Me.DAT_NUM, "Type A Value")
        '
        'COMP_VENT
        '
        Me.COMP_VENT.BackColor = System.Drawing.SystemColors.Window
        Me.COMP_VENT.Cursor = System.Windows.Forms.Cursors.Default
        Me.COMP_VENT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMP_VENT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.COMP_VENT.ItemHeight = 14
        Me.COMP_VENT.Location = New System.Drawing.Point(328, 36)
        Me.COMP_VENT.Name = "COMP_VENT"
        Me.COMP_VENT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.COMP_VENT.Size = New System.Drawing.Size(269, 74)
        Me.COMP_VENT.TabIndex = 8
        Me.TT.SetToolTip(Me.COMP_VENT, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        '
        'CMD_ADD2
        '
        Me.CMD_ADD2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_ADD2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ADD2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ADD2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ADD2.Location = New System.Drawing.Point(328, 123)
        Me.CMD_ADD2.Name = "CMD_ADD2"
        Me.CMD_ADD2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ADD2.Size = New System.Drawing.Size(133, 25)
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
        Me.CMD_DEL2.Location = New System.Drawing.Point(465, 123)
        Me.CMD_DEL2.Name = "CMD_DEL2"
        Me.CMD_DEL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_DEL2.Size = New System.Drawing.Size(132, 25)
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
        Me.CMD_INS2.Location = New System.Drawing.Point(328, 151)
        Me.CMD_INS2.Name = "CMD_INS2"
        Me.CMD_INS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INS2.Size = New System.Drawing.Size(133, 25)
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
        Me.CMD_CLR2.Location = New System.Drawing.Point(465, 151)
        Me.CMD_CLR2.Name = "CMD_CLR2"
        Me.CMD_CLR2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLR2.Size = New System.Drawing.Size(132, 25)
        Me.CMD_CLR2.TabIndex = 12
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
        Me.LST_EQ.Location = New System.Drawing.Point(716, 128)
        Me.LST_EQ.Name = "LST_EQ"
        Me.LST_EQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_EQ.Size = New System.Drawing.Size(153, 22)
        Me.LST_EQ.TabIndex = 24
        Me.TT.SetToolTip(Me.LST_EQ, "Select An Item From The List")
        '
        'UNIT_LST_EUS
        '
        Me.UNIT_LST_EUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_EUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_EUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_EUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_EUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_EUS.Location = New System.Drawing.Point(776, 80)
        Me.UNIT_LST_EUS.Name = "UNIT_LST_EUS"
        Me.UNIT_LST_EUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_EUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_EUS.TabIndex = 19
        Me.TT.SetToolTip(Me.UNIT_LST_EUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_EPIPE
        '
        Me.DAT_EPIPE.AcceptsReturn = True
        Me.DAT_EPIPE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_EPIPE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_EPIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_EPIPE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_EPIPE.Location = New System.Drawing.Point(716, 80)
        Me.DAT_EPIPE.MaxLength = 0
        Me.DAT_EPIPE.Multiline = True
        Me.DAT_EPIPE.Name = "DAT_EPIPE"
        Me.DAT_EPIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_EPIPE.Size = New System.Drawing.Size(57, 22)
        Me.DAT_EPIPE.TabIndex = 18
        Me.TT.SetToolTip(Me.DAT_EPIPE, "Type A Value")
        '
        'UNIT_LST_ZUS
        '
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(212, 212)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_ZUS.TabIndex = 30
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_Z
        '
        Me.DAT_Z.AcceptsReturn = True
        Me.DAT_Z.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z.Location = New System.Drawing.Point(128, 212)
        Me.DAT_Z.MaxLength = 0
        Me.DAT_Z.Multiline = True
        Me.DAT_Z.Name = "DAT_Z"
        Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Z.TabIndex = 29
        Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
        '
        'DAT_T
        '
        Me.DAT_T.AcceptsReturn = True
        Me.DAT_T.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_T.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T.Location = New System.Drawing.Point(128, 236)
        Me.DAT_T.MaxLength = 0
        Me.DAT_T.Multiline = True
        Me.DAT_T.Name = "DAT_T"
        Me.DAT_T.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T.Size = New System.Drawing.Size(81, 22)
        Me.DAT_T.TabIndex = 32
        Me.TT.SetToolTip(Me.DAT_T, "Type A Value")
        '
        'UNIT_LST_TUS
        '
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(212, 236)
        Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
        Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_TUS.TabIndex = 33
        Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
        '
        'CMD_CLR1
        '
        Me.CMD_CLR1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLR1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLR1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLR1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLR1.Location = New System.Drawing.Point(161, 151)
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
        Me.CMD_INS1.Location = New System.Drawing.Point(24, 151)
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
        Me.CMD_DEL1.Location = New System.Drawing.Point(161, 123)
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
        Me.CMD_ADD1.Location = New System.Drawing.Point(24, 123)
        Me.CMD_ADD1.Name = "CMD_ADD1"
        Me.CMD_ADD1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ADD1.Size = New System.Drawing.Size(133, 25)
        Me.CMD_ADD1.TabIndex = 3
        Me.CMD_ADD1.Text = "Add"
        Me.TT.SetToolTip(Me.CMD_ADD1, "Click To Add An Item To The List")
        Me.CMD_ADD1.UseVisualStyleBackColor = False
        '
        'COMP_SEG
        '
        Me.COMP_SEG.BackColor = System.Drawing.SystemColors.Window
        Me.COMP_SEG.Cursor = System.Windows.Forms.Cursors.Default
        Me.COMP_SEG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMP_SEG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.COMP_SEG.ItemHeight = 14
        Me.COMP_SEG.Location = New System.Drawing.Point(24, 36)
        Me.COMP_SEG.Name = "COMP_SEG"
        Me.COMP_SEG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.COMP_SEG.Size = New System.Drawing.Size(269, 74)
        Me.COMP_SEG.TabIndex = 2
        Me.TT.SetToolTip(Me.COMP_SEG, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        '
        'CMD_NOTE
        '
        Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NOTE.Location = New System.Drawing.Point(720, 552)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(173, 25)
        Me.CMD_NOTE.TabIndex = 48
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
        Me.CMD_OPEN.Location = New System.Drawing.Point(186, 580)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(174, 25)
        Me.CMD_OPEN.TabIndex = 50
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
        Me.CMD_BASE.Location = New System.Drawing.Point(186, 552)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(174, 25)
        Me.CMD_BASE.TabIndex = 45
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
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 552)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(174, 25)
        Me.CMD_CALC.TabIndex = 44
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(542, 580)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(174, 25)
        Me.CMD_PRINT.TabIndex = 52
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(364, 580)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(174, 25)
        Me.CMD_SAVE.TabIndex = 51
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(720, 580)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(144, 25)
        Me.CMD_CLOSE.TabIndex = 53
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
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(868, 580)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 54
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1, Me.LN_5, Me.LN_4, Me.LN_7, Me.LN_6, Me.LN_1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(885, 468)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LineShape1.Enabled = False
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 14
        Me.LineShape1.X2 = 870
        Me.LineShape1.Y1 = 175
        Me.LineShape1.Y2 = 175
        '
        'LN_5
        '
        Me.LN_5.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_5.Enabled = False
        Me.LN_5.Name = "LN_5"
        Me.LN_5.X1 = 632
        Me.LN_5.X2 = 632
        Me.LN_5.Y1 = 185
        Me.LN_5.Y2 = 325
        '
        'LN_4
        '
        Me.LN_4.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_4.Enabled = False
        Me.LN_4.Name = "LN_4"
        Me.LN_4.X1 = 318
        Me.LN_4.X2 = 318
        Me.LN_4.Y1 = 185
        Me.LN_4.Y2 = 325
        '
        'LN_7
        '
        Me.LN_7.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_7.Enabled = False
        Me.LN_7.Name = "LN_7"
        Me.LN_7.X1 = 260
        Me.LN_7.X2 = 260
        Me.LN_7.Y1 = 345
        Me.LN_7.Y2 = 459
        '
        'LN_6
        '
        Me.LN_6.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_6.Enabled = False
        Me.LN_6.Name = "LN_6"
        Me.LN_6.X1 = 12
        Me.LN_6.X2 = 868
        Me.LN_6.Y1 = 335
        Me.LN_6.Y2 = 335
        '
        'LN_1
        '
        Me.LN_1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_1.Enabled = False
        Me.LN_1.Name = "LN_1"
        Me.LN_1.X1 = 308
        Me.LN_1.X2 = 308
        Me.LN_1.Y1 = 7
        Me.LN_1.Y2 = 165
        '
        'FRM_1
        '
        Me.FRM_1.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_1.Controls.Add(Me.LST_METHOD)
        Me.FRM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_1.Location = New System.Drawing.Point(8, 4)
        Me.FRM_1.Name = "FRM_1"
        Me.FRM_1.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_1.Size = New System.Drawing.Size(885, 57)
        Me.FRM_1.TabIndex = 0
        Me.FRM_1.TabStop = False
        Me.FRM_1.Tag = "4"
        Me.FRM_1.Text = "Calculation Method..."
        '
        'FRM_2
        '
        Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_2.Controls.Add(Me.DAT_EVENT)
        Me.FRM_2.Controls.Add(Me.DAT_VEL)
        Me.FRM_2.Controls.Add(Me.DAT_PSUP)
        Me.FRM_2.Controls.Add(Me.DAT_VSF)
        Me.FRM_2.Controls.Add(Me.DAT_CALC)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_TIMEUS)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_VELUS)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_QUS)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_LUS)
        Me.FRM_2.Controls.Add(Me.DAT_SLUG)
        Me.FRM_2.Controls.Add(Me.DAT_DEFF)
        Me.FRM_2.Controls.Add(Me.FRM_3)
        Me.FRM_2.Controls.Add(Me.FRM_5)
        Me.FRM_2.Controls.Add(Me.FRM_4)
        Me.FRM_2.Controls.Add(Me.CK_ATMOP)
        Me.FRM_2.Controls.Add(Me.DAT_POUT)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_VOLUS)
        Me.FRM_2.Controls.Add(Me.DAT_NUM)
        Me.FRM_2.Controls.Add(Me.COMP_VENT)
        Me.FRM_2.Controls.Add(Me.CMD_ADD2)
        Me.FRM_2.Controls.Add(Me.CMD_DEL2)
        Me.FRM_2.Controls.Add(Me.CMD_INS2)
        Me.FRM_2.Controls.Add(Me.CMD_CLR2)
        Me.FRM_2.Controls.Add(Me.LST_EQ)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_EUS)
        Me.FRM_2.Controls.Add(Me.DAT_EPIPE)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_2.Controls.Add(Me.DAT_Z)
        Me.FRM_2.Controls.Add(Me.DAT_T)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_2.Controls.Add(Me.CMD_CLR1)
        Me.FRM_2.Controls.Add(Me.CMD_INS1)
        Me.FRM_2.Controls.Add(Me.CMD_DEL1)
        Me.FRM_2.Controls.Add(Me.CMD_ADD1)
        Me.FRM_2.Controls.Add(Me.COMP_SEG)
        Me.FRM_2.Controls.Add(Me.LBL_CALC2)
        Me.FRM_2.Controls.Add(Me.UNITS_VEFF)
        Me.FRM_2.Controls.Add(Me.LBL_VEFF)
        Me.FRM_2.Controls.Add(Me.LBL_VEL)
        Me.FRM_2.Controls.Add(Me.UNITS_VEL)
        Me.FRM_2.Controls.Add(Me.UNITS_SUPP)
        Me.FRM_2.Controls.Add(Me.LBL_SUPP)
        Me.FRM_2.Controls.Add(Me.LBL_VSF)
        Me.FRM_2.Controls.Add(Me.LBL_TIMEUS)
        Me.FRM_2.Controls.Add(Me.LBL_VELUS)
        Me.FRM_2.Controls.Add(Me.LBL_QUS)
        Me.FRM_2.Controls.Add(Me.UNITS_PER2)
        Me.FRM_2.Controls.Add(Me.LBL_SLUG)
        Me.FRM_2.Controls.Add(Me.LBL_DEFF)
        Me.FRM_2.Controls.Add(Me.LBL_OUTP)
        Me.FRM_2.Controls.Add(Me.LBL_VOLUS)
        Me.FRM_2.Controls.Add(Me.LBL_CALC1)
        Me.FRM_2.Controls.Add(Me.LBL_NUM)
        Me.FRM_2.Controls.Add(Me.LBL_EQ)
        Me.FRM_2.Controls.Add(Me.LBL_PEFF)
        Me.FRM_2.Controls.Add(Me.LBL_VENT)
        Me.FRM_2.Controls.Add(Me.LBL_COND)
        Me.FRM_2.Controls.Add(Me.LBL_Z)
        Me.FRM_2.Controls.Add(Me.LBL_T)
        Me.FRM_2.Controls.Add(Me.LBL_SEG)
        Me.FRM_2.Controls.Add(Me.ShapeContainer1)
        Me.FRM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_2.Location = New System.Drawing.Point(8, 64)
        Me.FRM_2.Name = "FRM_2"
        Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_2.Size = New System.Drawing.Size(885, 481)
        Me.FRM_2.TabIndex = 1
        Me.FRM_2.TabStop = False
        Me.FRM_2.Tag = "0"
        Me.FRM_2.Text = "Pipe Data..."
        '
        'FRM_3
        '
        Me.FRM_3.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_3.Controls.Add(Me.DAT_TIME)
        Me.FRM_3.Controls.Add(Me.DAT_VOLEX)
        Me.FRM_3.Controls.Add(Me.OPT_TIME)
        Me.FRM_3.Controls.Add(Me.OPT_VOLEX)
        Me.FRM_3.Controls.Add(Me.UNITS_PER1)
        Me.FRM_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_3.Location = New System.Drawing.Point(332, 204)
        Me.FRM_3.Name = "FRM_3"
        Me.FRM_3.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_3.Size = New System.Drawing.Size(285, 77)
        Me.FRM_3.TabIndex = 43
        Me.FRM_3.TabStop = False
        Me.FRM_3.Tag = "3"
        Me.FRM_3.Text = "Volume Exchange Margin..."
        '
        'UNITS_PER1
        '
        Me.UNITS_PER1.AutoSize = True
        Me.UNITS_PER1.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_PER1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_PER1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_PER1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_PER1.Location = New System.Drawing.Point(264, 48)
        Me.UNITS_PER1.Name = "UNITS_PER1"
        Me.UNITS_PER1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_PER1.Size = New System.Drawing.Size(17, 14)
        Me.UNITS_PER1.TabIndex = 4
        Me.UNITS_PER1.Text = "%"
        '
        'FRM_5
        '
        Me.FRM_5.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_5.Controls.Add(Me.OPT_NP)
        Me.FRM_5.Controls.Add(Me.OPT_GASP)
        Me.FRM_5.Controls.Add(Me.OPT_AIRP)
        Me.FRM_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_5.Location = New System.Drawing.Point(648, 260)
        Me.FRM_5.Name = "FRM_5"
        Me.FRM_5.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_5.Size = New System.Drawing.Size(221, 53)
        Me.FRM_5.TabIndex = 50
        Me.FRM_5.TabStop = False
        Me.FRM_5.Tag = "1"
        Me.FRM_5.Text = "Purge Medium..."
        '
        'FRM_4
        '
        Me.FRM_4.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_4.Controls.Add(Me.OPT_NI)
        Me.FRM_4.Controls.Add(Me.OPT_GASI)
        Me.FRM_4.Controls.Add(Me.OPT_AIRI)
        Me.FRM_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_4.Location = New System.Drawing.Point(648, 204)
        Me.FRM_4.Name = "FRM_4"
        Me.FRM_4.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_4.Size = New System.Drawing.Size(221, 53)
        Me.FRM_4.TabIndex = 49
        Me.FRM_4.TabStop = False
        Me.FRM_4.Tag = "2"
        Me.FRM_4.Text = "Initial Contents..."
        '
        'LBL_CALC2
        '
        Me.LBL_CALC2.AutoSize = True
        Me.LBL_CALC2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC2.Location = New System.Drawing.Point(284, 356)
        Me.LBL_CALC2.Name = "LBL_CALC2"
        Me.LBL_CALC2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC2.Size = New System.Drawing.Size(102, 14)
        Me.LBL_CALC2.TabIndex = 60
        Me.LBL_CALC2.Text = "Calculated Values..."
        '
        'UNITS_VEFF
        '
        Me.UNITS_VEFF.AutoSize = True
        Me.UNITS_VEFF.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_VEFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_VEFF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_VEFF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_VEFF.Location = New System.Drawing.Point(780, 108)
        Me.UNITS_VEFF.Name = "UNITS_VEFF"
        Me.UNITS_VEFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_VEFF.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_VEFF.TabIndex = 22
        Me.UNITS_VEFF.Text = "UNITS"
        '
        'LBL_VEFF
        '
        Me.LBL_VEFF.AutoSize = True
        Me.LBL_VEFF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VEFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VEFF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VEFF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VEFF.Location = New System.Drawing.Point(612, 108)
        Me.LBL_VEFF.Name = "LBL_VEFF"
        Me.LBL_VEFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VEFF.Size = New System.Drawing.Size(83, 14)
        Me.LBL_VEFF.TabIndex = 20
        Me.LBL_VEFF.Text = "Vent Efficiency:"
        '
        'LBL_VEL
        '
        Me.LBL_VEL.AutoSize = True
        Me.LBL_VEL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VEL.Enabled = False
        Me.LBL_VEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VEL.Location = New System.Drawing.Point(24, 312)
        Me.LBL_VEL.Name = "LBL_VEL"
        Me.LBL_VEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VEL.Size = New System.Drawing.Size(91, 14)
        Me.LBL_VEL.TabIndex = 40
        Me.LBL_VEL.Text = "Minimum Velocity:"
        '
        'UNITS_VEL
        '
        Me.UNITS_VEL.AutoSize = True
        Me.UNITS_VEL.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_VEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_VEL.Enabled = False
        Me.UNITS_VEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_VEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_VEL.Location = New System.Drawing.Point(216, 312)
        Me.UNITS_VEL.Name = "UNITS_VEL"
        Me.UNITS_VEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_VEL.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_VEL.TabIndex = 42
        Me.UNITS_VEL.Text = "UNITS"
        '
        'UNITS_SUPP
        '
        Me.UNITS_SUPP.AutoSize = True
        Me.UNITS_SUPP.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_SUPP.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_SUPP.Enabled = False
        Me.UNITS_SUPP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_SUPP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_SUPP.Location = New System.Drawing.Point(216, 288)
        Me.UNITS_SUPP.Name = "UNITS_SUPP"
        Me.UNITS_SUPP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_SUPP.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_SUPP.TabIndex = 39
        Me.UNITS_SUPP.Text = "UNITS"
        '
        'LBL_SUPP
        '
        Me.LBL_SUPP.AutoSize = True
        Me.LBL_SUPP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SUPP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SUPP.Enabled = False
        Me.LBL_SUPP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SUPP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SUPP.Location = New System.Drawing.Point(24, 288)
        Me.LBL_SUPP.Name = "LBL_SUPP"
        Me.LBL_SUPP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SUPP.Size = New System.Drawing.Size(90, 14)
        Me.LBL_SUPP.TabIndex = 37
        Me.LBL_SUPP.Text = "Supply Pressure:"
        '
        'LBL_VSF
        '
        Me.LBL_VSF.AutoSize = True
        Me.LBL_VSF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VSF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VSF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VSF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VSF.Location = New System.Drawing.Point(340, 292)
        Me.LBL_VSF.Name = "LBL_VSF"
        Me.LBL_VSF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VSF.Size = New System.Drawing.Size(117, 14)
        Me.LBL_VSF.TabIndex = 44
        Me.LBL_VSF.Text = "Velocity Safety Factor:"
        '
        'LBL_TIMEUS
        '
        Me.LBL_TIMEUS.AutoSize = True
        Me.LBL_TIMEUS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TIMEUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TIMEUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TIMEUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TIMEUS.Location = New System.Drawing.Point(24, 448)
        Me.LBL_TIMEUS.Name = "LBL_TIMEUS"
        Me.LBL_TIMEUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TIMEUS.Size = New System.Drawing.Size(59, 14)
        Me.LBL_TIMEUS.TabIndex = 58
        Me.LBL_TIMEUS.Text = "Time Units:"
        '
        'LBL_VELUS
        '
        Me.LBL_VELUS.AutoSize = True
        Me.LBL_VELUS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VELUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VELUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VELUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VELUS.Location = New System.Drawing.Point(24, 424)
        Me.LBL_VELUS.Name = "LBL_VELUS"
        Me.LBL_VELUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VELUS.Size = New System.Drawing.Size(75, 14)
        Me.LBL_VELUS.TabIndex = 56
        Me.LBL_VELUS.Text = "Velocity Units:"
        '
        'LBL_QUS
        '
        Me.LBL_QUS.AutoSize = True
        Me.LBL_QUS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_QUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_QUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_QUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_QUS.Location = New System.Drawing.Point(24, 400)
        Me.LBL_QUS.Name = "LBL_QUS"
        Me.LBL_QUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_QUS.Size = New System.Drawing.Size(61, 14)
        Me.LBL_QUS.TabIndex = 54
        Me.LBL_QUS.Text = "Flow Units:"
        '
        'UNITS_PER2
        '
        Me.UNITS_PER2.AutoSize = True
        Me.UNITS_PER2.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_PER2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_PER2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_PER2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_PER2.Location = New System.Drawing.Point(596, 316)
        Me.UNITS_PER2.Name = "UNITS_PER2"
        Me.UNITS_PER2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_PER2.Size = New System.Drawing.Size(17, 14)
        Me.UNITS_PER2.TabIndex = 48
        Me.UNITS_PER2.Text = "%"
        '
        'LBL_SLUG
        '
        Me.LBL_SLUG.AutoSize = True
        Me.LBL_SLUG.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SLUG.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SLUG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SLUG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SLUG.Location = New System.Drawing.Point(24, 264)
        Me.LBL_SLUG.Name = "LBL_SLUG"
        Me.LBL_SLUG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SLUG.Size = New System.Drawing.Size(91, 14)
        Me.LBL_SLUG.TabIndex = 34
        Me.LBL_SLUG.Text = "Inert Slug Length:"
        '
        'LBL_DEFF
        '
        Me.LBL_DEFF.AutoSize = True
        Me.LBL_DEFF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DEFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DEFF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DEFF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DEFF.Location = New System.Drawing.Point(340, 316)
        Me.LBL_DEFF.Name = "LBL_DEFF"
        Me.LBL_DEFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DEFF.Size = New System.Drawing.Size(125, 14)
        Me.LBL_DEFF.TabIndex = 46
        Me.LBL_DEFF.Text = "Displacement Efficiency:"
        '
        'LBL_OUTP
        '
        Me.LBL_OUTP.AutoSize = True
        Me.LBL_OUTP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OUTP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OUTP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OUTP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OUTP.Location = New System.Drawing.Point(612, 36)
        Me.LBL_OUTP.Name = "LBL_OUTP"
        Me.LBL_OUTP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OUTP.Size = New System.Drawing.Size(85, 14)
        Me.LBL_OUTP.TabIndex = 13
        Me.LBL_OUTP.Text = "Outlet Pressure:"
        '
        'LBL_VOLUS
        '
        Me.LBL_VOLUS.AutoSize = True
        Me.LBL_VOLUS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VOLUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VOLUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VOLUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VOLUS.Location = New System.Drawing.Point(24, 376)
        Me.LBL_VOLUS.Name = "LBL_VOLUS"
        Me.LBL_VOLUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VOLUS.Size = New System.Drawing.Size(72, 14)
        Me.LBL_VOLUS.TabIndex = 52
        Me.LBL_VOLUS.Text = "Volume Units:"
        '
        'LBL_CALC1
        '
        Me.LBL_CALC1.AutoSize = True
        Me.LBL_CALC1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC1.Location = New System.Drawing.Point(16, 356)
        Me.LBL_CALC1.Name = "LBL_CALC1"
        Me.LBL_CALC1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC1.Size = New System.Drawing.Size(123, 14)
        Me.LBL_CALC1.TabIndex = 51
        Me.LBL_CALC1.Text = "Calculated Value Units..."
        '
        'LBL_NUM
        '
        Me.LBL_NUM.AutoSize = True
        Me.LBL_NUM.BackColor = System.Drawing.Color.Transparent
        Me.LBL_NUM.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_NUM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_NUM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_NUM.Location = New System.Drawing.Point(612, 156)
        Me.LBL_NUM.Name = "LBL_NUM"
        Me.LBL_NUM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_NUM.Size = New System.Drawing.Size(93, 14)
        Me.LBL_NUM.TabIndex = 25
        Me.LBL_NUM.Text = "Number Of Vents:"
        '
        'LBL_EQ
        '
        Me.LBL_EQ.AutoSize = True
        Me.LBL_EQ.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EQ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EQ.Location = New System.Drawing.Point(612, 132)
        Me.LBL_EQ.Name = "LBL_EQ"
        Me.LBL_EQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EQ.Size = New System.Drawing.Size(51, 14)
        Me.LBL_EQ.TabIndex = 23
        Me.LBL_EQ.Text = "Equation:"
        '
        'LBL_PEFF
        '
        Me.LBL_PEFF.AutoSize = True
        Me.LBL_PEFF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PEFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PEFF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PEFF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PEFF.Location = New System.Drawing.Point(612, 84)
        Me.LBL_PEFF.Name = "LBL_PEFF"
        Me.LBL_PEFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PEFF.Size = New System.Drawing.Size(81, 14)
        Me.LBL_PEFF.TabIndex = 17
        Me.LBL_PEFF.Text = "Pipe Efficiency:"
        '
        'LBL_VENT
        '
        Me.LBL_VENT.AutoSize = True
        Me.LBL_VENT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VENT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VENT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VENT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VENT.Location = New System.Drawing.Point(320, 20)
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
        Me.LBL_COND.Location = New System.Drawing.Point(16, 196)
        Me.LBL_COND.Name = "LBL_COND"
        Me.LBL_COND.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_COND.Size = New System.Drawing.Size(66, 14)
        Me.LBL_COND.TabIndex = 27
        Me.LBL_COND.Text = "Conditions..."
        '
        'LBL_Z
        '
        Me.LBL_Z.AutoSize = True
        Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z.Location = New System.Drawing.Point(24, 216)
        Me.LBL_Z.Name = "LBL_Z"
        Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
        Me.LBL_Z.TabIndex = 28
        Me.LBL_Z.Text = "Elevation:"
        '
        'LBL_T
        '
        Me.LBL_T.AutoSize = True
        Me.LBL_T.BackColor = System.Drawing.Color.Transparent
        Me.LBL_T.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_T.Location = New System.Drawing.Point(24, 240)
        Me.LBL_T.Name = "LBL_T"
        Me.LBL_T.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_T.Size = New System.Drawing.Size(70, 14)
        Me.LBL_T.TabIndex = 31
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
        Me.LBL_SEG.Text = "Segments To Be Purged..."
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
        'CalcPipePurge
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(902, 624)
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
        Me.Name = "CalcPipePurge"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Pipe Purging & Clearing..."
        Me.FRM_1.ResumeLayout(False)
        Me.FRM_2.ResumeLayout(False)
        Me.FRM_2.PerformLayout()
        Me.FRM_3.ResumeLayout(False)
        Me.FRM_3.PerformLayout()
        Me.FRM_5.ResumeLayout(False)
        Me.FRM_4.ResumeLayout(False)
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
