Partial Class CalcLoss
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcLoss))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_BASE = New System.Windows.Forms.Button()
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.LBL_BREAK = New System.Windows.Forms.Label()
        Me.LBL_SUPPLY2 = New System.Windows.Forms.Label()
        Me.LBL_SUPPLY1 = New System.Windows.Forms.Label()
        Me.IMG_BLUE = New System.Windows.Forms.PictureBox()
        Me.IMG_YELLOW = New System.Windows.Forms.PictureBox()
        Me.TAB = New System.Windows.Forms.TabControl()
        Me.TB_BREAK = New System.Windows.Forms.TabPage()
        Me.FRM_BREAK = New System.Windows.Forms.GroupBox()
        Me.UNIT_LST_VOLUS1 = New System.Windows.Forms.ComboBox()
        Me.DAT_UNITVAL = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_COSTUS = New System.Windows.Forms.ComboBox()
        Me.DAT_VALUE = New System.Windows.Forms.TextBox()
        Me.OPT_SEVERED = New System.Windows.Forms.RadioButton()
        Me.FRM_PUNCTURE = New System.Windows.Forms.GroupBox()
        Me.DAT_EQD = New System.Windows.Forms.TextBox()
        Me.DAT_SHAPEFACT = New System.Windows.Forms.TextBox()
        Me.OPT_CIRCLE = New System.Windows.Forms.RadioButton()
        Me.OPT_RECT = New System.Windows.Forms.RadioButton()
        Me.OPT_IRREG = New System.Windows.Forms.RadioButton()
        Me.DAT_D = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_DUS = New System.Windows.Forms.ComboBox()
        Me.DAT_DIMX = New System.Windows.Forms.TextBox()
        Me.DAT_DIMY = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_LUS = New System.Windows.Forms.ComboBox()
        Me.DAT_AREA = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_AUS = New System.Windows.Forms.ComboBox()
        Me.LBL_EQD = New System.Windows.Forms.Label()
        Me.LBL_SHAPEFACT = New System.Windows.Forms.Label()
        Me.LBL_X = New System.Windows.Forms.Label()
        Me.OPT_PUNCTURE = New System.Windows.Forms.RadioButton()
        Me.DAT_PBREAK = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
        Me.DAT_ZBREAK = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_VOLUS2 = New System.Windows.Forms.ComboBox()
        Me.DAT_LOSTVOL = New System.Windows.Forms.TextBox()
        Me.DAT_HR = New System.Windows.Forms.TextBox()
        Me.DAT_MIN = New System.Windows.Forms.TextBox()
        Me.CK_2WAY = New System.Windows.Forms.CheckBox()
        Me.FRM_SEVERED = New System.Windows.Forms.GroupBox()
        Me.LBL_SEVERED = New System.Windows.Forms.Label()
        Me.LBL_PER = New System.Windows.Forms.Label()
        Me.LBL_UNITVAL = New System.Windows.Forms.Label()
        Me.LBL_VALUE = New System.Windows.Forms.Label()
        Me.LBL_DAMAGE = New System.Windows.Forms.Label()
        Me.LBL_PBREAK = New System.Windows.Forms.Label()
        Me.LBL_ZBREAK = New System.Windows.Forms.Label()
        Me.LBL_TIME = New System.Windows.Forms.Label()
        Me.LBL_LOSTVOL = New System.Windows.Forms.Label()
        Me.LBL_HR = New System.Windows.Forms.Label()
        Me.LBL_MIN = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LN_9 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.CMD_BACK1 = New System.Windows.Forms.Button()
        Me.CMD_NEXT1 = New System.Windows.Forms.Button()
        Me.TB_SUPPLY1 = New System.Windows.Forms.TabPage()
        Me.FRM_CALC1 = New System.Windows.Forms.GroupBox()
        Me.DAT_POUT1 = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_QUS2 = New System.Windows.Forms.ComboBox()
        Me.DAT_Q1 = New System.Windows.Forms.TextBox()
        Me.LBL_POUT1 = New System.Windows.Forms.Label()
        Me.LBL_Q1 = New System.Windows.Forms.Label()
        Me.FRM_COND1 = New System.Windows.Forms.GroupBox()
        Me.UNIT_LST_QUS1 = New System.Windows.Forms.ComboBox()
        Me.DAT_QLIM1 = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
        Me.DAT_P1 = New System.Windows.Forms.TextBox()
        Me.DAT_Z1 = New System.Windows.Forms.TextBox()
        Me.DAT_T1 = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox()
        Me.CK_QLIM1 = New System.Windows.Forms.CheckBox()
        Me.UNITS_Z1 = New System.Windows.Forms.Label()
        Me.LBL_Z1 = New System.Windows.Forms.Label()
        Me.LBL_P1 = New System.Windows.Forms.Label()
        Me.LBL_T1 = New System.Windows.Forms.Label()
        Me.FRM_PIPE = New System.Windows.Forms.GroupBox()
        Me.LST_EQ = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_EUS = New System.Windows.Forms.ComboBox()
        Me.DAT_E = New System.Windows.Forms.TextBox()
        Me.LBL_EQN = New System.Windows.Forms.Label()
        Me.LBL_EFF = New System.Windows.Forms.Label()
        Me.FRM_COMP1 = New System.Windows.Forms.GroupBox()
        Me.COMP_1 = New System.Windows.Forms.ListBox()
        Me.CMD_CMP_CLR1 = New System.Windows.Forms.Button()
        Me.CMD_CMP_INS1 = New System.Windows.Forms.Button()
        Me.CMD_CMP_DEL1 = New System.Windows.Forms.Button()
        Me.CMD_CMP_ADD1 = New System.Windows.Forms.Button()
        Me.CMD_BACK2 = New System.Windows.Forms.Button()
        Me.CMD_NEXT2 = New System.Windows.Forms.Button()
        Me.TB_SUPPLY2 = New System.Windows.Forms.TabPage()
        Me.FRM_CALC2 = New System.Windows.Forms.GroupBox()
        Me.DAT_POUT2 = New System.Windows.Forms.TextBox()
        Me.DAT_Q2 = New System.Windows.Forms.TextBox()
        Me.LBL_POUT2 = New System.Windows.Forms.Label()
        Me.LBL_Q2 = New System.Windows.Forms.Label()
        Me.FRM_COND2 = New System.Windows.Forms.GroupBox()
        Me.CK_QLIM2 = New System.Windows.Forms.CheckBox()
        Me.DAT_QLIM2 = New System.Windows.Forms.TextBox()
        Me.DAT_T2 = New System.Windows.Forms.TextBox()
        Me.DAT_Z2 = New System.Windows.Forms.TextBox()
        Me.DAT_P2 = New System.Windows.Forms.TextBox()
        Me.UNITS_Q = New System.Windows.Forms.Label()
        Me.LBL_T2 = New System.Windows.Forms.Label()
        Me.LBL_P2 = New System.Windows.Forms.Label()
        Me.LBL_Z2 = New System.Windows.Forms.Label()
        Me.UNITS_T = New System.Windows.Forms.Label()
        Me.UNITS_Z2 = New System.Windows.Forms.Label()
        Me.UNITS_P = New System.Windows.Forms.Label()
        Me.FRM_COMP2 = New System.Windows.Forms.GroupBox()
        Me.CMD_CMP_CLR2 = New System.Windows.Forms.Button()
        Me.CMD_CMP_INS2 = New System.Windows.Forms.Button()
        Me.CMD_CMP_DEL2 = New System.Windows.Forms.Button()
        Me.CMD_CMP_ADD2 = New System.Windows.Forms.Button()
        Me.COMP_2 = New System.Windows.Forms.ListBox()
        Me.CMD_BACK3 = New System.Windows.Forms.Button()
        Me.CMD_NEXT3 = New System.Windows.Forms.Button()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LN_GREEN2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_GREEN1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_GRAY1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_GRAY2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TMR = New System.Windows.Forms.Timer(Me.components)
        Me.FRM_SCHEMA = New System.Windows.Forms.GroupBox()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.IMG_BLUE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_YELLOW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TAB.SuspendLayout()
        Me.TB_BREAK.SuspendLayout()
        Me.FRM_BREAK.SuspendLayout()
        Me.FRM_PUNCTURE.SuspendLayout()
        Me.FRM_SEVERED.SuspendLayout()
        Me.TB_SUPPLY1.SuspendLayout()
        Me.FRM_CALC1.SuspendLayout()
        Me.FRM_COND1.SuspendLayout()
        Me.FRM_PIPE.SuspendLayout()
        Me.FRM_COMP1.SuspendLayout()
        Me.TB_SUPPLY2.SuspendLayout()
        Me.FRM_CALC2.SuspendLayout()
        Me.FRM_COND2.SuspendLayout()
        Me.FRM_COMP2.SuspendLayout()
        Me.FRM_SCHEMA.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_BASE
        '
        Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BASE.Location = New System.Drawing.Point(138, 448)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(126, 25)
        Me.CMD_BASE.TabIndex = 3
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
        Me.CMD_HELP.Location = New System.Drawing.Point(398, 448)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(126, 25)
        Me.CMD_HELP.TabIndex = 5
        Me.CMD_HELP.Text = "&Help"
        Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
        Me.CMD_HELP.UseVisualStyleBackColor = False
        '
        'CMD_CANCEL
        '
        Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 476)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(126, 25)
        Me.CMD_CANCEL.TabIndex = 7
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'CMD_CLEAR
        '
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(268, 448)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(126, 25)
        Me.CMD_CLEAR.TabIndex = 4
        Me.CMD_CLEAR.Text = "Clea&r"
        Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
        Me.CMD_CLEAR.UseVisualStyleBackColor = False
        '
        'CMD_NOTE
        '
        Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NOTE.Location = New System.Drawing.Point(528, 448)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(127, 25)
        Me.CMD_NOTE.TabIndex = 6
        Me.CMD_NOTE.Text = "No&tes"
        Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
        Me.CMD_NOTE.UseVisualStyleBackColor = False
        '
        'LBL_BREAK
        '
        Me.LBL_BREAK.AutoSize = True
        Me.LBL_BREAK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_BREAK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_BREAK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_BREAK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_BREAK.Location = New System.Drawing.Point(292, 52)
        Me.LBL_BREAK.Name = "LBL_BREAK"
        Me.LBL_BREAK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_BREAK.Size = New System.Drawing.Size(53, 14)
        Me.LBL_BREAK.TabIndex = 2
        Me.LBL_BREAK.Text = "...Break..."
        Me.TT.SetToolTip(Me.LBL_BREAK, "Click To Display The Associated Data")
        '
        'LBL_SUPPLY2
        '
        Me.LBL_SUPPLY2.AutoSize = True
        Me.LBL_SUPPLY2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SUPPLY2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SUPPLY2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SUPPLY2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_SUPPLY2.Location = New System.Drawing.Point(520, 28)
        Me.LBL_SUPPLY2.Name = "LBL_SUPPLY2"
        Me.LBL_SUPPLY2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SUPPLY2.Size = New System.Drawing.Size(70, 14)
        Me.LBL_SUPPLY2.TabIndex = 3
        Me.LBL_SUPPLY2.Text = "<<< Supply 2"
        Me.LBL_SUPPLY2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.TT.SetToolTip(Me.LBL_SUPPLY2, "Click To Display The Associated Data")
        '
        'LBL_SUPPLY1
        '
        Me.LBL_SUPPLY1.AutoSize = True
        Me.LBL_SUPPLY1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SUPPLY1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SUPPLY1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SUPPLY1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_SUPPLY1.Location = New System.Drawing.Point(44, 28)
        Me.LBL_SUPPLY1.Name = "LBL_SUPPLY1"
        Me.LBL_SUPPLY1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SUPPLY1.Size = New System.Drawing.Size(70, 14)
        Me.LBL_SUPPLY1.TabIndex = 1
        Me.LBL_SUPPLY1.Text = "Supply 1 >>>"
        Me.TT.SetToolTip(Me.LBL_SUPPLY1, "Click To Display The Associated Data")
        '
        'IMG_BLUE
        '
        Me.IMG_BLUE.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_BLUE.Image = CType(resources.GetObject("IMG_BLUE.Image"), System.Drawing.Image)
        Me.IMG_BLUE.Location = New System.Drawing.Point(304, 20)
        Me.IMG_BLUE.Name = "IMG_BLUE"
        Me.IMG_BLUE.Size = New System.Drawing.Size(31, 32)
        Me.IMG_BLUE.TabIndex = 72
        Me.IMG_BLUE.TabStop = False
        Me.TT.SetToolTip(Me.IMG_BLUE, "Click To Display The Associated Data")
        '
        'IMG_YELLOW
        '
        Me.IMG_YELLOW.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_YELLOW.Image = CType(resources.GetObject("IMG_YELLOW.Image"), System.Drawing.Image)
        Me.IMG_YELLOW.Location = New System.Drawing.Point(304, 20)
        Me.IMG_YELLOW.Name = "IMG_YELLOW"
        Me.IMG_YELLOW.Size = New System.Drawing.Size(31, 32)
        Me.IMG_YELLOW.TabIndex = 73
        Me.IMG_YELLOW.TabStop = False
        Me.TT.SetToolTip(Me.IMG_YELLOW, "Click To Display The Associated Data")
        '
        'TAB
        '
        Me.TAB.Controls.Add(Me.TB_BREAK)
        Me.TAB.Controls.Add(Me.TB_SUPPLY1)
        Me.TAB.Controls.Add(Me.TB_SUPPLY2)
        Me.TAB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TAB.ItemSize = New System.Drawing.Size(42, 18)
        Me.TAB.Location = New System.Drawing.Point(8, 88)
        Me.TAB.Name = "TAB"
        Me.TAB.SelectedIndex = 0
        Me.TAB.Size = New System.Drawing.Size(647, 353)
        Me.TAB.TabIndex = 1
        Me.TT.SetToolTip(Me.TAB, "Click To Display The Associated Data")
        '
        'TB_BREAK
        '
        Me.TB_BREAK.Controls.Add(Me.FRM_BREAK)
        Me.TB_BREAK.Controls.Add(Me.CMD_BACK1)
        Me.TB_BREAK.Controls.Add(Me.CMD_NEXT1)
        Me.TB_BREAK.Location = New System.Drawing.Point(4, 22)
        Me.TB_BREAK.Name = "TB_BREAK"
        Me.TB_BREAK.Size = New System.Drawing.Size(639, 327)
        Me.TB_BREAK.TabIndex = 0
        Me.TB_BREAK.Text = "Break Data"
        '
        'FRM_BREAK
        '
        Me.FRM_BREAK.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_BREAK.Controls.Add(Me.UNIT_LST_VOLUS1)
        Me.FRM_BREAK.Controls.Add(Me.DAT_UNITVAL)
        Me.FRM_BREAK.Controls.Add(Me.UNIT_LST_COSTUS)
        Me.FRM_BREAK.Controls.Add(Me.DAT_VALUE)
        Me.FRM_BREAK.Controls.Add(Me.OPT_SEVERED)
        Me.FRM_BREAK.Controls.Add(Me.FRM_PUNCTURE)
        Me.FRM_BREAK.Controls.Add(Me.OPT_PUNCTURE)
        Me.FRM_BREAK.Controls.Add(Me.DAT_PBREAK)
        Me.FRM_BREAK.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_BREAK.Controls.Add(Me.DAT_ZBREAK)
        Me.FRM_BREAK.Controls.Add(Me.UNIT_LST_VOLUS2)
        Me.FRM_BREAK.Controls.Add(Me.DAT_LOSTVOL)
        Me.FRM_BREAK.Controls.Add(Me.DAT_HR)
        Me.FRM_BREAK.Controls.Add(Me.DAT_MIN)
        Me.FRM_BREAK.Controls.Add(Me.CK_2WAY)
        Me.FRM_BREAK.Controls.Add(Me.FRM_SEVERED)
        Me.FRM_BREAK.Controls.Add(Me.LBL_PER)
        Me.FRM_BREAK.Controls.Add(Me.LBL_UNITVAL)
        Me.FRM_BREAK.Controls.Add(Me.LBL_VALUE)
        Me.FRM_BREAK.Controls.Add(Me.LBL_DAMAGE)
        Me.FRM_BREAK.Controls.Add(Me.LBL_PBREAK)
        Me.FRM_BREAK.Controls.Add(Me.LBL_ZBREAK)
        Me.FRM_BREAK.Controls.Add(Me.LBL_TIME)
        Me.FRM_BREAK.Controls.Add(Me.LBL_LOSTVOL)
        Me.FRM_BREAK.Controls.Add(Me.LBL_HR)
        Me.FRM_BREAK.Controls.Add(Me.LBL_MIN)
        Me.FRM_BREAK.Controls.Add(Me.ShapeContainer2)
        Me.FRM_BREAK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_BREAK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_BREAK.Location = New System.Drawing.Point(8, 4)
        Me.FRM_BREAK.Name = "FRM_BREAK"
        Me.FRM_BREAK.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_BREAK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_BREAK.Size = New System.Drawing.Size(624, 281)
        Me.FRM_BREAK.TabIndex = 0
        Me.FRM_BREAK.TabStop = False
        '
        'UNIT_LST_VOLUS1
        '
        Me.UNIT_LST_VOLUS1.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VOLUS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VOLUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VOLUS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VOLUS1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VOLUS1.Location = New System.Drawing.Point(260, 244)
        Me.UNIT_LST_VOLUS1.Name = "UNIT_LST_VOLUS1"
        Me.UNIT_LST_VOLUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VOLUS1.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_VOLUS1.TabIndex = 19
        Me.TT.SetToolTip(Me.UNIT_LST_VOLUS1, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_UNITVAL
        '
        Me.DAT_UNITVAL.AcceptsReturn = True
        Me.DAT_UNITVAL.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_UNITVAL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_UNITVAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_UNITVAL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_UNITVAL.Location = New System.Drawing.Point(96, 244)
        Me.DAT_UNITVAL.MaxLength = 0
        Me.DAT_UNITVAL.Multiline = True
        Me.DAT_UNITVAL.Name = "DAT_UNITVAL"
        Me.DAT_UNITVAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_UNITVAL.Size = New System.Drawing.Size(45, 22)
        Me.DAT_UNITVAL.TabIndex = 16
        Me.TT.SetToolTip(Me.DAT_UNITVAL, "Type A Value")
        '
        'UNIT_LST_COSTUS
        '
        Me.UNIT_LST_COSTUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_COSTUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_COSTUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_COSTUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_COSTUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_COSTUS.Location = New System.Drawing.Point(143, 244)
        Me.UNIT_LST_COSTUS.Name = "UNIT_LST_COSTUS"
        Me.UNIT_LST_COSTUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_COSTUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_COSTUS.TabIndex = 17
        Me.TT.SetToolTip(Me.UNIT_LST_COSTUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_VALUE
        '
        Me.DAT_VALUE.AcceptsReturn = True
        Me.DAT_VALUE.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VALUE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VALUE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VALUE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VALUE.Location = New System.Drawing.Point(456, 244)
        Me.DAT_VALUE.MaxLength = 0
        Me.DAT_VALUE.Multiline = True
        Me.DAT_VALUE.Name = "DAT_VALUE"
        Me.DAT_VALUE.ReadOnly = True
        Me.DAT_VALUE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VALUE.Size = New System.Drawing.Size(153, 22)
        Me.DAT_VALUE.TabIndex = 26
        Me.DAT_VALUE.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VALUE, "Calculated Value")
        '
        'OPT_SEVERED
        '
        Me.OPT_SEVERED.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_SEVERED.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_SEVERED.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_SEVERED.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_SEVERED.Location = New System.Drawing.Point(224, 17)
        Me.OPT_SEVERED.Name = "OPT_SEVERED"
        Me.OPT_SEVERED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_SEVERED.Size = New System.Drawing.Size(169, 17)
        Me.OPT_SEVERED.TabIndex = 3
        Me.OPT_SEVERED.TabStop = True
        Me.OPT_SEVERED.Tag = "1"
        Me.OPT_SEVERED.Text = "Completely Severed"
        Me.TT.SetToolTip(Me.OPT_SEVERED, "Select The Desired Option")
        Me.OPT_SEVERED.UseVisualStyleBackColor = False
        '
        'FRM_PUNCTURE
        '
        Me.FRM_PUNCTURE.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_PUNCTURE.Controls.Add(Me.DAT_EQD)
        Me.FRM_PUNCTURE.Controls.Add(Me.DAT_SHAPEFACT)
        Me.FRM_PUNCTURE.Controls.Add(Me.OPT_CIRCLE)
        Me.FRM_PUNCTURE.Controls.Add(Me.OPT_RECT)
        Me.FRM_PUNCTURE.Controls.Add(Me.OPT_IRREG)
        Me.FRM_PUNCTURE.Controls.Add(Me.DAT_D)
        Me.FRM_PUNCTURE.Controls.Add(Me.UNIT_LST_DUS)
        Me.FRM_PUNCTURE.Controls.Add(Me.DAT_DIMX)
        Me.FRM_PUNCTURE.Controls.Add(Me.DAT_DIMY)
        Me.FRM_PUNCTURE.Controls.Add(Me.UNIT_LST_LUS)
        Me.FRM_PUNCTURE.Controls.Add(Me.DAT_AREA)
        Me.FRM_PUNCTURE.Controls.Add(Me.UNIT_LST_AUS)
        Me.FRM_PUNCTURE.Controls.Add(Me.LBL_EQD)
        Me.FRM_PUNCTURE.Controls.Add(Me.LBL_SHAPEFACT)
        Me.FRM_PUNCTURE.Controls.Add(Me.LBL_X)
        Me.FRM_PUNCTURE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_PUNCTURE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_PUNCTURE.Location = New System.Drawing.Point(12, 36)
        Me.FRM_PUNCTURE.Name = "FRM_PUNCTURE"
        Me.FRM_PUNCTURE.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_PUNCTURE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_PUNCTURE.Size = New System.Drawing.Size(605, 153)
        Me.FRM_PUNCTURE.TabIndex = 5
        Me.FRM_PUNCTURE.TabStop = False
        Me.FRM_PUNCTURE.Text = "Puncture Size..."
        '
        'DAT_EQD
        '
        Me.DAT_EQD.AcceptsReturn = True
        Me.DAT_EQD.BackColor = System.Drawing.Color.Yellow
        Me.DAT_EQD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_EQD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_EQD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_EQD.Location = New System.Drawing.Point(200, 116)
        Me.DAT_EQD.MaxLength = 0
        Me.DAT_EQD.Multiline = True
        Me.DAT_EQD.Name = "DAT_EQD"
        Me.DAT_EQD.ReadOnly = True
        Me.DAT_EQD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_EQD.Size = New System.Drawing.Size(345, 22)
        Me.DAT_EQD.TabIndex = 18
        Me.DAT_EQD.TabStop = False
        Me.TT.SetToolTip(Me.DAT_EQD, "Calculated Value")
        '
        'DAT_SHAPEFACT
        '
        Me.DAT_SHAPEFACT.AcceptsReturn = True
        Me.DAT_SHAPEFACT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_SHAPEFACT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SHAPEFACT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SHAPEFACT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SHAPEFACT.Location = New System.Drawing.Point(200, 92)
        Me.DAT_SHAPEFACT.MaxLength = 0
        Me.DAT_SHAPEFACT.Multiline = True
        Me.DAT_SHAPEFACT.Name = "DAT_SHAPEFACT"
        Me.DAT_SHAPEFACT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SHAPEFACT.Size = New System.Drawing.Size(81, 22)
        Me.DAT_SHAPEFACT.TabIndex = 16
        Me.TT.SetToolTip(Me.DAT_SHAPEFACT, "Increases Or Decreases The Flow Rate Of The Puncture - Type A Value Greater Than " &
        "0")
        '
        'OPT_CIRCLE
        '
        Me.OPT_CIRCLE.AutoSize = True
        Me.OPT_CIRCLE.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_CIRCLE.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_CIRCLE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_CIRCLE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_CIRCLE.Location = New System.Drawing.Point(16, 24)
        Me.OPT_CIRCLE.Name = "OPT_CIRCLE"
        Me.OPT_CIRCLE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_CIRCLE.Size = New System.Drawing.Size(141, 18)
        Me.OPT_CIRCLE.TabIndex = 1
        Me.OPT_CIRCLE.TabStop = True
        Me.OPT_CIRCLE.Tag = "2"
        Me.OPT_CIRCLE.Text = "Circular Hole - Diameter:"
        Me.TT.SetToolTip(Me.OPT_CIRCLE, "Select If Puncture Was A Circular Hole")
        Me.OPT_CIRCLE.UseVisualStyleBackColor = False
        '
        'OPT_RECT
        '
        Me.OPT_RECT.AutoSize = True
        Me.OPT_RECT.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_RECT.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_RECT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_RECT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_RECT.Location = New System.Drawing.Point(16, 48)
        Me.OPT_RECT.Name = "OPT_RECT"
        Me.OPT_RECT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_RECT.Size = New System.Drawing.Size(175, 18)
        Me.OPT_RECT.TabIndex = 5
        Me.OPT_RECT.TabStop = True
        Me.OPT_RECT.Tag = "3"
        Me.OPT_RECT.Text = "Rectangular Hole - Dimensions:"
        Me.TT.SetToolTip(Me.OPT_RECT, "Select If Puncture Was A Rectangular Hole")
        Me.OPT_RECT.UseVisualStyleBackColor = False
        '
        'OPT_IRREG
        '
        Me.OPT_IRREG.AutoSize = True
        Me.OPT_IRREG.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_IRREG.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_IRREG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_IRREG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_IRREG.Location = New System.Drawing.Point(16, 72)
        Me.OPT_IRREG.Name = "OPT_IRREG"
        Me.OPT_IRREG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_IRREG.Size = New System.Drawing.Size(126, 18)
        Me.OPT_IRREG.TabIndex = 11
        Me.OPT_IRREG.TabStop = True
        Me.OPT_IRREG.Tag = "4"
        Me.OPT_IRREG.Text = "Irregular Area - Total:"
        Me.TT.SetToolTip(Me.OPT_IRREG, "Select If Puncture Was An Irregular Area")
        Me.OPT_IRREG.UseVisualStyleBackColor = False
        '
        'DAT_D
        '
        Me.DAT_D.AcceptsReturn = True
        Me.DAT_D.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_D.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_D.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_D.Location = New System.Drawing.Point(200, 20)
        Me.DAT_D.MaxLength = 0
        Me.DAT_D.Multiline = True
        Me.DAT_D.Name = "DAT_D"
        Me.DAT_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_D.Size = New System.Drawing.Size(81, 22)
        Me.DAT_D.TabIndex = 3
        Me.TT.SetToolTip(Me.DAT_D, "Type A Value")
        '
        'UNIT_LST_DUS
        '
        Me.UNIT_LST_DUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DUS.Location = New System.Drawing.Point(284, 20)
        Me.UNIT_LST_DUS.Name = "UNIT_LST_DUS"
        Me.UNIT_LST_DUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_DUS.TabIndex = 4
        Me.TT.SetToolTip(Me.UNIT_LST_DUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_DIMX
        '
        Me.DAT_DIMX.AcceptsReturn = True
        Me.DAT_DIMX.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_DIMX.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DIMX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DIMX.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DIMX.Location = New System.Drawing.Point(200, 44)
        Me.DAT_DIMX.MaxLength = 0
        Me.DAT_DIMX.Multiline = True
        Me.DAT_DIMX.Name = "DAT_DIMX"
        Me.DAT_DIMX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DIMX.Size = New System.Drawing.Size(81, 22)
        Me.DAT_DIMX.TabIndex = 7
        Me.TT.SetToolTip(Me.DAT_DIMX, "Type A Value")
        '
        'DAT_DIMY
        '
        Me.DAT_DIMY.AcceptsReturn = True
        Me.DAT_DIMY.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_DIMY.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DIMY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DIMY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DIMY.Location = New System.Drawing.Point(306, 44)
        Me.DAT_DIMY.MaxLength = 0
        Me.DAT_DIMY.Multiline = True
        Me.DAT_DIMY.Name = "DAT_DIMY"
        Me.DAT_DIMY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DIMY.Size = New System.Drawing.Size(81, 22)
        Me.DAT_DIMY.TabIndex = 9
        Me.TT.SetToolTip(Me.DAT_DIMY, "Type A Value")
        '
        'UNIT_LST_LUS
        '
        Me.UNIT_LST_LUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_LUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_LUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_LUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_LUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_LUS.Location = New System.Drawing.Point(390, 44)
        Me.UNIT_LST_LUS.Name = "UNIT_LST_LUS"
        Me.UNIT_LST_LUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_LUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_LUS.TabIndex = 10
        Me.TT.SetToolTip(Me.UNIT_LST_LUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_AREA
        '
        Me.DAT_AREA.AcceptsReturn = True
        Me.DAT_AREA.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_AREA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_AREA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_AREA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_AREA.Location = New System.Drawing.Point(200, 68)
        Me.DAT_AREA.MaxLength = 0
        Me.DAT_AREA.Multiline = True
        Me.DAT_AREA.Name = "DAT_AREA"
        Me.DAT_AREA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_AREA.Size = New System.Drawing.Size(81, 22)
        Me.DAT_AREA.TabIndex = 13
        Me.TT.SetToolTip(Me.DAT_AREA, "Type A Value")
        '
        'UNIT_LST_AUS
        '
        Me.UNIT_LST_AUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_AUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_AUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_AUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_AUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_AUS.Location = New System.Drawing.Point(284, 68)
        Me.UNIT_LST_AUS.Name = "UNIT_LST_AUS"
        Me.UNIT_LST_AUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_AUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_AUS.TabIndex = 14
        Me.TT.SetToolTip(Me.UNIT_LST_AUS, "Dimensional Units - Select A Unit From The List")
        '
        'LBL_EQD
        '
        Me.LBL_EQD.AutoSize = True
        Me.LBL_EQD.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EQD.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EQD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EQD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EQD.Location = New System.Drawing.Point(16, 120)
        Me.LBL_EQD.Name = "LBL_EQD"
        Me.LBL_EQD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EQD.Size = New System.Drawing.Size(150, 14)
        Me.LBL_EQD.TabIndex = 17
        Me.LBL_EQD.Text = "Equivalent Puncture Diameter:"
        '
        'LBL_SHAPEFACT
        '
        Me.LBL_SHAPEFACT.AutoSize = True
        Me.LBL_SHAPEFACT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SHAPEFACT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SHAPEFACT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SHAPEFACT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SHAPEFACT.Location = New System.Drawing.Point(16, 96)
        Me.LBL_SHAPEFACT.Name = "LBL_SHAPEFACT"
        Me.LBL_SHAPEFACT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SHAPEFACT.Size = New System.Drawing.Size(75, 14)
        Me.LBL_SHAPEFACT.TabIndex = 15
        Me.LBL_SHAPEFACT.Text = "Shape Factor:"
        '
        'LBL_X
        '
        Me.LBL_X.AutoSize = True
        Me.LBL_X.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_X.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_X.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_X.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_X.Location = New System.Drawing.Point(288, 48)
        Me.LBL_X.Name = "LBL_X"
        Me.LBL_X.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_X.Size = New System.Drawing.Size(14, 14)
        Me.LBL_X.TabIndex = 8
        Me.LBL_X.Text = "X"
        '
        'OPT_PUNCTURE
        '
        Me.OPT_PUNCTURE.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_PUNCTURE.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_PUNCTURE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_PUNCTURE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_PUNCTURE.Location = New System.Drawing.Point(112, 17)
        Me.OPT_PUNCTURE.Name = "OPT_PUNCTURE"
        Me.OPT_PUNCTURE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_PUNCTURE.Size = New System.Drawing.Size(108, 17)
        Me.OPT_PUNCTURE.TabIndex = 2
        Me.OPT_PUNCTURE.TabStop = True
        Me.OPT_PUNCTURE.Tag = "0"
        Me.OPT_PUNCTURE.Text = "Puncture"
        Me.TT.SetToolTip(Me.OPT_PUNCTURE, "Select The Desired Option")
        Me.OPT_PUNCTURE.UseVisualStyleBackColor = False
        '
        'DAT_PBREAK
        '
        Me.DAT_PBREAK.AcceptsReturn = True
        Me.DAT_PBREAK.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PBREAK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PBREAK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PBREAK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PBREAK.Location = New System.Drawing.Point(456, 196)
        Me.DAT_PBREAK.MaxLength = 0
        Me.DAT_PBREAK.Multiline = True
        Me.DAT_PBREAK.Name = "DAT_PBREAK"
        Me.DAT_PBREAK.ReadOnly = True
        Me.DAT_PBREAK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PBREAK.Size = New System.Drawing.Size(153, 22)
        Me.DAT_PBREAK.TabIndex = 21
        Me.DAT_PBREAK.TabStop = False
        Me.TT.SetToolTip(Me.DAT_PBREAK, "Calculated Value")
        '
        'UNIT_LST_ZUS
        '
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(168, 196)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_ZUS.TabIndex = 9
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_ZBREAK
        '
        Me.DAT_ZBREAK.AcceptsReturn = True
        Me.DAT_ZBREAK.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_ZBREAK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ZBREAK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ZBREAK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ZBREAK.Location = New System.Drawing.Point(96, 196)
        Me.DAT_ZBREAK.MaxLength = 0
        Me.DAT_ZBREAK.Multiline = True
        Me.DAT_ZBREAK.Name = "DAT_ZBREAK"
        Me.DAT_ZBREAK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ZBREAK.Size = New System.Drawing.Size(69, 22)
        Me.DAT_ZBREAK.TabIndex = 8
        Me.TT.SetToolTip(Me.DAT_ZBREAK, "Type A Value")
        '
        'UNIT_LST_VOLUS2
        '
        Me.UNIT_LST_VOLUS2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VOLUS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VOLUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VOLUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VOLUS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VOLUS2.Location = New System.Drawing.Point(520, 220)
        Me.UNIT_LST_VOLUS2.Name = "UNIT_LST_VOLUS2"
        Me.UNIT_LST_VOLUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VOLUS2.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_VOLUS2.TabIndex = 24
        Me.TT.SetToolTip(Me.UNIT_LST_VOLUS2, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_LOSTVOL
        '
        Me.DAT_LOSTVOL.AcceptsReturn = True
        Me.DAT_LOSTVOL.BackColor = System.Drawing.Color.Yellow
        Me.DAT_LOSTVOL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_LOSTVOL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LOSTVOL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LOSTVOL.Location = New System.Drawing.Point(456, 220)
        Me.DAT_LOSTVOL.MaxLength = 0
        Me.DAT_LOSTVOL.Multiline = True
        Me.DAT_LOSTVOL.Name = "DAT_LOSTVOL"
        Me.DAT_LOSTVOL.ReadOnly = True
        Me.DAT_LOSTVOL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LOSTVOL.Size = New System.Drawing.Size(61, 22)
        Me.DAT_LOSTVOL.TabIndex = 23
        Me.DAT_LOSTVOL.TabStop = False
        Me.TT.SetToolTip(Me.DAT_LOSTVOL, "Calculated Value")
        '
        'DAT_HR
        '
        Me.DAT_HR.AcceptsReturn = True
        Me.DAT_HR.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_HR.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_HR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_HR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_HR.Location = New System.Drawing.Point(96, 220)
        Me.DAT_HR.MaxLength = 0
        Me.DAT_HR.Multiline = True
        Me.DAT_HR.Name = "DAT_HR"
        Me.DAT_HR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_HR.Size = New System.Drawing.Size(45, 22)
        Me.DAT_HR.TabIndex = 11
        Me.TT.SetToolTip(Me.DAT_HR, "Type A Value")
        '
        'DAT_MIN
        '
        Me.DAT_MIN.AcceptsReturn = True
        Me.DAT_MIN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_MIN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MIN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MIN.Location = New System.Drawing.Point(188, 220)
        Me.DAT_MIN.MaxLength = 0
        Me.DAT_MIN.Multiline = True
        Me.DAT_MIN.Name = "DAT_MIN"
        Me.DAT_MIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MIN.Size = New System.Drawing.Size(45, 22)
        Me.DAT_MIN.TabIndex = 13
        Me.TT.SetToolTip(Me.DAT_MIN, "Type A Value")
        '
        'CK_2WAY
        '
        Me.CK_2WAY.BackColor = System.Drawing.SystemColors.Control
        Me.CK_2WAY.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_2WAY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_2WAY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_2WAY.Location = New System.Drawing.Point(476, 17)
        Me.CK_2WAY.Name = "CK_2WAY"
        Me.CK_2WAY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_2WAY.Size = New System.Drawing.Size(141, 17)
        Me.CK_2WAY.TabIndex = 4
        Me.CK_2WAY.Text = "Two-Way Supply"
        Me.TT.SetToolTip(Me.CK_2WAY, "Select To Indicate There Are Two Feeds Towards The Break")
        Me.CK_2WAY.UseVisualStyleBackColor = False
        '
        'FRM_SEVERED
        '
        Me.FRM_SEVERED.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_SEVERED.Controls.Add(Me.LBL_SEVERED)
        Me.FRM_SEVERED.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_SEVERED.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_SEVERED.Location = New System.Drawing.Point(12, 36)
        Me.FRM_SEVERED.Name = "FRM_SEVERED"
        Me.FRM_SEVERED.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_SEVERED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_SEVERED.Size = New System.Drawing.Size(561, 153)
        Me.FRM_SEVERED.TabIndex = 6
        Me.FRM_SEVERED.TabStop = False
        Me.FRM_SEVERED.Text = "Puncture Size..."
        '
        'LBL_SEVERED
        '
        Me.LBL_SEVERED.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SEVERED.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SEVERED.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SEVERED.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SEVERED.Location = New System.Drawing.Point(16, 20)
        Me.LBL_SEVERED.Name = "LBL_SEVERED"
        Me.LBL_SEVERED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SEVERED.Size = New System.Drawing.Size(526, 77)
        Me.LBL_SEVERED.TabIndex = 0
        Me.LBL_SEVERED.Text = "The Puncture Data Is Not Used When The Completely Severed Option Is Selected. Ent" &
    "er The Appropriate Pipe Data On The Supply 1 And Supply 2 Data Tabs..."
        '
        'LBL_PER
        '
        Me.LBL_PER.AutoSize = True
        Me.LBL_PER.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PER.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PER.Location = New System.Drawing.Point(236, 247)
        Me.LBL_PER.Name = "LBL_PER"
        Me.LBL_PER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PER.Size = New System.Drawing.Size(23, 14)
        Me.LBL_PER.TabIndex = 18
        Me.LBL_PER.Text = "per"
        '
        'LBL_UNITVAL
        '
        Me.LBL_UNITVAL.AutoSize = True
        Me.LBL_UNITVAL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_UNITVAL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_UNITVAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_UNITVAL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_UNITVAL.Location = New System.Drawing.Point(16, 248)
        Me.LBL_UNITVAL.Name = "LBL_UNITVAL"
        Me.LBL_UNITVAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_UNITVAL.Size = New System.Drawing.Size(58, 14)
        Me.LBL_UNITVAL.TabIndex = 15
        Me.LBL_UNITVAL.Text = "Unit Value:"
        '
        'LBL_VALUE
        '
        Me.LBL_VALUE.AutoSize = True
        Me.LBL_VALUE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VALUE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VALUE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VALUE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VALUE.Location = New System.Drawing.Point(370, 248)
        Me.LBL_VALUE.Name = "LBL_VALUE"
        Me.LBL_VALUE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VALUE.Size = New System.Drawing.Size(62, 14)
        Me.LBL_VALUE.TabIndex = 25
        Me.LBL_VALUE.Text = "Total Value:"
        '
        'LBL_DAMAGE
        '
        Me.LBL_DAMAGE.AutoSize = True
        Me.LBL_DAMAGE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DAMAGE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DAMAGE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DAMAGE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DAMAGE.Location = New System.Drawing.Point(16, 16)
        Me.LBL_DAMAGE.Name = "LBL_DAMAGE"
        Me.LBL_DAMAGE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DAMAGE.Size = New System.Drawing.Size(75, 14)
        Me.LBL_DAMAGE.TabIndex = 1
        Me.LBL_DAMAGE.Text = "Damage Type:"
        '
        'LBL_PBREAK
        '
        Me.LBL_PBREAK.AutoSize = True
        Me.LBL_PBREAK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PBREAK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PBREAK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PBREAK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PBREAK.Location = New System.Drawing.Point(370, 200)
        Me.LBL_PBREAK.Name = "LBL_PBREAK"
        Me.LBL_PBREAK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PBREAK.Size = New System.Drawing.Size(85, 14)
        Me.LBL_PBREAK.TabIndex = 20
        Me.LBL_PBREAK.Text = "Break Pressure:"
        '
        'LBL_ZBREAK
        '
        Me.LBL_ZBREAK.AutoSize = True
        Me.LBL_ZBREAK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ZBREAK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ZBREAK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ZBREAK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ZBREAK.Location = New System.Drawing.Point(16, 200)
        Me.LBL_ZBREAK.Name = "LBL_ZBREAK"
        Me.LBL_ZBREAK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ZBREAK.Size = New System.Drawing.Size(53, 14)
        Me.LBL_ZBREAK.TabIndex = 7
        Me.LBL_ZBREAK.Text = "Elevation:"
        '
        'LBL_TIME
        '
        Me.LBL_TIME.AutoSize = True
        Me.LBL_TIME.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TIME.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TIME.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TIME.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TIME.Location = New System.Drawing.Point(16, 224)
        Me.LBL_TIME.Name = "LBL_TIME"
        Me.LBL_TIME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TIME.Size = New System.Drawing.Size(50, 14)
        Me.LBL_TIME.TabIndex = 10
        Me.LBL_TIME.Text = "Duration:"
        '
        'LBL_LOSTVOL
        '
        Me.LBL_LOSTVOL.AutoSize = True
        Me.LBL_LOSTVOL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_LOSTVOL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LOSTVOL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_LOSTVOL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_LOSTVOL.Location = New System.Drawing.Point(370, 224)
        Me.LBL_LOSTVOL.Name = "LBL_LOSTVOL"
        Me.LBL_LOSTVOL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LOSTVOL.Size = New System.Drawing.Size(69, 14)
        Me.LBL_LOSTVOL.TabIndex = 22
        Me.LBL_LOSTVOL.Text = "Lost Volume:"
        '
        'LBL_HR
        '
        Me.LBL_HR.AutoSize = True
        Me.LBL_HR.BackColor = System.Drawing.Color.Transparent
        Me.LBL_HR.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_HR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_HR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_HR.Location = New System.Drawing.Point(148, 224)
        Me.LBL_HR.Name = "LBL_HR"
        Me.LBL_HR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_HR.Size = New System.Drawing.Size(36, 14)
        Me.LBL_HR.TabIndex = 12
        Me.LBL_HR.Text = "Hours"
        '
        'LBL_MIN
        '
        Me.LBL_MIN.AutoSize = True
        Me.LBL_MIN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MIN.Location = New System.Drawing.Point(236, 224)
        Me.LBL_MIN.Name = "LBL_MIN"
        Me.LBL_MIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MIN.Size = New System.Drawing.Size(44, 14)
        Me.LBL_MIN.TabIndex = 14
        Me.LBL_MIN.Text = "Minutes"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LN_9})
        Me.ShapeContainer2.Size = New System.Drawing.Size(624, 268)
        Me.ShapeContainer2.TabIndex = 0
        Me.ShapeContainer2.TabStop = False
        '
        'LN_9
        '
        Me.LN_9.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_9.Enabled = False
        Me.LN_9.Name = "LN_9"
        Me.LN_9.X1 = 356
        Me.LN_9.X2 = 356
        Me.LN_9.Y1 = 188
        Me.LN_9.Y2 = 259
        '
        'CMD_BACK1
        '
        Me.CMD_BACK1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK1.Location = New System.Drawing.Point(8, 288)
        Me.CMD_BACK1.Name = "CMD_BACK1"
        Me.CMD_BACK1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK1.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK1.TabIndex = 25
        Me.CMD_BACK1.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK1, "Click To Display The Previous Data Tab")
        Me.CMD_BACK1.UseVisualStyleBackColor = False
        '
        'CMD_NEXT1
        '
        Me.CMD_NEXT1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT1.Location = New System.Drawing.Point(575, 288)
        Me.CMD_NEXT1.Name = "CMD_NEXT1"
        Me.CMD_NEXT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT1.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT1.TabIndex = 26
        Me.CMD_NEXT1.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT1, "Click To Display The Next Data Tab")
        Me.CMD_NEXT1.UseVisualStyleBackColor = False
        '
        'TB_SUPPLY1
        '
        Me.TB_SUPPLY1.Controls.Add(Me.FRM_CALC1)
        Me.TB_SUPPLY1.Controls.Add(Me.FRM_COND1)
        Me.TB_SUPPLY1.Controls.Add(Me.FRM_PIPE)
        Me.TB_SUPPLY1.Controls.Add(Me.FRM_COMP1)
        Me.TB_SUPPLY1.Controls.Add(Me.CMD_BACK2)
        Me.TB_SUPPLY1.Controls.Add(Me.CMD_NEXT2)
        Me.TB_SUPPLY1.Location = New System.Drawing.Point(4, 22)
        Me.TB_SUPPLY1.Name = "TB_SUPPLY1"
        Me.TB_SUPPLY1.Size = New System.Drawing.Size(639, 327)
        Me.TB_SUPPLY1.TabIndex = 1
        Me.TB_SUPPLY1.Text = "Supply 1 Data"
        '
        'FRM_CALC1
        '
        Me.FRM_CALC1.Controls.Add(Me.DAT_POUT1)
        Me.FRM_CALC1.Controls.Add(Me.UNIT_LST_QUS2)
        Me.FRM_CALC1.Controls.Add(Me.DAT_Q1)
        Me.FRM_CALC1.Controls.Add(Me.LBL_POUT1)
        Me.FRM_CALC1.Controls.Add(Me.LBL_Q1)
        Me.FRM_CALC1.Location = New System.Drawing.Point(320, 192)
        Me.FRM_CALC1.Name = "FRM_CALC1"
        Me.FRM_CALC1.Size = New System.Drawing.Size(311, 81)
        Me.FRM_CALC1.TabIndex = 32
        Me.FRM_CALC1.TabStop = False
        Me.FRM_CALC1.Text = "Calculated Values..."
        '
        'DAT_POUT1
        '
        Me.DAT_POUT1.AcceptsReturn = True
        Me.DAT_POUT1.BackColor = System.Drawing.Color.Yellow
        Me.DAT_POUT1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_POUT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_POUT1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_POUT1.Location = New System.Drawing.Point(100, 44)
        Me.DAT_POUT1.MaxLength = 0
        Me.DAT_POUT1.Multiline = True
        Me.DAT_POUT1.Name = "DAT_POUT1"
        Me.DAT_POUT1.ReadOnly = True
        Me.DAT_POUT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_POUT1.Size = New System.Drawing.Size(173, 22)
        Me.DAT_POUT1.TabIndex = 31
        Me.DAT_POUT1.TabStop = False
        Me.TT.SetToolTip(Me.DAT_POUT1, "Calculated Value")
        '
        'UNIT_LST_QUS2
        '
        Me.UNIT_LST_QUS2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_QUS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_QUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_QUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_QUS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_QUS2.Location = New System.Drawing.Point(184, 20)
        Me.UNIT_LST_QUS2.Name = "UNIT_LST_QUS2"
        Me.UNIT_LST_QUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_QUS2.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_QUS2.TabIndex = 29
        Me.TT.SetToolTip(Me.UNIT_LST_QUS2, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_Q1
        '
        Me.DAT_Q1.AcceptsReturn = True
        Me.DAT_Q1.BackColor = System.Drawing.Color.Yellow
        Me.DAT_Q1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q1.Location = New System.Drawing.Point(100, 20)
        Me.DAT_Q1.MaxLength = 0
        Me.DAT_Q1.Multiline = True
        Me.DAT_Q1.Name = "DAT_Q1"
        Me.DAT_Q1.ReadOnly = True
        Me.DAT_Q1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q1.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Q1.TabIndex = 28
        Me.DAT_Q1.TabStop = False
        Me.TT.SetToolTip(Me.DAT_Q1, "Calculated Value")
        '
        'LBL_POUT1
        '
        Me.LBL_POUT1.AutoSize = True
        Me.LBL_POUT1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_POUT1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_POUT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_POUT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_POUT1.Location = New System.Drawing.Point(16, 48)
        Me.LBL_POUT1.Name = "LBL_POUT1"
        Me.LBL_POUT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_POUT1.Size = New System.Drawing.Size(74, 14)
        Me.LBL_POUT1.TabIndex = 30
        Me.LBL_POUT1.Text = "Out Pressure:"
        '
        'LBL_Q1
        '
        Me.LBL_Q1.AutoSize = True
        Me.LBL_Q1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Q1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Q1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Q1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Q1.Location = New System.Drawing.Point(16, 24)
        Me.LBL_Q1.Name = "LBL_Q1"
        Me.LBL_Q1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Q1.Size = New System.Drawing.Size(59, 14)
        Me.LBL_Q1.TabIndex = 27
        Me.LBL_Q1.Text = "Flow Rate:"
        '
        'FRM_COND1
        '
        Me.FRM_COND1.Controls.Add(Me.UNIT_LST_QUS1)
        Me.FRM_COND1.Controls.Add(Me.DAT_QLIM1)
        Me.FRM_COND1.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_COND1.Controls.Add(Me.DAT_P1)
        Me.FRM_COND1.Controls.Add(Me.DAT_Z1)
        Me.FRM_COND1.Controls.Add(Me.DAT_T1)
        Me.FRM_COND1.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_COND1.Controls.Add(Me.CK_QLIM1)
        Me.FRM_COND1.Controls.Add(Me.UNITS_Z1)
        Me.FRM_COND1.Controls.Add(Me.LBL_Z1)
        Me.FRM_COND1.Controls.Add(Me.LBL_P1)
        Me.FRM_COND1.Controls.Add(Me.LBL_T1)
        Me.FRM_COND1.Location = New System.Drawing.Point(320, 4)
        Me.FRM_COND1.Name = "FRM_COND1"
        Me.FRM_COND1.Size = New System.Drawing.Size(311, 185)
        Me.FRM_COND1.TabIndex = 3
        Me.FRM_COND1.TabStop = False
        Me.FRM_COND1.Text = "Supply End Conditions..."
        '
        'UNIT_LST_QUS1
        '
        Me.UNIT_LST_QUS1.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_QUS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_QUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_QUS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_QUS1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_QUS1.Location = New System.Drawing.Point(184, 92)
        Me.UNIT_LST_QUS1.Name = "UNIT_LST_QUS1"
        Me.UNIT_LST_QUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_QUS1.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_QUS1.TabIndex = 25
        Me.TT.SetToolTip(Me.UNIT_LST_QUS1, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_QLIM1
        '
        Me.DAT_QLIM1.AcceptsReturn = True
        Me.DAT_QLIM1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_QLIM1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_QLIM1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_QLIM1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_QLIM1.Location = New System.Drawing.Point(100, 92)
        Me.DAT_QLIM1.MaxLength = 0
        Me.DAT_QLIM1.Multiline = True
        Me.DAT_QLIM1.Name = "DAT_QLIM1"
        Me.DAT_QLIM1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_QLIM1.Size = New System.Drawing.Size(81, 22)
        Me.DAT_QLIM1.TabIndex = 24
        Me.TT.SetToolTip(Me.DAT_QLIM1, "Type 0 For Unlimited Or Type A Limit Value ")
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(184, 20)
        Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
        Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS.Sorted = True
        Me.UNIT_LST_PUS.TabIndex = 15
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_P1
        '
        Me.DAT_P1.AcceptsReturn = True
        Me.DAT_P1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_P1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_P1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_P1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_P1.Location = New System.Drawing.Point(100, 20)
        Me.DAT_P1.MaxLength = 0
        Me.DAT_P1.Multiline = True
        Me.DAT_P1.Name = "DAT_P1"
        Me.DAT_P1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_P1.Size = New System.Drawing.Size(81, 22)
        Me.DAT_P1.TabIndex = 14
        Me.TT.SetToolTip(Me.DAT_P1, "Type A Value")
        '
        'DAT_Z1
        '
        Me.DAT_Z1.AcceptsReturn = True
        Me.DAT_Z1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z1.Location = New System.Drawing.Point(100, 44)
        Me.DAT_Z1.MaxLength = 0
        Me.DAT_Z1.Multiline = True
        Me.DAT_Z1.Name = "DAT_Z1"
        Me.DAT_Z1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z1.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Z1.TabIndex = 17
        Me.TT.SetToolTip(Me.DAT_Z1, "Type A Value")
        '
        'DAT_T1
        '
        Me.DAT_T1.AcceptsReturn = True
        Me.DAT_T1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_T1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T1.Location = New System.Drawing.Point(100, 68)
        Me.DAT_T1.MaxLength = 0
        Me.DAT_T1.Multiline = True
        Me.DAT_T1.Name = "DAT_T1"
        Me.DAT_T1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T1.Size = New System.Drawing.Size(81, 22)
        Me.DAT_T1.TabIndex = 20
        Me.TT.SetToolTip(Me.DAT_T1, "Type A Value")
        '
        'UNIT_LST_TUS
        '
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(184, 68)
        Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
        Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_TUS.TabIndex = 21
        Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
        '
        'CK_QLIM1
        '
        Me.CK_QLIM1.AutoSize = True
        Me.CK_QLIM1.BackColor = System.Drawing.SystemColors.Control
        Me.CK_QLIM1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_QLIM1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_QLIM1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_QLIM1.Location = New System.Drawing.Point(16, 96)
        Me.CK_QLIM1.Name = "CK_QLIM1"
        Me.CK_QLIM1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_QLIM1.Size = New System.Drawing.Size(77, 18)
        Me.CK_QLIM1.TabIndex = 22
        Me.CK_QLIM1.Text = "Flow Limit:"
        Me.TT.SetToolTip(Me.CK_QLIM1, "Select To Enter A Limiting Flow Rate Value")
        Me.CK_QLIM1.UseVisualStyleBackColor = False
        '
        'UNITS_Z1
        '
        Me.UNITS_Z1.AutoSize = True
        Me.UNITS_Z1.BackColor = System.Drawing.SystemColors.Control
        Me.UNITS_Z1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_Z1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_Z1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_Z1.Location = New System.Drawing.Point(188, 48)
        Me.UNITS_Z1.Name = "UNITS_Z1"
        Me.UNITS_Z1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_Z1.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_Z1.TabIndex = 18
        Me.UNITS_Z1.Text = "Units"
        '
        'LBL_Z1
        '
        Me.LBL_Z1.AutoSize = True
        Me.LBL_Z1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z1.Location = New System.Drawing.Point(16, 48)
        Me.LBL_Z1.Name = "LBL_Z1"
        Me.LBL_Z1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z1.Size = New System.Drawing.Size(53, 14)
        Me.LBL_Z1.TabIndex = 16
        Me.LBL_Z1.Text = "Elevation:"
        '
        'LBL_P1
        '
        Me.LBL_P1.AutoSize = True
        Me.LBL_P1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_P1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_P1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_P1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_P1.Location = New System.Drawing.Point(16, 24)
        Me.LBL_P1.Name = "LBL_P1"
        Me.LBL_P1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_P1.Size = New System.Drawing.Size(54, 14)
        Me.LBL_P1.TabIndex = 13
        Me.LBL_P1.Text = "Pressure:"
        '
        'LBL_T1
        '
        Me.LBL_T1.AutoSize = True
        Me.LBL_T1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_T1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_T1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_T1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_T1.Location = New System.Drawing.Point(16, 72)
        Me.LBL_T1.Name = "LBL_T1"
        Me.LBL_T1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_T1.Size = New System.Drawing.Size(70, 14)
        Me.LBL_T1.TabIndex = 19
        Me.LBL_T1.Text = "Temperature:"
        '
        'FRM_PIPE
        '
        Me.FRM_PIPE.Controls.Add(Me.LST_EQ)
        Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_EUS)
        Me.FRM_PIPE.Controls.Add(Me.DAT_E)
        Me.FRM_PIPE.Controls.Add(Me.LBL_EQN)
        Me.FRM_PIPE.Controls.Add(Me.LBL_EFF)
        Me.FRM_PIPE.Location = New System.Drawing.Point(8, 192)
        Me.FRM_PIPE.Name = "FRM_PIPE"
        Me.FRM_PIPE.Size = New System.Drawing.Size(297, 81)
        Me.FRM_PIPE.TabIndex = 2
        Me.FRM_PIPE.TabStop = False
        Me.FRM_PIPE.Text = "Pipe Data..."
        '
        'LST_EQ
        '
        Me.LST_EQ.BackColor = System.Drawing.SystemColors.Window
        Me.LST_EQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_EQ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_EQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_EQ.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_EQ.Location = New System.Drawing.Point(128, 44)
        Me.LST_EQ.Name = "LST_EQ"
        Me.LST_EQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_EQ.Size = New System.Drawing.Size(153, 22)
        Me.LST_EQ.TabIndex = 11
        Me.TT.SetToolTip(Me.LST_EQ, "Select An Item From The List")
        '
        'UNIT_LST_EUS
        '
        Me.UNIT_LST_EUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_EUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_EUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_EUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_EUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_EUS.Location = New System.Drawing.Point(191, 20)
        Me.UNIT_LST_EUS.Name = "UNIT_LST_EUS"
        Me.UNIT_LST_EUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_EUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_EUS.TabIndex = 9
        Me.TT.SetToolTip(Me.UNIT_LST_EUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_E
        '
        Me.DAT_E.AcceptsReturn = True
        Me.DAT_E.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_E.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_E.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_E.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_E.Location = New System.Drawing.Point(128, 20)
        Me.DAT_E.MaxLength = 0
        Me.DAT_E.Multiline = True
        Me.DAT_E.Name = "DAT_E"
        Me.DAT_E.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_E.Size = New System.Drawing.Size(61, 22)
        Me.DAT_E.TabIndex = 8
        Me.TT.SetToolTip(Me.DAT_E, "Type A Value")
        '
        'LBL_EQN
        '
        Me.LBL_EQN.AutoSize = True
        Me.LBL_EQN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EQN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EQN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EQN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EQN.Location = New System.Drawing.Point(16, 48)
        Me.LBL_EQN.Name = "LBL_EQN"
        Me.LBL_EQN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EQN.Size = New System.Drawing.Size(101, 14)
        Me.LBL_EQN.TabIndex = 10
        Me.LBL_EQN.Text = "Pipe Flow Equation:"
        '
        'LBL_EFF
        '
        Me.LBL_EFF.AutoSize = True
        Me.LBL_EFF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EFF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EFF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EFF.Location = New System.Drawing.Point(16, 24)
        Me.LBL_EFF.Name = "LBL_EFF"
        Me.LBL_EFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EFF.Size = New System.Drawing.Size(58, 14)
        Me.LBL_EFF.TabIndex = 7
        Me.LBL_EFF.Text = "Efficiency:"
        '
        'FRM_COMP1
        '
        Me.FRM_COMP1.Controls.Add(Me.COMP_1)
        Me.FRM_COMP1.Controls.Add(Me.CMD_CMP_CLR1)
        Me.FRM_COMP1.Controls.Add(Me.CMD_CMP_INS1)
        Me.FRM_COMP1.Controls.Add(Me.CMD_CMP_DEL1)
        Me.FRM_COMP1.Controls.Add(Me.CMD_CMP_ADD1)
        Me.FRM_COMP1.Location = New System.Drawing.Point(8, 4)
        Me.FRM_COMP1.Name = "FRM_COMP1"
        Me.FRM_COMP1.Size = New System.Drawing.Size(297, 185)
        Me.FRM_COMP1.TabIndex = 1
        Me.FRM_COMP1.TabStop = False
        Me.FRM_COMP1.Text = "Components..."
        '
        'COMP_1
        '
        Me.COMP_1.BackColor = System.Drawing.SystemColors.Window
        Me.COMP_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.COMP_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMP_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.COMP_1.ItemHeight = 14
        Me.COMP_1.Location = New System.Drawing.Point(16, 20)
        Me.COMP_1.Name = "COMP_1"
        Me.COMP_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.COMP_1.Size = New System.Drawing.Size(265, 88)
        Me.COMP_1.TabIndex = 2
        Me.TT.SetToolTip(Me.COMP_1, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        '
        'CMD_CMP_CLR1
        '
        Me.CMD_CMP_CLR1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CMP_CLR1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CMP_CLR1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CMP_CLR1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CMP_CLR1.Location = New System.Drawing.Point(151, 144)
        Me.CMD_CMP_CLR1.Name = "CMD_CMP_CLR1"
        Me.CMD_CMP_CLR1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CMP_CLR1.Size = New System.Drawing.Size(131, 25)
        Me.CMD_CMP_CLR1.TabIndex = 6
        Me.CMD_CMP_CLR1.Text = "Clear"
        Me.TT.SetToolTip(Me.CMD_CMP_CLR1, "Click To Clear The List")
        Me.CMD_CMP_CLR1.UseVisualStyleBackColor = False
        '
        'CMD_CMP_INS1
        '
        Me.CMD_CMP_INS1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CMP_INS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CMP_INS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CMP_INS1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CMP_INS1.Location = New System.Drawing.Point(16, 144)
        Me.CMD_CMP_INS1.Name = "CMD_CMP_INS1"
        Me.CMD_CMP_INS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CMP_INS1.Size = New System.Drawing.Size(131, 25)
        Me.CMD_CMP_INS1.TabIndex = 5
        Me.CMD_CMP_INS1.Text = "Insert"
        Me.TT.SetToolTip(Me.CMD_CMP_INS1, "Click To Insert An Item To The List")
        Me.CMD_CMP_INS1.UseVisualStyleBackColor = False
        '
        'CMD_CMP_DEL1
        '
        Me.CMD_CMP_DEL1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CMP_DEL1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CMP_DEL1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CMP_DEL1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CMP_DEL1.Location = New System.Drawing.Point(151, 116)
        Me.CMD_CMP_DEL1.Name = "CMD_CMP_DEL1"
        Me.CMD_CMP_DEL1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CMP_DEL1.Size = New System.Drawing.Size(131, 25)
        Me.CMD_CMP_DEL1.TabIndex = 4
        Me.CMD_CMP_DEL1.Text = "Delete"
        Me.TT.SetToolTip(Me.CMD_CMP_DEL1, "Click To Delete The Selected Item From The List")
        Me.CMD_CMP_DEL1.UseVisualStyleBackColor = False
        '
        'CMD_CMP_ADD1
        '
        Me.CMD_CMP_ADD1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CMP_ADD1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CMP_ADD1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CMP_ADD1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CMP_ADD1.Location = New System.Drawing.Point(16, 116)
        Me.CMD_CMP_ADD1.Name = "CMD_CMP_ADD1"
        Me.CMD_CMP_ADD1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CMP_ADD1.Size = New System.Drawing.Size(131, 25)
        Me.CMD_CMP_ADD1.TabIndex = 3
        Me.CMD_CMP_ADD1.Text = "Add"
        Me.TT.SetToolTip(Me.CMD_CMP_ADD1, "Click To Add An Item To The List")
        Me.CMD_CMP_ADD1.UseVisualStyleBackColor = False
        '
        'CMD_BACK2
        '
        Me.CMD_BACK2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK2.Location = New System.Drawing.Point(8, 288)
        Me.CMD_BACK2.Name = "CMD_BACK2"
        Me.CMD_BACK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK2.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK2.TabIndex = 30
        Me.CMD_BACK2.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK2, "Click To Display The Previous Data Tab")
        Me.CMD_BACK2.UseVisualStyleBackColor = False
        '
        'CMD_NEXT2
        '
        Me.CMD_NEXT2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT2.Location = New System.Drawing.Point(575, 288)
        Me.CMD_NEXT2.Name = "CMD_NEXT2"
        Me.CMD_NEXT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT2.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT2.TabIndex = 31
        Me.CMD_NEXT2.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT2, "Click To Display The Next Data Tab")
        Me.CMD_NEXT2.UseVisualStyleBackColor = False
        '
        'TB_SUPPLY2
        '
        Me.TB_SUPPLY2.Controls.Add(Me.FRM_CALC2)
        Me.TB_SUPPLY2.Controls.Add(Me.FRM_COND2)
        Me.TB_SUPPLY2.Controls.Add(Me.FRM_COMP2)
        Me.TB_SUPPLY2.Controls.Add(Me.CMD_BACK3)
        Me.TB_SUPPLY2.Controls.Add(Me.CMD_NEXT3)
        Me.TB_SUPPLY2.Location = New System.Drawing.Point(4, 22)
        Me.TB_SUPPLY2.Name = "TB_SUPPLY2"
        Me.TB_SUPPLY2.Size = New System.Drawing.Size(639, 327)
        Me.TB_SUPPLY2.TabIndex = 2
        Me.TB_SUPPLY2.Text = "Supply 2 Data"
        '
        'FRM_CALC2
        '
        Me.FRM_CALC2.Controls.Add(Me.DAT_POUT2)
        Me.FRM_CALC2.Controls.Add(Me.DAT_Q2)
        Me.FRM_CALC2.Controls.Add(Me.LBL_POUT2)
        Me.FRM_CALC2.Controls.Add(Me.LBL_Q2)
        Me.FRM_CALC2.Location = New System.Drawing.Point(320, 192)
        Me.FRM_CALC2.Name = "FRM_CALC2"
        Me.FRM_CALC2.Size = New System.Drawing.Size(311, 81)
        Me.FRM_CALC2.TabIndex = 24
        Me.FRM_CALC2.TabStop = False
        Me.FRM_CALC2.Text = "Calculated Values..."
        '
        'DAT_POUT2
        '
        Me.DAT_POUT2.AcceptsReturn = True
        Me.DAT_POUT2.BackColor = System.Drawing.Color.Yellow
        Me.DAT_POUT2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_POUT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_POUT2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_POUT2.Location = New System.Drawing.Point(100, 44)
        Me.DAT_POUT2.MaxLength = 0
        Me.DAT_POUT2.Multiline = True
        Me.DAT_POUT2.Name = "DAT_POUT2"
        Me.DAT_POUT2.ReadOnly = True
        Me.DAT_POUT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_POUT2.Size = New System.Drawing.Size(173, 22)
        Me.DAT_POUT2.TabIndex = 25
        Me.DAT_POUT2.TabStop = False
        Me.TT.SetToolTip(Me.DAT_POUT2, "Calculated Value")
        '
        'DAT_Q2
        '
        Me.DAT_Q2.AcceptsReturn = True
        Me.DAT_Q2.BackColor = System.Drawing.Color.Yellow
        Me.DAT_Q2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q2.Location = New System.Drawing.Point(100, 20)
        Me.DAT_Q2.MaxLength = 0
        Me.DAT_Q2.Multiline = True
        Me.DAT_Q2.Name = "DAT_Q2"
        Me.DAT_Q2.ReadOnly = True
        Me.DAT_Q2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q2.Size = New System.Drawing.Size(173, 22)
        Me.DAT_Q2.TabIndex = 23
        Me.DAT_Q2.TabStop = False
        Me.TT.SetToolTip(Me.DAT_Q2, "Calculated Value")
        '
        'LBL_POUT2
        '
        Me.LBL_POUT2.AutoSize = True
        Me.LBL_POUT2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_POUT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_POUT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_POUT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_POUT2.Location = New System.Drawing.Point(16, 48)
        Me.LBL_POUT2.Name = "LBL_POUT2"
        Me.LBL_POUT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_POUT2.Size = New System.Drawing.Size(74, 14)
        Me.LBL_POUT2.TabIndex = 24
        Me.LBL_POUT2.Text = "Out Pressure:"
        '
        'LBL_Q2
        '
        Me.LBL_Q2.AutoSize = True
        Me.LBL_Q2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Q2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Q2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Q2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Q2.Location = New System.Drawing.Point(16, 24)
        Me.LBL_Q2.Name = "LBL_Q2"
        Me.LBL_Q2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Q2.Size = New System.Drawing.Size(59, 14)
        Me.LBL_Q2.TabIndex = 22
        Me.LBL_Q2.Text = "Flow Rate:"
        '
        'FRM_COND2
        '
        Me.FRM_COND2.Controls.Add(Me.CK_QLIM2)
        Me.FRM_COND2.Controls.Add(Me.DAT_QLIM2)
        Me.FRM_COND2.Controls.Add(Me.DAT_T2)
        Me.FRM_COND2.Controls.Add(Me.DAT_Z2)
        Me.FRM_COND2.Controls.Add(Me.DAT_P2)
        Me.FRM_COND2.Controls.Add(Me.UNITS_Q)
        Me.FRM_COND2.Controls.Add(Me.LBL_T2)
        Me.FRM_COND2.Controls.Add(Me.LBL_P2)
        Me.FRM_COND2.Controls.Add(Me.LBL_Z2)
        Me.FRM_COND2.Controls.Add(Me.UNITS_T)
        Me.FRM_COND2.Controls.Add(Me.UNITS_Z2)
        Me.FRM_COND2.Controls.Add(Me.UNITS_P)
        Me.FRM_COND2.Location = New System.Drawing.Point(320, 4)
        Me.FRM_COND2.Name = "FRM_COND2"
        Me.FRM_COND2.Size = New System.Drawing.Size(311, 185)
        Me.FRM_COND2.TabIndex = 23
        Me.FRM_COND2.TabStop = False
        Me.FRM_COND2.Text = "Supply End Conditions..."
        '
        'CK_QLIM2
        '
        Me.CK_QLIM2.AutoSize = True
        Me.CK_QLIM2.BackColor = System.Drawing.SystemColors.Control
        Me.CK_QLIM2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_QLIM2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_QLIM2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_QLIM2.Location = New System.Drawing.Point(16, 96)
        Me.CK_QLIM2.Name = "CK_QLIM2"
        Me.CK_QLIM2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_QLIM2.Size = New System.Drawing.Size(77, 18)
        Me.CK_QLIM2.TabIndex = 17
        Me.CK_QLIM2.Text = "Flow Limit:"
        Me.TT.SetToolTip(Me.CK_QLIM2, "Select To Enter A Limiting Flow Rate Value")
        Me.CK_QLIM2.UseVisualStyleBackColor = False
        '
        'DAT_QLIM2
        '
        Me.DAT_QLIM2.AcceptsReturn = True
        Me.DAT_QLIM2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_QLIM2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_QLIM2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_QLIM2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_QLIM2.Location = New System.Drawing.Point(100, 92)
        Me.DAT_QLIM2.MaxLength = 0
        Me.DAT_QLIM2.Multiline = True
        Me.DAT_QLIM2.Name = "DAT_QLIM2"
        Me.DAT_QLIM2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_QLIM2.Size = New System.Drawing.Size(81, 22)
        Me.DAT_QLIM2.TabIndex = 19
        Me.TT.SetToolTip(Me.DAT_QLIM2, "Type 0 For Unlimited Or Type A Limit Value")
        '
        'DAT_T2
        '
        Me.DAT_T2.AcceptsReturn = True
        Me.DAT_T2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_T2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T2.Location = New System.Drawing.Point(100, 68)
        Me.DAT_T2.MaxLength = 0
        Me.DAT_T2.Multiline = True
        Me.DAT_T2.Name = "DAT_T2"
        Me.DAT_T2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T2.Size = New System.Drawing.Size(81, 22)
        Me.DAT_T2.TabIndex = 15
        Me.TT.SetToolTip(Me.DAT_T2, "Type A Value")
        '
        'DAT_Z2
        '
        Me.DAT_Z2.AcceptsReturn = True
        Me.DAT_Z2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z2.Location = New System.Drawing.Point(100, 44)
        Me.DAT_Z2.MaxLength = 0
        Me.DAT_Z2.Multiline = True
        Me.DAT_Z2.Name = "DAT_Z2"
        Me.DAT_Z2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z2.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Z2.TabIndex = 12
        Me.TT.SetToolTip(Me.DAT_Z2, "Type A Value")
        '
        'DAT_P2
        '
        Me.DAT_P2.AcceptsReturn = True
        Me.DAT_P2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_P2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_P2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_P2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_P2.Location = New System.Drawing.Point(100, 20)
        Me.DAT_P2.MaxLength = 0
        Me.DAT_P2.Multiline = True
        Me.DAT_P2.Name = "DAT_P2"
        Me.DAT_P2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_P2.Size = New System.Drawing.Size(81, 22)
        Me.DAT_P2.TabIndex = 9
        Me.TT.SetToolTip(Me.DAT_P2, "Type A Value")
        '
        'UNITS_Q
        '
        Me.UNITS_Q.AutoSize = True
        Me.UNITS_Q.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_Q.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_Q.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_Q.Location = New System.Drawing.Point(188, 96)
        Me.UNITS_Q.Name = "UNITS_Q"
        Me.UNITS_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_Q.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_Q.TabIndex = 20
        Me.UNITS_Q.Text = "Units"
        '
        'LBL_T2
        '
        Me.LBL_T2.AutoSize = True
        Me.LBL_T2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_T2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_T2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_T2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_T2.Location = New System.Drawing.Point(16, 72)
        Me.LBL_T2.Name = "LBL_T2"
        Me.LBL_T2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_T2.Size = New System.Drawing.Size(70, 14)
        Me.LBL_T2.TabIndex = 14
        Me.LBL_T2.Text = "Temperature:"
        '
        'LBL_P2
        '
        Me.LBL_P2.AutoSize = True
        Me.LBL_P2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_P2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_P2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_P2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_P2.Location = New System.Drawing.Point(16, 24)
        Me.LBL_P2.Name = "LBL_P2"
        Me.LBL_P2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_P2.Size = New System.Drawing.Size(54, 14)
        Me.LBL_P2.TabIndex = 8
        Me.LBL_P2.Text = "Pressure:"
        '
        'LBL_Z2
        '
        Me.LBL_Z2.AutoSize = True
        Me.LBL_Z2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z2.Location = New System.Drawing.Point(16, 48)
        Me.LBL_Z2.Name = "LBL_Z2"
        Me.LBL_Z2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z2.Size = New System.Drawing.Size(53, 14)
        Me.LBL_Z2.TabIndex = 11
        Me.LBL_Z2.Text = "Elevation:"
        '
        'UNITS_T
        '
        Me.UNITS_T.AutoSize = True
        Me.UNITS_T.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_T.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_T.Location = New System.Drawing.Point(188, 72)
        Me.UNITS_T.Name = "UNITS_T"
        Me.UNITS_T.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_T.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_T.TabIndex = 16
        Me.UNITS_T.Text = "Units"
        '
        'UNITS_Z2
        '
        Me.UNITS_Z2.AutoSize = True
        Me.UNITS_Z2.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_Z2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_Z2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_Z2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_Z2.Location = New System.Drawing.Point(188, 48)
        Me.UNITS_Z2.Name = "UNITS_Z2"
        Me.UNITS_Z2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_Z2.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_Z2.TabIndex = 13
        Me.UNITS_Z2.Text = "Units"
        '
        'UNITS_P
        '
        Me.UNITS_P.AutoSize = True
        Me.UNITS_P.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_P.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_P.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_P.Location = New System.Drawing.Point(188, 24)
        Me.UNITS_P.Name = "UNITS_P"
        Me.UNITS_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_P.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_P.TabIndex = 10
        Me.UNITS_P.Text = "Units"
        '
        'FRM_COMP2
        '
        Me.FRM_COMP2.Controls.Add(Me.CMD_CMP_CLR2)
        Me.FRM_COMP2.Controls.Add(Me.CMD_CMP_INS2)
        Me.FRM_COMP2.Controls.Add(Me.CMD_CMP_DEL2)
        Me.FRM_COMP2.Controls.Add(Me.CMD_CMP_ADD2)
        Me.FRM_COMP2.Controls.Add(Me.COMP_2)
        Me.FRM_COMP2.Location = New System.Drawing.Point(8, 4)
        Me.FRM_COMP2.Name = "FRM_COMP2"
        Me.FRM_COMP2.Size = New System.Drawing.Size(297, 269)
        Me.FRM_COMP2.TabIndex = 22
        Me.FRM_COMP2.TabStop = False
        Me.FRM_COMP2.Text = "Components..."
        '
        'CMD_CMP_CLR2
        '
        Me.CMD_CMP_CLR2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CMP_CLR2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CMP_CLR2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CMP_CLR2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CMP_CLR2.Location = New System.Drawing.Point(151, 215)
        Me.CMD_CMP_CLR2.Name = "CMD_CMP_CLR2"
        Me.CMD_CMP_CLR2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CMP_CLR2.Size = New System.Drawing.Size(131, 25)
        Me.CMD_CMP_CLR2.TabIndex = 6
        Me.CMD_CMP_CLR2.Text = "Clear"
        Me.TT.SetToolTip(Me.CMD_CMP_CLR2, "Click To Clear The List")
        Me.CMD_CMP_CLR2.UseVisualStyleBackColor = False
        '
        'CMD_CMP_INS2
        '
        Me.CMD_CMP_INS2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CMP_INS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CMP_INS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CMP_INS2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CMP_INS2.Location = New System.Drawing.Point(16, 215)
        Me.CMD_CMP_INS2.Name = "CMD_CMP_INS2"
        Me.CMD_CMP_INS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CMP_INS2.Size = New System.Drawing.Size(131, 25)
        Me.CMD_CMP_INS2.TabIndex = 5
        Me.CMD_CMP_INS2.Text = "Insert"
        Me.TT.SetToolTip(Me.CMD_CMP_INS2, "Click To Insert An Item To The List")
        Me.CMD_CMP_INS2.UseVisualStyleBackColor = False
        '
        'CMD_CMP_DEL2
        '
        Me.CMD_CMP_DEL2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CMP_DEL2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CMP_DEL2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CMP_DEL2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CMP_DEL2.Location = New System.Drawing.Point(151, 187)
        Me.CMD_CMP_DEL2.Name = "CMD_CMP_DEL2"
        Me.CMD_CMP_DEL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CMP_DEL2.Size = New System.Drawing.Size(131, 25)
        Me.CMD_CMP_DEL2.TabIndex = 4
        Me.CMD_CMP_DEL2.Text = "Delete"
        Me.TT.SetToolTip(Me.CMD_CMP_DEL2, "Click To Delete The Selected Item From The List")
        Me.CMD_CMP_DEL2.UseVisualStyleBackColor = False
        '
        'CMD_CMP_ADD2
        '
        Me.CMD_CMP_ADD2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CMP_ADD2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CMP_ADD2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CMP_ADD2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CMP_ADD2.Location = New System.Drawing.Point(16, 187)
        Me.CMD_CMP_ADD2.Name = "CMD_CMP_ADD2"
        Me.CMD_CMP_ADD2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CMP_ADD2.Size = New System.Drawing.Size(131, 25)
        Me.CMD_CMP_ADD2.TabIndex = 3
        Me.CMD_CMP_ADD2.Text = "Add"
        Me.TT.SetToolTip(Me.CMD_CMP_ADD2, "Click To Add An Item To The List")
        Me.CMD_CMP_ADD2.UseVisualStyleBackColor = False
        '
        'COMP_2
        '
        Me.COMP_2.BackColor = System.Drawing.SystemColors.Window
        Me.COMP_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.COMP_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMP_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.COMP_2.ItemHeight = 14
        Me.COMP_2.Location = New System.Drawing.Point(16, 20)
        Me.COMP_2.Name = "COMP_2"
        Me.COMP_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.COMP_2.Size = New System.Drawing.Size(265, 158)
        Me.COMP_2.TabIndex = 2
        Me.TT.SetToolTip(Me.COMP_2, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        '
        'CMD_BACK3
        '
        Me.CMD_BACK3.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK3.Location = New System.Drawing.Point(8, 288)
        Me.CMD_BACK3.Name = "CMD_BACK3"
        Me.CMD_BACK3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK3.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK3.TabIndex = 20
        Me.CMD_BACK3.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK3, "Click To Display The Previous Data Tab")
        Me.CMD_BACK3.UseVisualStyleBackColor = False
        '
        'CMD_NEXT3
        '
        Me.CMD_NEXT3.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT3.Location = New System.Drawing.Point(575, 288)
        Me.CMD_NEXT3.Name = "CMD_NEXT3"
        Me.CMD_NEXT3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT3.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT3.TabIndex = 21
        Me.CMD_NEXT3.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT3, "Click To Display The Next Data Tab")
        Me.CMD_NEXT3.UseVisualStyleBackColor = False
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(138, 476)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(126, 25)
        Me.CMD_OPEN.TabIndex = 8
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
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 448)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(126, 25)
        Me.CMD_CALC.TabIndex = 2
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(398, 476)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(126, 25)
        Me.CMD_PRINT.TabIndex = 10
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(268, 476)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(126, 25)
        Me.CMD_SAVE.TabIndex = 9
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(528, 476)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(98, 25)
        Me.CMD_CLOSE.TabIndex = 11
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
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(630, 476)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 12
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LN_GREEN2, Me.LN_GREEN1, Me.LN_GRAY1, Me.LN_GRAY2})
        Me.ShapeContainer1.Size = New System.Drawing.Size(647, 64)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'LN_GREEN2
        '
        Me.LN_GREEN2.BorderColor = System.Drawing.Color.Green
        Me.LN_GREEN2.BorderWidth = 3
        Me.LN_GREEN2.Name = "LN_GREEN2"
        Me.LN_GREEN2.X1 = 332
        Me.LN_GREEN2.X2 = 592
        Me.LN_GREEN2.Y1 = 35
        Me.LN_GREEN2.Y2 = 35
        '
        'LN_GREEN1
        '
        Me.LN_GREEN1.BorderColor = System.Drawing.Color.Green
        Me.LN_GREEN1.BorderWidth = 3
        Me.LN_GREEN1.Name = "LN_GREEN1"
        Me.LN_GREEN1.X1 = 44
        Me.LN_GREEN1.X2 = 304
        Me.LN_GREEN1.Y1 = 35
        Me.LN_GREEN1.Y2 = 35
        '
        'LN_GRAY1
        '
        Me.LN_GRAY1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LN_GRAY1.BorderWidth = 3
        Me.LN_GRAY1.Name = "LN_GRAY1"
        Me.LN_GRAY1.X1 = 44
        Me.LN_GRAY1.X2 = 304
        Me.LN_GRAY1.Y1 = 35
        Me.LN_GRAY1.Y2 = 35
        '
        'LN_GRAY2
        '
        Me.LN_GRAY2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LN_GRAY2.BorderWidth = 3
        Me.LN_GRAY2.Name = "LN_GRAY2"
        Me.LN_GRAY2.X1 = 332
        Me.LN_GRAY2.X2 = 592
        Me.LN_GRAY2.Y1 = 35
        Me.LN_GRAY2.Y2 = 35
        '
        'TMR
        '
        Me.TMR.Interval = 1
        '
        'FRM_SCHEMA
        '
        Me.FRM_SCHEMA.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_SCHEMA.Controls.Add(Me.LBL_BREAK)
        Me.FRM_SCHEMA.Controls.Add(Me.LBL_SUPPLY2)
        Me.FRM_SCHEMA.Controls.Add(Me.LBL_SUPPLY1)
        Me.FRM_SCHEMA.Controls.Add(Me.IMG_BLUE)
        Me.FRM_SCHEMA.Controls.Add(Me.IMG_YELLOW)
        Me.FRM_SCHEMA.Controls.Add(Me.ShapeContainer1)
        Me.FRM_SCHEMA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_SCHEMA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_SCHEMA.Location = New System.Drawing.Point(8, 4)
        Me.FRM_SCHEMA.Name = "FRM_SCHEMA"
        Me.FRM_SCHEMA.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_SCHEMA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_SCHEMA.Size = New System.Drawing.Size(647, 77)
        Me.FRM_SCHEMA.TabIndex = 0
        Me.FRM_SCHEMA.TabStop = False
        Me.FRM_SCHEMA.Text = "Schematic..."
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
        'CalcLoss
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(663, 520)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_BASE)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.FRM_SCHEMA)
        Me.Controls.Add(Me.TAB)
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
        Me.Name = "CalcLoss"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Gas Loss From Damage..."
        CType(Me.IMG_BLUE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_YELLOW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TAB.ResumeLayout(False)
        Me.TB_BREAK.ResumeLayout(False)
        Me.FRM_BREAK.ResumeLayout(False)
        Me.FRM_BREAK.PerformLayout()
        Me.FRM_PUNCTURE.ResumeLayout(False)
        Me.FRM_PUNCTURE.PerformLayout()
        Me.FRM_SEVERED.ResumeLayout(False)
        Me.TB_SUPPLY1.ResumeLayout(False)
        Me.FRM_CALC1.ResumeLayout(False)
        Me.FRM_CALC1.PerformLayout()
        Me.FRM_COND1.ResumeLayout(False)
        Me.FRM_COND1.PerformLayout()
        Me.FRM_PIPE.ResumeLayout(False)
        Me.FRM_PIPE.PerformLayout()
        Me.FRM_COMP1.ResumeLayout(False)
        Me.TB_SUPPLY2.ResumeLayout(False)
        Me.FRM_CALC2.ResumeLayout(False)
        Me.FRM_CALC2.PerformLayout()
        Me.FRM_COND2.ResumeLayout(False)
        Me.FRM_COND2.PerformLayout()
        Me.FRM_COMP2.ResumeLayout(False)
        Me.FRM_SCHEMA.ResumeLayout(False)
        Me.FRM_SCHEMA.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
