Partial Class CalcRlfSys
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcRlfSys))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.TAB = New System.Windows.Forms.TabControl()
        Me.TB_GENERAL = New System.Windows.Forms.TabPage()
        Me.FRM_1 = New System.Windows.Forms.GroupBox()
        Me.DAT_PREV = New System.Windows.Forms.TextBox()
        Me.CMD_BACK1 = New System.Windows.Forms.Button()
        Me.CMD_NEXT1 = New System.Windows.Forms.Button()
        Me.CMD_DATE = New System.Windows.Forms.Button()
        Me.DAT_BY = New System.Windows.Forms.TextBox()
        Me.DAT_NEXT = New System.Windows.Forms.TextBox()
        Me.DAT_DATE = New System.Windows.Forms.TextBox()
        Me.DAT_LOC = New System.Windows.Forms.TextBox()
        Me.DAT_STA_DESC = New System.Windows.Forms.TextBox()
        Me.DAT_LEGAL = New System.Windows.Forms.TextBox()
        Me.DAT_DIST_ID = New System.Windows.Forms.TextBox()
        Me.DAT_STA_ID = New System.Windows.Forms.TextBox()
        Me.LBL_PREV = New System.Windows.Forms.Label()
        Me.LBL_BY = New System.Windows.Forms.Label()
        Me.LBL_NEXT = New System.Windows.Forms.Label()
        Me.LBL_DATE = New System.Windows.Forms.Label()
        Me.LBL_LOC = New System.Windows.Forms.Label()
        Me.LBL_STA_DESC = New System.Windows.Forms.Label()
        Me.LBL_LEGAL = New System.Windows.Forms.Label()
        Me.LBL_DIST_ID = New System.Windows.Forms.Label()
        Me.LBL_STA_ID = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LINE_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_UPIPE = New System.Windows.Forms.TabPage()
        Me.FRM_2 = New System.Windows.Forms.GroupBox()
        Me.CMD_BACK2 = New System.Windows.Forms.Button()
        Me.CMD_NEXT2 = New System.Windows.Forms.Button()
        Me.DAT_LST_EQN_UP = New System.Windows.Forms.ComboBox()
        Me.DAT_OUTP_UP = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
        Me.DAT_PIN_UP = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
        Me.DAT_Z = New System.Windows.Forms.TextBox()
        Me.DAT_TEMP_UP = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox()
        Me.COMP_UP = New System.Windows.Forms.ListBox()
        Me.CMD_ADD_UP = New System.Windows.Forms.Button()
        Me.CMD_DEL_UP = New System.Windows.Forms.Button()
        Me.CMD_INS_UP = New System.Windows.Forms.Button()
        Me.CMD_CLR_UP = New System.Windows.Forms.Button()
        Me.DAT_EFF_UP = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_EUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_QUS = New System.Windows.Forms.ComboBox()
        Me.DAT_Q_UP = New System.Windows.Forms.TextBox()
        Me.DAT_MAXV_UP = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_VELUS = New System.Windows.Forms.ComboBox()
        Me.LBL_CALC_UP = New System.Windows.Forms.Label()
        Me.LBL_EQN_UP = New System.Windows.Forms.Label()
        Me.CALC_LBL_PIN_UP = New System.Windows.Forms.Label()
        Me.LBL_Z = New System.Windows.Forms.Label()
        Me.LBL_TEMP_UP = New System.Windows.Forms.Label()
        Me.LBL_COND_UP = New System.Windows.Forms.Label()
        Me.LBL_OUTP_UP = New System.Windows.Forms.Label()
        Me.LBL_COMP_UP = New System.Windows.Forms.Label()
        Me.LBL_EFF_UP = New System.Windows.Forms.Label()
        Me.CALC_LBL_Q_UP = New System.Windows.Forms.Label()
        Me.LBL_MAXV_UP = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LINE_3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LINE_2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_RLFV = New System.Windows.Forms.TabPage()
        Me.FRM_3 = New System.Windows.Forms.GroupBox()
        Me.DAT_OUTT_V = New System.Windows.Forms.TextBox()
        Me.DAT_LST_NO_V = New System.Windows.Forms.ComboBox()
        Me.DAT_OUTV_V = New System.Windows.Forms.TextBox()
        Me.CMD_BACK3 = New System.Windows.Forms.Button()
        Me.CMD_NEXT3 = New System.Windows.Forms.Button()
        Me.UNIT_LST_AUS = New System.Windows.Forms.ComboBox()
        Me.DAT_SIZEF = New System.Windows.Forms.TextBox()
        Me.DAT_STATUS = New System.Windows.Forms.TextBox()
        Me.DAT_SETP = New System.Windows.Forms.TextBox()
        Me.DAT_INP_V = New System.Windows.Forms.TextBox()
        Me.DAT_Q_V = New System.Windows.Forms.TextBox()
        Me.DAT_LST_VALVE = New System.Windows.Forms.ComboBox()
        Me.DAT_OUTP_V = New System.Windows.Forms.TextBox()
        Me.DAT_MIN_BUILD = New System.Windows.Forms.TextBox()
        Me.CMD_SEL_V = New System.Windows.Forms.Button()
        Me.DAT_Q_DN = New System.Windows.Forms.TextBox()
        Me.CMD_INFO_V = New System.Windows.Forms.Button()
        Me.LBL_OUTT_V = New System.Windows.Forms.Label()
        Me.LBL_OUTV_V = New System.Windows.Forms.Label()
        Me.LBL_NO_V = New System.Windows.Forms.Label()
        Me.LBL_SIZEF = New System.Windows.Forms.Label()
        Me.LBL_STATUS = New System.Windows.Forms.Label()
        Me.UNITS_SETP = New System.Windows.Forms.Label()
        Me.LBL_SETP = New System.Windows.Forms.Label()
        Me.LBL_VALVE = New System.Windows.Forms.Label()
        Me.LBL_CALC_V = New System.Windows.Forms.Label()
        Me.LBL_Q_V = New System.Windows.Forms.Label()
        Me.LBL_INP_V = New System.Windows.Forms.Label()
        Me.LBL_OUTP_V = New System.Windows.Forms.Label()
        Me.LBL_MIN_BUILD = New System.Windows.Forms.Label()
        Me.UNITS_MIN_BUILD = New System.Windows.Forms.Label()
        Me.LBL_Q_DN = New System.Windows.Forms.Label()
        Me.UNITS_QUS_DN = New System.Windows.Forms.Label()
        Me.LBL_STC = New System.Windows.Forms.Label()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LINE_5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LINE_4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_STACK = New System.Windows.Forms.TabPage()
        Me.FRM_4 = New System.Windows.Forms.GroupBox()
        Me.DAT_OUP_STK1 = New System.Windows.Forms.TextBox()
        Me.CMD_BACK4 = New System.Windows.Forms.Button()
        Me.CMD_NEXT4 = New System.Windows.Forms.Button()
        Me.COMP_STACK = New System.Windows.Forms.ListBox()
        Me.CMD_ADD_STK = New System.Windows.Forms.Button()
        Me.CMD_DEL_STK = New System.Windows.Forms.Button()
        Me.CMD_INS_STK = New System.Windows.Forms.Button()
        Me.CMD_CLR_STK = New System.Windows.Forms.Button()
        Me.DAT_INP_STK = New System.Windows.Forms.TextBox()
        Me.DAT_Q_STK = New System.Windows.Forms.TextBox()
        Me.DAT_MAXV_STK = New System.Windows.Forms.TextBox()
        Me.DAT_OUTP_STK = New System.Windows.Forms.TextBox()
        Me.CK_PATM = New System.Windows.Forms.CheckBox()
        Me.DAT_LST_QEQN_STK = New System.Windows.Forms.ComboBox()
        Me.DAT_EFF_STK = New System.Windows.Forms.TextBox()
        Me.LBL_OUTP_STK1 = New System.Windows.Forms.Label()
        Me.LBL_COMP_STK = New System.Windows.Forms.Label()
        Me.LBL_INP_STK = New System.Windows.Forms.Label()
        Me.LBL_Q_STK = New System.Windows.Forms.Label()
        Me.LBL_CALC_STK = New System.Windows.Forms.Label()
        Me.LBL_MAXV_STK = New System.Windows.Forms.Label()
        Me.LBL_OUTP_STK = New System.Windows.Forms.Label()
        Me.LBL_COND_STK = New System.Windows.Forms.Label()
        Me.UNITS_PUS_STK = New System.Windows.Forms.Label()
        Me.LBL_QEQN_STK = New System.Windows.Forms.Label()
        Me.LBL_EFF_STK = New System.Windows.Forms.Label()
        Me.UNITS_EFF = New System.Windows.Forms.Label()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LINE_6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LINE_7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TB_COMP = New System.Windows.Forms.TabPage()
        Me.FRM_5 = New System.Windows.Forms.GroupBox()
        Me.OPT_PREF = New System.Windows.Forms.RadioButton()
        Me.OPT_SONIC = New System.Windows.Forms.RadioButton()
        Me.OPT_ENTERED = New System.Windows.Forms.RadioButton()
        Me.LBL_DAMAGE = New System.Windows.Forms.Label()
        Me.CMD_BACK5 = New System.Windows.Forms.Button()
        Me.CMD_NEXT5 = New System.Windows.Forms.Button()
        Me.DAT_CAP_REQ = New System.Windows.Forms.TextBox()
        Me.DAT_BUILD_ALL = New System.Windows.Forms.TextBox()
        Me.DAT_MAXV_CALC = New System.Windows.Forms.TextBox()
        Me.DAT_CAP_CALC = New System.Windows.Forms.TextBox()
        Me.DAT_BUILD_CALC = New System.Windows.Forms.TextBox()
        Me.DAT_MAXV_ALL = New System.Windows.Forms.TextBox()
        Me.LBL_CAP_REQ = New System.Windows.Forms.Label()
        Me.LBL_BUILD_ALL = New System.Windows.Forms.Label()
        Me.UNITS_CAPUS = New System.Windows.Forms.Label()
        Me.LBL_CAP = New System.Windows.Forms.Label()
        Me.UNITS_BUILDUS = New System.Windows.Forms.Label()
        Me.LBL_MAXV_CALC = New System.Windows.Forms.Label()
        Me.LBL_CAP_CALC = New System.Windows.Forms.Label()
        Me.LBL_BUILD_CALC = New System.Windows.Forms.Label()
        Me.LBL_BUILD_UP = New System.Windows.Forms.Label()
        Me.LBL_MAXV = New System.Windows.Forms.Label()
        Me.UNITS_MAXVUS = New System.Windows.Forms.Label()
        Me.LBL_MAXV_ALL = New System.Windows.Forms.Label()
        Me.ShapeContainer5 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.IMG_RLF_OPEN = New System.Windows.Forms.PictureBox()
        Me.LBL_SCHE_STACK = New System.Windows.Forms.Label()
        Me.LBL_SCHE_RLFV = New System.Windows.Forms.Label()
        Me.IMG_RLF_NORM = New System.Windows.Forms.PictureBox()
        Me.LBL_SCHE_UPIPE = New System.Windows.Forms.Label()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_BASE = New System.Windows.Forms.Button()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.ShapeContainer6 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LN_STK_GRAY = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_UP_GRAY = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_SENSE2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_SENSE1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_STACK = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_UPIPE = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TMR_1 = New System.Windows.Forms.Timer(Me.components)
        Me.TMR_0 = New System.Windows.Forms.Timer(Me.components)
        Me.FRM_SCHE = New System.Windows.Forms.GroupBox()
        Me.IMG_RLF_GRAY = New System.Windows.Forms.PictureBox()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.TAB.SuspendLayout()
        Me.TB_GENERAL.SuspendLayout()
        Me.FRM_1.SuspendLayout()
        Me.TB_UPIPE.SuspendLayout()
        Me.FRM_2.SuspendLayout()
        Me.TB_RLFV.SuspendLayout()
        Me.FRM_3.SuspendLayout()
        Me.TB_STACK.SuspendLayout()
        Me.FRM_4.SuspendLayout()
        Me.TB_COMP.SuspendLayout()
        Me.FRM_5.SuspendLayout()
        CType(Me.IMG_RLF_OPEN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_RLF_NORM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FRM_SCHE.SuspendLayout()
        CType(Me.IMG_RLF_GRAY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(422, 436)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(134, 25)
        Me.CMD_HELP.TabIndex = 15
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 464)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(134, 25)
        Me.CMD_CANCEL.TabIndex = 17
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
        Me.CMD_CLEAR.Location = New System.Drawing.Point(284, 436)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(134, 25)
        Me.CMD_CLEAR.TabIndex = 14
        Me.CMD_CLEAR.Text = "Clea&r"
        Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
        Me.CMD_CLEAR.UseVisualStyleBackColor = False
        '
        'TAB
        '
        Me.TAB.Controls.Add(Me.TB_GENERAL)
        Me.TAB.Controls.Add(Me.TB_UPIPE)
        Me.TAB.Controls.Add(Me.TB_RLFV)
        Me.TAB.Controls.Add(Me.TB_STACK)
        Me.TAB.Controls.Add(Me.TB_COMP)
        Me.TAB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TAB.ItemSize = New System.Drawing.Size(42, 18)
        Me.TAB.Location = New System.Drawing.Point(8, 132)
        Me.TAB.Name = "TAB"
        Me.TAB.SelectedIndex = 0
        Me.TAB.Size = New System.Drawing.Size(685, 297)
        Me.TAB.TabIndex = 1
        Me.TT.SetToolTip(Me.TAB, "Click To Display The Associated Data")
        '
        'TB_GENERAL
        '
        Me.TB_GENERAL.Controls.Add(Me.FRM_1)
        Me.TB_GENERAL.Location = New System.Drawing.Point(4, 22)
        Me.TB_GENERAL.Name = "TB_GENERAL"
        Me.TB_GENERAL.Size = New System.Drawing.Size(677, 271)
        Me.TB_GENERAL.TabIndex = 0
        Me.TB_GENERAL.Text = "General"
        '
        'FRM_1
        '
        Me.FRM_1.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_1.Controls.Add(Me.DAT_PREV)
        Me.FRM_1.Controls.Add(Me.CMD_BACK1)
        Me.FRM_1.Controls.Add(Me.CMD_NEXT1)
        Me.FRM_1.Controls.Add(Me.CMD_DATE)
        Me.FRM_1.Controls.Add(Me.DAT_BY)
        Me.FRM_1.Controls.Add(Me.DAT_NEXT)
        Me.FRM_1.Controls.Add(Me.DAT_DATE)
        Me.FRM_1.Controls.Add(Me.DAT_LOC)
        Me.FRM_1.Controls.Add(Me.DAT_STA_DESC)
        Me.FRM_1.Controls.Add(Me.DAT_LEGAL)
        Me.FRM_1.Controls.Add(Me.DAT_DIST_ID)
        Me.FRM_1.Controls.Add(Me.DAT_STA_ID)
        Me.FRM_1.Controls.Add(Me.LBL_PREV)
        Me.FRM_1.Controls.Add(Me.LBL_BY)
        Me.FRM_1.Controls.Add(Me.LBL_NEXT)
        Me.FRM_1.Controls.Add(Me.LBL_DATE)
        Me.FRM_1.Controls.Add(Me.LBL_LOC)
        Me.FRM_1.Controls.Add(Me.LBL_STA_DESC)
        Me.FRM_1.Controls.Add(Me.LBL_LEGAL)
        Me.FRM_1.Controls.Add(Me.LBL_DIST_ID)
        Me.FRM_1.Controls.Add(Me.LBL_STA_ID)
        Me.FRM_1.Controls.Add(Me.ShapeContainer1)
        Me.FRM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_1.Location = New System.Drawing.Point(8, 4)
        Me.FRM_1.Name = "FRM_1"
        Me.FRM_1.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_1.Size = New System.Drawing.Size(661, 261)
        Me.FRM_1.TabIndex = 0
        Me.FRM_1.TabStop = False
        Me.FRM_1.Tag = "0"
        '
        'DAT_PREV
        '
        Me.DAT_PREV.AcceptsReturn = True
        Me.DAT_PREV.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PREV.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PREV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PREV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PREV.Location = New System.Drawing.Point(144, 184)
        Me.DAT_PREV.MaxLength = 0
        Me.DAT_PREV.Multiline = True
        Me.DAT_PREV.Name = "DAT_PREV"
        Me.DAT_PREV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PREV.Size = New System.Drawing.Size(129, 22)
        Me.DAT_PREV.TabIndex = 16
        Me.TT.SetToolTip(Me.DAT_PREV, "Enter A Date - MM/DD/YYYY")
        '
        'CMD_BACK1
        '
        Me.CMD_BACK1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK1.Location = New System.Drawing.Point(16, 220)
        Me.CMD_BACK1.Name = "CMD_BACK1"
        Me.CMD_BACK1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK1.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK1.TabIndex = 20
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
        Me.CMD_NEXT1.Location = New System.Drawing.Point(588, 220)
        Me.CMD_NEXT1.Name = "CMD_NEXT1"
        Me.CMD_NEXT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT1.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT1.TabIndex = 21
        Me.CMD_NEXT1.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT1, "Click To Display The Next Data Tab")
        Me.CMD_NEXT1.UseVisualStyleBackColor = False
        '
        'CMD_DATE
        '
        Me.CMD_DATE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_DATE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_DATE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_DATE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_DATE.Location = New System.Drawing.Point(504, 184)
        Me.CMD_DATE.Name = "CMD_DATE"
        Me.CMD_DATE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_DATE.Size = New System.Drawing.Size(142, 25)
        Me.CMD_DATE.TabIndex = 19
        Me.CMD_DATE.Text = "Next Review &Date"
        Me.TT.SetToolTip(Me.CMD_DATE, "Click To Calcuate The Next Code Required Check Date")
        Me.CMD_DATE.UseVisualStyleBackColor = False
        '
        'DAT_BY
        '
        Me.DAT_BY.AcceptsReturn = True
        Me.DAT_BY.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_BY.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_BY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_BY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_BY.Location = New System.Drawing.Point(372, 160)
        Me.DAT_BY.MaxLength = 0
        Me.DAT_BY.Multiline = True
        Me.DAT_BY.Name = "DAT_BY"
        Me.DAT_BY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_BY.Size = New System.Drawing.Size(273, 22)
        Me.DAT_BY.TabIndex = 14
        Me.TT.SetToolTip(Me.DAT_BY, "Type Information")
        '
        'DAT_NEXT
        '
        Me.DAT_NEXT.AcceptsReturn = True
        Me.DAT_NEXT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_NEXT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_NEXT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_NEXT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_NEXT.Location = New System.Drawing.Point(372, 184)
        Me.DAT_NEXT.MaxLength = 0
        Me.DAT_NEXT.Multiline = True
        Me.DAT_NEXT.Name = "DAT_NEXT"
        Me.DAT_NEXT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_NEXT.Size = New System.Drawing.Size(129, 22)
        Me.DAT_NEXT.TabIndex = 18
        Me.TT.SetToolTip(Me.DAT_NEXT, "Enter A Date - MM/DD/YYYY")
        '
        'DAT_DATE
        '
        Me.DAT_DATE.AcceptsReturn = True
        Me.DAT_DATE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_DATE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DATE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DATE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DATE.Location = New System.Drawing.Point(144, 160)
        Me.DAT_DATE.MaxLength = 0
        Me.DAT_DATE.Multiline = True
        Me.DAT_DATE.Name = "DAT_DATE"
        Me.DAT_DATE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DATE.Size = New System.Drawing.Size(129, 22)
        Me.DAT_DATE.TabIndex = 12
        Me.TT.SetToolTip(Me.DAT_DATE, "Enter A Date - MM/DD/YYYY")
        '
        'DAT_LOC
        '
        Me.DAT_LOC.AcceptsReturn = True
        Me.DAT_LOC.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LOC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_LOC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LOC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LOC.Location = New System.Drawing.Point(144, 116)
        Me.DAT_LOC.MaxLength = 0
        Me.DAT_LOC.Multiline = True
        Me.DAT_LOC.Name = "DAT_LOC"
        Me.DAT_LOC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LOC.Size = New System.Drawing.Size(501, 22)
        Me.DAT_LOC.TabIndex = 10
        Me.TT.SetToolTip(Me.DAT_LOC, "Type Information")
        '
        'DAT_STA_DESC
        '
        Me.DAT_STA_DESC.AcceptsReturn = True
        Me.DAT_STA_DESC.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_STA_DESC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_STA_DESC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_STA_DESC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_STA_DESC.Location = New System.Drawing.Point(144, 44)
        Me.DAT_STA_DESC.MaxLength = 0
        Me.DAT_STA_DESC.Multiline = True
        Me.DAT_STA_DESC.Name = "DAT_STA_DESC"
        Me.DAT_STA_DESC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_STA_DESC.Size = New System.Drawing.Size(501, 22)
        Me.DAT_STA_DESC.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_STA_DESC, "Type Information")
        '
        'DAT_LEGAL
        '
        Me.DAT_LEGAL.AcceptsReturn = True
        Me.DAT_LEGAL.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LEGAL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_LEGAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LEGAL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LEGAL.Location = New System.Drawing.Point(144, 92)
        Me.DAT_LEGAL.MaxLength = 0
        Me.DAT_LEGAL.Multiline = True
        Me.DAT_LEGAL.Name = "DAT_LEGAL"
        Me.DAT_LEGAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LEGAL.Size = New System.Drawing.Size(501, 22)
        Me.DAT_LEGAL.TabIndex = 8
        Me.TT.SetToolTip(Me.DAT_LEGAL, "Type Information")
        '
        'DAT_DIST_ID
        '
        Me.DAT_DIST_ID.AcceptsReturn = True
        Me.DAT_DIST_ID.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_DIST_ID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DIST_ID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DIST_ID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DIST_ID.Location = New System.Drawing.Point(144, 68)
        Me.DAT_DIST_ID.MaxLength = 0
        Me.DAT_DIST_ID.Multiline = True
        Me.DAT_DIST_ID.Name = "DAT_DIST_ID"
        Me.DAT_DIST_ID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DIST_ID.Size = New System.Drawing.Size(501, 22)
        Me.DAT_DIST_ID.TabIndex = 6
        Me.TT.SetToolTip(Me.DAT_DIST_ID, "Type Information")
        '
        'DAT_STA_ID
        '
        Me.DAT_STA_ID.AcceptsReturn = True
        Me.DAT_STA_ID.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_STA_ID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_STA_ID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_STA_ID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_STA_ID.Location = New System.Drawing.Point(144, 20)
        Me.DAT_STA_ID.MaxLength = 0
        Me.DAT_STA_ID.Multiline = True
        Me.DAT_STA_ID.Name = "DAT_STA_ID"
        Me.DAT_STA_ID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_STA_ID.Size = New System.Drawing.Size(501, 22)
        Me.DAT_STA_ID.TabIndex = 2
        Me.TT.SetToolTip(Me.DAT_STA_ID, "Type Information")
        '
        'LBL_PREV
        '
        Me.LBL_PREV.AutoSize = True
        Me.LBL_PREV.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PREV.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PREV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PREV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PREV.Location = New System.Drawing.Point(16, 188)
        Me.LBL_PREV.Name = "LBL_PREV"
        Me.LBL_PREV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PREV.Size = New System.Drawing.Size(92, 14)
        Me.LBL_PREV.TabIndex = 15
        Me.LBL_PREV.Text = "Previous Review:"
        '
        'LBL_BY
        '
        Me.LBL_BY.AutoSize = True
        Me.LBL_BY.BackColor = System.Drawing.Color.Transparent
        Me.LBL_BY.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_BY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_BY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_BY.Location = New System.Drawing.Point(288, 164)
        Me.LBL_BY.Name = "LBL_BY"
        Me.LBL_BY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_BY.Size = New System.Drawing.Size(75, 14)
        Me.LBL_BY.TabIndex = 13
        Me.LBL_BY.Text = "Reviewed By:"
        '
        'LBL_NEXT
        '
        Me.LBL_NEXT.AutoSize = True
        Me.LBL_NEXT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_NEXT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_NEXT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_NEXT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_NEXT.Location = New System.Drawing.Point(288, 188)
        Me.LBL_NEXT.Name = "LBL_NEXT"
        Me.LBL_NEXT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_NEXT.Size = New System.Drawing.Size(72, 14)
        Me.LBL_NEXT.TabIndex = 17
        Me.LBL_NEXT.Text = "Next Review:"
        '
        'LBL_DATE
        '
        Me.LBL_DATE.AutoSize = True
        Me.LBL_DATE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DATE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DATE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DATE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DATE.Location = New System.Drawing.Point(16, 164)
        Me.LBL_DATE.Name = "LBL_DATE"
        Me.LBL_DATE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DATE.Size = New System.Drawing.Size(72, 14)
        Me.LBL_DATE.TabIndex = 11
        Me.LBL_DATE.Text = "Review Date:"
        '
        'LBL_LOC
        '
        Me.LBL_LOC.AutoSize = True
        Me.LBL_LOC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_LOC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LOC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_LOC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_LOC.Location = New System.Drawing.Point(16, 120)
        Me.LBL_LOC.Name = "LBL_LOC"
        Me.LBL_LOC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LOC.Size = New System.Drawing.Size(51, 14)
        Me.LBL_LOC.TabIndex = 9
        Me.LBL_LOC.Text = "Location:"
        '
        'LBL_STA_DESC
        '
        Me.LBL_STA_DESC.AutoSize = True
        Me.LBL_STA_DESC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_STA_DESC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_STA_DESC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_STA_DESC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_STA_DESC.Location = New System.Drawing.Point(16, 48)
        Me.LBL_STA_DESC.Name = "LBL_STA_DESC"
        Me.LBL_STA_DESC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_STA_DESC.Size = New System.Drawing.Size(100, 14)
        Me.LBL_STA_DESC.TabIndex = 3
        Me.LBL_STA_DESC.Text = "Station Description:"
        '
        'LBL_LEGAL
        '
        Me.LBL_LEGAL.AutoSize = True
        Me.LBL_LEGAL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_LEGAL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LEGAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_LEGAL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_LEGAL.Location = New System.Drawing.Point(16, 96)
        Me.LBL_LEGAL.Name = "LBL_LEGAL"
        Me.LBL_LEGAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LEGAL.Size = New System.Drawing.Size(93, 14)
        Me.LBL_LEGAL.TabIndex = 7
        Me.LBL_LEGAL.Text = "Legal Description:"
        '
        'LBL_DIST_ID
        '
        Me.LBL_DIST_ID.AutoSize = True
        Me.LBL_DIST_ID.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DIST_ID.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DIST_ID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DIST_ID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DIST_ID.Location = New System.Drawing.Point(16, 72)
        Me.LBL_DIST_ID.Name = "LBL_DIST_ID"
        Me.LBL_DIST_ID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DIST_ID.Size = New System.Drawing.Size(106, 14)
        Me.LBL_DIST_ID.TabIndex = 5
        Me.LBL_DIST_ID.Text = "District Identification:"
        '
        'LBL_STA_ID
        '
        Me.LBL_STA_ID.AutoSize = True
        Me.LBL_STA_ID.BackColor = System.Drawing.Color.Transparent
        Me.LBL_STA_ID.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_STA_ID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_STA_ID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_STA_ID.Location = New System.Drawing.Point(16, 24)
        Me.LBL_STA_ID.Name = "LBL_STA_ID"
        Me.LBL_STA_ID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_STA_ID.Size = New System.Drawing.Size(106, 14)
        Me.LBL_STA_ID.TabIndex = 1
        Me.LBL_STA_ID.Text = "Station Identification:"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LINE_1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(661, 248)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'LINE_1
        '
        Me.LINE_1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LINE_1.Enabled = False
        Me.LINE_1.Name = "LINE_1"
        Me.LINE_1.X1 = 12
        Me.LINE_1.X2 = 648
        Me.LINE_1.Y1 = 135
        Me.LINE_1.Y2 = 135
        '
        'TB_UPIPE
        '
        Me.TB_UPIPE.Controls.Add(Me.FRM_2)
        Me.TB_UPIPE.Location = New System.Drawing.Point(4, 22)
        Me.TB_UPIPE.Name = "TB_UPIPE"
        Me.TB_UPIPE.Size = New System.Drawing.Size(677, 271)
        Me.TB_UPIPE.TabIndex = 1
        Me.TB_UPIPE.Text = "Upstream Piping"
        '
        'FRM_2
        '
        Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_2.Controls.Add(Me.CMD_BACK2)
        Me.FRM_2.Controls.Add(Me.CMD_NEXT2)
        Me.FRM_2.Controls.Add(Me.DAT_LST_EQN_UP)
        Me.FRM_2.Controls.Add(Me.DAT_OUTP_UP)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_2.Controls.Add(Me.DAT_PIN_UP)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_2.Controls.Add(Me.DAT_Z)
        Me.FRM_2.Controls.Add(Me.DAT_TEMP_UP)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_2.Controls.Add(Me.COMP_UP)
        Me.FRM_2.Controls.Add(Me.CMD_ADD_UP)
        Me.FRM_2.Controls.Add(Me.CMD_DEL_UP)
        Me.FRM_2.Controls.Add(Me.CMD_INS_UP)
        Me.FRM_2.Controls.Add(Me.CMD_CLR_UP)
        Me.FRM_2.Controls.Add(Me.DAT_EFF_UP)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_EUS)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_QUS)
        Me.FRM_2.Controls.Add(Me.DAT_Q_UP)
        Me.FRM_2.Controls.Add(Me.DAT_MAXV_UP)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_VELUS)
        Me.FRM_2.Controls.Add(Me.LBL_CALC_UP)
        Me.FRM_2.Controls.Add(Me.LBL_EQN_UP)
        Me.FRM_2.Controls.Add(Me.CALC_LBL_PIN_UP)
        Me.FRM_2.Controls.Add(Me.LBL_Z)
        Me.FRM_2.Controls.Add(Me.LBL_TEMP_UP)
        Me.FRM_2.Controls.Add(Me.LBL_COND_UP)
        Me.FRM_2.Controls.Add(Me.LBL_OUTP_UP)
        Me.FRM_2.Controls.Add(Me.LBL_COMP_UP)
        Me.FRM_2.Controls.Add(Me.LBL_EFF_UP)
        Me.FRM_2.Controls.Add(Me.CALC_LBL_Q_UP)
        Me.FRM_2.Controls.Add(Me.LBL_MAXV_UP)
        Me.FRM_2.Controls.Add(Me.ShapeContainer2)
        Me.FRM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_2.Location = New System.Drawing.Point(8, 4)
        Me.FRM_2.Name = "FRM_2"
        Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_2.Size = New System.Drawing.Size(661, 261)
        Me.FRM_2.TabIndex = 0
        Me.FRM_2.TabStop = False
        Me.FRM_2.Tag = "1"
        '
        'CMD_BACK2
        '
        Me.CMD_BACK2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK2.Location = New System.Drawing.Point(16, 220)
        Me.CMD_BACK2.Name = "CMD_BACK2"
        Me.CMD_BACK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK2.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK2.TabIndex = 31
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
        Me.CMD_NEXT2.Location = New System.Drawing.Point(588, 220)
        Me.CMD_NEXT2.Name = "CMD_NEXT2"
        Me.CMD_NEXT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT2.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT2.TabIndex = 32
        Me.CMD_NEXT2.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT2, "Click To Display The Next Data Tab")
        Me.CMD_NEXT2.UseVisualStyleBackColor = False
        '
        'DAT_LST_EQN_UP
        '
        Me.DAT_LST_EQN_UP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_EQN_UP.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_EQN_UP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DAT_LST_EQN_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_EQN_UP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_EQN_UP.Location = New System.Drawing.Point(136, 192)
        Me.DAT_LST_EQN_UP.Name = "DAT_LST_EQN_UP"
        Me.DAT_LST_EQN_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_EQN_UP.Size = New System.Drawing.Size(153, 22)
        Me.DAT_LST_EQN_UP.TabIndex = 11
        Me.TT.SetToolTip(Me.DAT_LST_EQN_UP, "Select An Item From The List")
        '
        'DAT_OUTP_UP
        '
        Me.DAT_OUTP_UP.AcceptsReturn = True
        Me.DAT_OUTP_UP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_OUTP_UP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_OUTP_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_OUTP_UP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_OUTP_UP.Location = New System.Drawing.Point(476, 168)
        Me.DAT_OUTP_UP.MaxLength = 0
        Me.DAT_OUTP_UP.Multiline = True
        Me.DAT_OUTP_UP.Name = "DAT_OUTP_UP"
        Me.DAT_OUTP_UP.ReadOnly = True
        Me.DAT_OUTP_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OUTP_UP.Size = New System.Drawing.Size(169, 22)
        Me.DAT_OUTP_UP.TabIndex = 27
        Me.DAT_OUTP_UP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_OUTP_UP, "Calculated Value")
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(556, 36)
        Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
        Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS.Sorted = True
        Me.UNIT_LST_PUS.TabIndex = 15
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_PIN_UP
        '
        Me.DAT_PIN_UP.AcceptsReturn = True
        Me.DAT_PIN_UP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PIN_UP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PIN_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PIN_UP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PIN_UP.Location = New System.Drawing.Point(476, 36)
        Me.DAT_PIN_UP.MaxLength = 0
        Me.DAT_PIN_UP.Multiline = True
        Me.DAT_PIN_UP.Name = "DAT_PIN_UP"
        Me.DAT_PIN_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PIN_UP.Size = New System.Drawing.Size(77, 22)
        Me.DAT_PIN_UP.TabIndex = 14
        Me.TT.SetToolTip(Me.DAT_PIN_UP, "Type A Value")
        '
        'UNIT_LST_ZUS
        '
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(556, 60)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_ZUS.TabIndex = 18
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_Z
        '
        Me.DAT_Z.AcceptsReturn = True
        Me.DAT_Z.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z.Location = New System.Drawing.Point(476, 60)
        Me.DAT_Z.MaxLength = 0
        Me.DAT_Z.Multiline = True
        Me.DAT_Z.Name = "DAT_Z"
        Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z.Size = New System.Drawing.Size(77, 22)
        Me.DAT_Z.TabIndex = 17
        Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
        '
        'DAT_TEMP_UP
        '
        Me.DAT_TEMP_UP.AcceptsReturn = True
        Me.DAT_TEMP_UP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TEMP_UP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TEMP_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TEMP_UP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TEMP_UP.Location = New System.Drawing.Point(476, 84)
        Me.DAT_TEMP_UP.MaxLength = 0
        Me.DAT_TEMP_UP.Multiline = True
        Me.DAT_TEMP_UP.Name = "DAT_TEMP_UP"
        Me.DAT_TEMP_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TEMP_UP.Size = New System.Drawing.Size(77, 22)
        Me.DAT_TEMP_UP.TabIndex = 20
        Me.TT.SetToolTip(Me.DAT_TEMP_UP, "Type A Value")
        '
        'UNIT_LST_TUS
        '
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(556, 84)
        Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
        Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_TUS.TabIndex = 21
        Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
        '
        'COMP_UP
        '
        Me.COMP_UP.BackColor = System.Drawing.SystemColors.Window
        Me.COMP_UP.Cursor = System.Windows.Forms.Cursors.Default
        Me.COMP_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMP_UP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.COMP_UP.ItemHeight = 14
        Me.COMP_UP.Location = New System.Drawing.Point(24, 36)
        Me.COMP_UP.Name = "COMP_UP"
        Me.COMP_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.COMP_UP.Size = New System.Drawing.Size(265, 60)
        Me.COMP_UP.TabIndex = 2
        Me.TT.SetToolTip(Me.COMP_UP, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        '
        'CMD_ADD_UP
        '
        Me.CMD_ADD_UP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_ADD_UP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ADD_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ADD_UP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ADD_UP.Location = New System.Drawing.Point(24, 107)
        Me.CMD_ADD_UP.Name = "CMD_ADD_UP"
        Me.CMD_ADD_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ADD_UP.Size = New System.Drawing.Size(131, 25)
        Me.CMD_ADD_UP.TabIndex = 3
        Me.CMD_ADD_UP.Text = "Add"
        Me.TT.SetToolTip(Me.CMD_ADD_UP, "Click To Add An Item To The List")
        Me.CMD_ADD_UP.UseVisualStyleBackColor = False
        '
        'CMD_DEL_UP
        '
        Me.CMD_DEL_UP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_DEL_UP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_DEL_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_DEL_UP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_DEL_UP.Location = New System.Drawing.Point(159, 107)
        Me.CMD_DEL_UP.Name = "CMD_DEL_UP"
        Me.CMD_DEL_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_DEL_UP.Size = New System.Drawing.Size(131, 25)
        Me.CMD_DEL_UP.TabIndex = 4
        Me.CMD_DEL_UP.Text = "Delete"
        Me.TT.SetToolTip(Me.CMD_DEL_UP, "Click To Delete The Selected Item From The List")
        Me.CMD_DEL_UP.UseVisualStyleBackColor = False
        '
        'CMD_INS_UP
        '
        Me.CMD_INS_UP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INS_UP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INS_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INS_UP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INS_UP.Location = New System.Drawing.Point(24, 135)
        Me.CMD_INS_UP.Name = "CMD_INS_UP"
        Me.CMD_INS_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INS_UP.Size = New System.Drawing.Size(131, 25)
        Me.CMD_INS_UP.TabIndex = 5
        Me.CMD_INS_UP.Text = "Insert"
        Me.TT.SetToolTip(Me.CMD_INS_UP, "Click To Insert An Item To The List")
        Me.CMD_INS_UP.UseVisualStyleBackColor = False
        '
        'CMD_CLR_UP
        '
        Me.CMD_CLR_UP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLR_UP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLR_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLR_UP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLR_UP.Location = New System.Drawing.Point(159, 135)
        Me.CMD_CLR_UP.Name = "CMD_CLR_UP"
        Me.CMD_CLR_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLR_UP.Size = New System.Drawing.Size(131, 25)
        Me.CMD_CLR_UP.TabIndex = 6
        Me.CMD_CLR_UP.Text = "Clear"
        Me.TT.SetToolTip(Me.CMD_CLR_UP, "Click To Clear The List")
        Me.CMD_CLR_UP.UseVisualStyleBackColor = False
        '
        'DAT_EFF_UP
        '
        Me.DAT_EFF_UP.AcceptsReturn = True
        Me.DAT_EFF_UP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_EFF_UP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_EFF_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_EFF_UP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_EFF_UP.Location = New System.Drawing.Point(136, 168)
        Me.DAT_EFF_UP.MaxLength = 0
        Me.DAT_EFF_UP.Multiline = True
        Me.DAT_EFF_UP.Name = "DAT_EFF_UP"
        Me.DAT_EFF_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_EFF_UP.Size = New System.Drawing.Size(61, 22)
        Me.DAT_EFF_UP.TabIndex = 8
        Me.TT.SetToolTip(Me.DAT_EFF_UP, "Type A Value")
        '
        'UNIT_LST_EUS
        '
        Me.UNIT_LST_EUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_EUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_EUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_EUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_EUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_EUS.Location = New System.Drawing.Point(200, 168)
        Me.UNIT_LST_EUS.Name = "UNIT_LST_EUS"
        Me.UNIT_LST_EUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_EUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_EUS.TabIndex = 9
        Me.TT.SetToolTip(Me.UNIT_LST_EUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_QUS
        '
        Me.UNIT_LST_QUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_QUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_QUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_QUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_QUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_QUS.Location = New System.Drawing.Point(556, 108)
        Me.UNIT_LST_QUS.Name = "UNIT_LST_QUS"
        Me.UNIT_LST_QUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_QUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_QUS.TabIndex = 24
        Me.TT.SetToolTip(Me.UNIT_LST_QUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_Q_UP
        '
        Me.DAT_Q_UP.AcceptsReturn = True
        Me.DAT_Q_UP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Q_UP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q_UP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q_UP.Location = New System.Drawing.Point(476, 108)
        Me.DAT_Q_UP.MaxLength = 0
        Me.DAT_Q_UP.Multiline = True
        Me.DAT_Q_UP.Name = "DAT_Q_UP"
        Me.DAT_Q_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q_UP.Size = New System.Drawing.Size(77, 22)
        Me.DAT_Q_UP.TabIndex = 23
        Me.TT.SetToolTip(Me.DAT_Q_UP, "Type A Value")
        '
        'DAT_MAXV_UP
        '
        Me.DAT_MAXV_UP.AcceptsReturn = True
        Me.DAT_MAXV_UP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_MAXV_UP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAXV_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAXV_UP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAXV_UP.Location = New System.Drawing.Point(476, 192)
        Me.DAT_MAXV_UP.MaxLength = 0
        Me.DAT_MAXV_UP.Multiline = True
        Me.DAT_MAXV_UP.Name = "DAT_MAXV_UP"
        Me.DAT_MAXV_UP.ReadOnly = True
        Me.DAT_MAXV_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAXV_UP.Size = New System.Drawing.Size(77, 22)
        Me.DAT_MAXV_UP.TabIndex = 29
        Me.DAT_MAXV_UP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_MAXV_UP, "Calculated Value")
        '
        'UNIT_LST_VELUS
        '
        Me.UNIT_LST_VELUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VELUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VELUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VELUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VELUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VELUS.Location = New System.Drawing.Point(556, 192)
        Me.UNIT_LST_VELUS.Name = "UNIT_LST_VELUS"
        Me.UNIT_LST_VELUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VELUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_VELUS.TabIndex = 30
        Me.TT.SetToolTip(Me.UNIT_LST_VELUS, "Dimensional Units - Select A Unit From The List")
        '
        'LBL_CALC_UP
        '
        Me.LBL_CALC_UP.AutoSize = True
        Me.LBL_CALC_UP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC_UP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC_UP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC_UP.Location = New System.Drawing.Point(324, 148)
        Me.LBL_CALC_UP.Name = "LBL_CALC_UP"
        Me.LBL_CALC_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC_UP.Size = New System.Drawing.Size(102, 14)
        Me.LBL_CALC_UP.TabIndex = 25
        Me.LBL_CALC_UP.Text = "Calculated Values..."
        '
        'LBL_EQN_UP
        '
        Me.LBL_EQN_UP.AutoSize = True
        Me.LBL_EQN_UP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EQN_UP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EQN_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EQN_UP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EQN_UP.Location = New System.Drawing.Point(24, 196)
        Me.LBL_EQN_UP.Name = "LBL_EQN_UP"
        Me.LBL_EQN_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EQN_UP.Size = New System.Drawing.Size(101, 14)
        Me.LBL_EQN_UP.TabIndex = 10
        Me.LBL_EQN_UP.Text = "Pipe Flow Equation:"
        '
        'CALC_LBL_PIN_UP
        '
        Me.CALC_LBL_PIN_UP.AutoSize = True
        Me.CALC_LBL_PIN_UP.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_PIN_UP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_PIN_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_PIN_UP.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_PIN_UP.Location = New System.Drawing.Point(332, 40)
        Me.CALC_LBL_PIN_UP.Name = "CALC_LBL_PIN_UP"
        Me.CALC_LBL_PIN_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_PIN_UP.Size = New System.Drawing.Size(76, 14)
        Me.CALC_LBL_PIN_UP.TabIndex = 13
        Me.CALC_LBL_PIN_UP.Tag = "2"
        Me.CALC_LBL_PIN_UP.Text = "Inlet Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_PIN_UP, "Click To Indicate As Calculated Item")
        '
        'LBL_Z
        '
        Me.LBL_Z.AutoSize = True
        Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z.Location = New System.Drawing.Point(332, 64)
        Me.LBL_Z.Name = "LBL_Z"
        Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
        Me.LBL_Z.TabIndex = 16
        Me.LBL_Z.Text = "Elevation:"
        '
        'LBL_TEMP_UP
        '
        Me.LBL_TEMP_UP.AutoSize = True
        Me.LBL_TEMP_UP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TEMP_UP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TEMP_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TEMP_UP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TEMP_UP.Location = New System.Drawing.Point(332, 88)
        Me.LBL_TEMP_UP.Name = "LBL_TEMP_UP"
        Me.LBL_TEMP_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TEMP_UP.Size = New System.Drawing.Size(111, 14)
        Me.LBL_TEMP_UP.TabIndex = 19
        Me.LBL_TEMP_UP.Text = "Flowing Temperature:"
        '
        'LBL_COND_UP
        '
        Me.LBL_COND_UP.AutoSize = True
        Me.LBL_COND_UP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_COND_UP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_COND_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COND_UP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_COND_UP.Location = New System.Drawing.Point(324, 16)
        Me.LBL_COND_UP.Name = "LBL_COND_UP"
        Me.LBL_COND_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_COND_UP.Size = New System.Drawing.Size(66, 14)
        Me.LBL_COND_UP.TabIndex = 12
        Me.LBL_COND_UP.Text = "Conditions..."
        '
        'LBL_OUTP_UP
        '
        Me.LBL_OUTP_UP.AutoSize = True
        Me.LBL_OUTP_UP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OUTP_UP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OUTP_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OUTP_UP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OUTP_UP.Location = New System.Drawing.Point(332, 172)
        Me.LBL_OUTP_UP.Name = "LBL_OUTP_UP"
        Me.LBL_OUTP_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OUTP_UP.Size = New System.Drawing.Size(85, 14)
        Me.LBL_OUTP_UP.TabIndex = 26
        Me.LBL_OUTP_UP.Text = "Outlet Pressure:"
        '
        'LBL_COMP_UP
        '
        Me.LBL_COMP_UP.AutoSize = True
        Me.LBL_COMP_UP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_COMP_UP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_COMP_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COMP_UP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_COMP_UP.Location = New System.Drawing.Point(16, 16)
        Me.LBL_COMP_UP.Name = "LBL_COMP_UP"
        Me.LBL_COMP_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_COMP_UP.Size = New System.Drawing.Size(76, 14)
        Me.LBL_COMP_UP.TabIndex = 1
        Me.LBL_COMP_UP.Text = "Components..."
        '
        'LBL_EFF_UP
        '
        Me.LBL_EFF_UP.AutoSize = True
        Me.LBL_EFF_UP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EFF_UP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EFF_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EFF_UP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EFF_UP.Location = New System.Drawing.Point(24, 172)
        Me.LBL_EFF_UP.Name = "LBL_EFF_UP"
        Me.LBL_EFF_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EFF_UP.Size = New System.Drawing.Size(81, 14)
        Me.LBL_EFF_UP.TabIndex = 7
        Me.LBL_EFF_UP.Text = "Pipe Efficiency:"
        '
        'CALC_LBL_Q_UP
        '
        Me.CALC_LBL_Q_UP.AutoSize = True
        Me.CALC_LBL_Q_UP.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_Q_UP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_Q_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_Q_UP.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_Q_UP.Location = New System.Drawing.Point(332, 112)
        Me.CALC_LBL_Q_UP.Name = "CALC_LBL_Q_UP"
        Me.CALC_LBL_Q_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_Q_UP.Size = New System.Drawing.Size(59, 14)
        Me.CALC_LBL_Q_UP.TabIndex = 22
        Me.CALC_LBL_Q_UP.Tag = "5"
        Me.CALC_LBL_Q_UP.Text = "Flow Rate:"
        Me.TT.SetToolTip(Me.CALC_LBL_Q_UP, "Click To Indicate As Calculated Item")
        '
        'LBL_MAXV_UP
        '
        Me.LBL_MAXV_UP.AutoSize = True
        Me.LBL_MAXV_UP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXV_UP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXV_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXV_UP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAXV_UP.Location = New System.Drawing.Point(332, 196)
        Me.LBL_MAXV_UP.Name = "LBL_MAXV_UP"
        Me.LBL_MAXV_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXV_UP.Size = New System.Drawing.Size(95, 14)
        Me.LBL_MAXV_UP.TabIndex = 28
        Me.LBL_MAXV_UP.Text = "Maximum Velocity:"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LINE_3, Me.LINE_2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(661, 248)
        Me.ShapeContainer2.TabIndex = 0
        Me.ShapeContainer2.TabStop = False
        '
        'LINE_3
        '
        Me.LINE_3.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LINE_3.Enabled = False
        Me.LINE_3.Name = "LINE_3"
        Me.LINE_3.X1 = 322
        Me.LINE_3.X2 = 648
        Me.LINE_3.Y1 = 127
        Me.LINE_3.Y2 = 127
        '
        'LINE_2
        '
        Me.LINE_2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LINE_2.Enabled = False
        Me.LINE_2.Name = "LINE_2"
        Me.LINE_2.X1 = 312
        Me.LINE_2.X2 = 312
        Me.LINE_2.Y1 = 3
        Me.LINE_2.Y2 = 207
        '
        'TB_RLFV
        '
        Me.TB_RLFV.Controls.Add(Me.FRM_3)
        Me.TB_RLFV.Location = New System.Drawing.Point(4, 22)
        Me.TB_RLFV.Name = "TB_RLFV"
        Me.TB_RLFV.Size = New System.Drawing.Size(677, 271)
        Me.TB_RLFV.TabIndex = 2
        Me.TB_RLFV.Text = "Relief Valve"
        '
        'FRM_3
        '
        Me.FRM_3.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_3.Controls.Add(Me.DAT_OUTT_V)
        Me.FRM_3.Controls.Add(Me.DAT_LST_NO_V)
        Me.FRM_3.Controls.Add(Me.DAT_OUTV_V)
        Me.FRM_3.Controls.Add(Me.CMD_BACK3)
        Me.FRM_3.Controls.Add(Me.CMD_NEXT3)
        Me.FRM_3.Controls.Add(Me.UNIT_LST_AUS)
        Me.FRM_3.Controls.Add(Me.DAT_SIZEF)
        Me.FRM_3.Controls.Add(Me.DAT_STATUS)
        Me.FRM_3.Controls.Add(Me.DAT_SETP)
        Me.FRM_3.Controls.Add(Me.DAT_INP_V)
        Me.FRM_3.Controls.Add(Me.DAT_Q_V)
        Me.FRM_3.Controls.Add(Me.DAT_LST_VALVE)
        Me.FRM_3.Controls.Add(Me.DAT_OUTP_V)
        Me.FRM_3.Controls.Add(Me.DAT_MIN_BUILD)
        Me.FRM_3.Controls.Add(Me.CMD_SEL_V)
        Me.FRM_3.Controls.Add(Me.DAT_Q_DN)
        Me.FRM_3.Controls.Add(Me.CMD_INFO_V)
        Me.FRM_3.Controls.Add(Me.LBL_OUTT_V)
        Me.FRM_3.Controls.Add(Me.LBL_OUTV_V)
        Me.FRM_3.Controls.Add(Me.LBL_NO_V)
        Me.FRM_3.Controls.Add(Me.LBL_SIZEF)
        Me.FRM_3.Controls.Add(Me.LBL_STATUS)
        Me.FRM_3.Controls.Add(Me.UNITS_SETP)
        Me.FRM_3.Controls.Add(Me.LBL_SETP)
        Me.FRM_3.Controls.Add(Me.LBL_VALVE)
        Me.FRM_3.Controls.Add(Me.LBL_CALC_V)
        Me.FRM_3.Controls.Add(Me.LBL_Q_V)
        Me.FRM_3.Controls.Add(Me.LBL_INP_V)
        Me.FRM_3.Controls.Add(Me.LBL_OUTP_V)
        Me.FRM_3.Controls.Add(Me.LBL_MIN_BUILD)
        Me.FRM_3.Controls.Add(Me.UNITS_MIN_BUILD)
        Me.FRM_3.Controls.Add(Me.LBL_Q_DN)
        Me.FRM_3.Controls.Add(Me.UNITS_QUS_DN)
        Me.FRM_3.Controls.Add(Me.LBL_STC)
        Me.FRM_3.Controls.Add(Me.ShapeContainer3)
        Me.FRM_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_3.Location = New System.Drawing.Point(8, 4)
        Me.FRM_3.Name = "FRM_3"
        Me.FRM_3.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_3.Size = New System.Drawing.Size(661, 261)
        Me.FRM_3.TabIndex = 105
        Me.FRM_3.TabStop = False
        Me.FRM_3.Tag = "2"
        '
        'DAT_OUTT_V
        '
        Me.DAT_OUTT_V.AcceptsReturn = True
        Me.DAT_OUTT_V.BackColor = System.Drawing.Color.Yellow
        Me.DAT_OUTT_V.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_OUTT_V.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_OUTT_V.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_OUTT_V.Location = New System.Drawing.Point(476, 84)
        Me.DAT_OUTT_V.MaxLength = 0
        Me.DAT_OUTT_V.Multiline = True
        Me.DAT_OUTT_V.Name = "DAT_OUTT_V"
        Me.DAT_OUTT_V.ReadOnly = True
        Me.DAT_OUTT_V.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OUTT_V.Size = New System.Drawing.Size(169, 22)
        Me.DAT_OUTT_V.TabIndex = 153
        Me.DAT_OUTT_V.TabStop = False
        Me.TT.SetToolTip(Me.DAT_OUTT_V, "Calculated Value")
        '
        'DAT_LST_NO_V
        '
        Me.DAT_LST_NO_V.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_NO_V.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_NO_V.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_NO_V.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_NO_V.Location = New System.Drawing.Point(172, 132)
        Me.DAT_LST_NO_V.Name = "DAT_LST_NO_V"
        Me.DAT_LST_NO_V.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_NO_V.Size = New System.Drawing.Size(65, 22)
        Me.DAT_LST_NO_V.TabIndex = 48
        Me.DAT_LST_NO_V.Text = "DAT_LST"
        Me.TT.SetToolTip(Me.DAT_LST_NO_V, "Type A Value Or Select A Value From The List")
        '
        'DAT_OUTV_V
        '
        Me.DAT_OUTV_V.AcceptsReturn = True
        Me.DAT_OUTV_V.BackColor = System.Drawing.Color.Yellow
        Me.DAT_OUTV_V.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_OUTV_V.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_OUTV_V.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_OUTV_V.Location = New System.Drawing.Point(476, 132)
        Me.DAT_OUTV_V.MaxLength = 0
        Me.DAT_OUTV_V.Multiline = True
        Me.DAT_OUTV_V.Name = "DAT_OUTV_V"
        Me.DAT_OUTV_V.ReadOnly = True
        Me.DAT_OUTV_V.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OUTV_V.Size = New System.Drawing.Size(169, 22)
        Me.DAT_OUTV_V.TabIndex = 149
        Me.DAT_OUTV_V.TabStop = False
        Me.TT.SetToolTip(Me.DAT_OUTV_V, "Calculated Value")
        '
        'CMD_BACK3
        '
        Me.CMD_BACK3.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK3.Location = New System.Drawing.Point(16, 220)
        Me.CMD_BACK3.Name = "CMD_BACK3"
        Me.CMD_BACK3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK3.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK3.TabIndex = 50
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
        Me.CMD_NEXT3.Location = New System.Drawing.Point(588, 220)
        Me.CMD_NEXT3.Name = "CMD_NEXT3"
        Me.CMD_NEXT3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT3.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT3.TabIndex = 51
        Me.CMD_NEXT3.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT3, "Click To Display The Next Data Tab")
        Me.CMD_NEXT3.UseVisualStyleBackColor = False
        '
        'UNIT_LST_AUS
        '
        Me.UNIT_LST_AUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_AUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_AUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_AUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_AUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_AUS.Location = New System.Drawing.Point(200, 60)
        Me.UNIT_LST_AUS.Name = "UNIT_LST_AUS"
        Me.UNIT_LST_AUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_AUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_AUS.TabIndex = 45
        Me.TT.SetToolTip(Me.UNIT_LST_AUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_SIZEF
        '
        Me.DAT_SIZEF.AcceptsReturn = True
        Me.DAT_SIZEF.BackColor = System.Drawing.Color.Yellow
        Me.DAT_SIZEF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SIZEF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SIZEF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SIZEF.Location = New System.Drawing.Point(116, 60)
        Me.DAT_SIZEF.MaxLength = 0
        Me.DAT_SIZEF.Multiline = True
        Me.DAT_SIZEF.Name = "DAT_SIZEF"
        Me.DAT_SIZEF.ReadOnly = True
        Me.DAT_SIZEF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SIZEF.Size = New System.Drawing.Size(81, 22)
        Me.DAT_SIZEF.TabIndex = 110
        Me.DAT_SIZEF.TabStop = False
        Me.TT.SetToolTip(Me.DAT_SIZEF, "Calculated Value")
        '
        'DAT_STATUS
        '
        Me.DAT_STATUS.AcceptsReturn = True
        Me.DAT_STATUS.BackColor = System.Drawing.Color.Yellow
        Me.DAT_STATUS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_STATUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_STATUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_STATUS.Location = New System.Drawing.Point(340, 180)
        Me.DAT_STATUS.MaxLength = 0
        Me.DAT_STATUS.Multiline = True
        Me.DAT_STATUS.Name = "DAT_STATUS"
        Me.DAT_STATUS.ReadOnly = True
        Me.DAT_STATUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_STATUS.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DAT_STATUS.Size = New System.Drawing.Size(305, 34)
        Me.DAT_STATUS.TabIndex = 109
        Me.DAT_STATUS.TabStop = False
        Me.TT.SetToolTip(Me.DAT_STATUS, "Calculation Details")
        '
        'DAT_SETP
        '
        Me.DAT_SETP.AcceptsReturn = True
        Me.DAT_SETP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_SETP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SETP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SETP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SETP.Location = New System.Drawing.Point(116, 84)
        Me.DAT_SETP.MaxLength = 0
        Me.DAT_SETP.Multiline = True
        Me.DAT_SETP.Name = "DAT_SETP"
        Me.DAT_SETP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SETP.Size = New System.Drawing.Size(81, 22)
        Me.DAT_SETP.TabIndex = 46
        Me.TT.SetToolTip(Me.DAT_SETP, "Type A Value")
        '
        'DAT_INP_V
        '
        Me.DAT_INP_V.AcceptsReturn = True
        Me.DAT_INP_V.BackColor = System.Drawing.Color.Yellow
        Me.DAT_INP_V.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_INP_V.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_INP_V.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_INP_V.Location = New System.Drawing.Point(476, 36)
        Me.DAT_INP_V.MaxLength = 0
        Me.DAT_INP_V.Multiline = True
        Me.DAT_INP_V.Name = "DAT_INP_V"
        Me.DAT_INP_V.ReadOnly = True
        Me.DAT_INP_V.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_INP_V.Size = New System.Drawing.Size(169, 22)
        Me.DAT_INP_V.TabIndex = 108
        Me.DAT_INP_V.TabStop = False
        Me.TT.SetToolTip(Me.DAT_INP_V, "Calculated Value")
        '
        'DAT_Q_V
        '
        Me.DAT_Q_V.AcceptsReturn = True
        Me.DAT_Q_V.BackColor = System.Drawing.Color.Yellow
        Me.DAT_Q_V.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q_V.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q_V.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q_V.Location = New System.Drawing.Point(476, 108)
        Me.DAT_Q_V.MaxLength = 0
        Me.DAT_Q_V.Multiline = True
        Me.DAT_Q_V.Name = "DAT_Q_V"
        Me.DAT_Q_V.ReadOnly = True
        Me.DAT_Q_V.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q_V.Size = New System.Drawing.Size(169, 22)
        Me.DAT_Q_V.TabIndex = 107
        Me.DAT_Q_V.TabStop = False
        Me.TT.SetToolTip(Me.DAT_Q_V, "Calculated Value")
        '
        'DAT_LST_VALVE
        '
        Me.DAT_LST_VALVE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_VALVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_VALVE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_VALVE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_VALVE.Location = New System.Drawing.Point(116, 36)
        Me.DAT_LST_VALVE.Name = "DAT_LST_VALVE"
        Me.DAT_LST_VALVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_VALVE.Size = New System.Drawing.Size(174, 22)
        Me.DAT_LST_VALVE.TabIndex = 43
        Me.DAT_LST_VALVE.Text = "DAT_LST"
        Me.TT.SetToolTip(Me.DAT_LST_VALVE, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection " &
        "Screen")
        '
        'DAT_OUTP_V
        '
        Me.DAT_OUTP_V.AcceptsReturn = True
        Me.DAT_OUTP_V.BackColor = System.Drawing.Color.Yellow
        Me.DAT_OUTP_V.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_OUTP_V.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_OUTP_V.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_OUTP_V.Location = New System.Drawing.Point(476, 60)
        Me.DAT_OUTP_V.MaxLength = 0
        Me.DAT_OUTP_V.Multiline = True
        Me.DAT_OUTP_V.Name = "DAT_OUTP_V"
        Me.DAT_OUTP_V.ReadOnly = True
        Me.DAT_OUTP_V.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OUTP_V.Size = New System.Drawing.Size(169, 22)
        Me.DAT_OUTP_V.TabIndex = 106
        Me.DAT_OUTP_V.TabStop = False
        Me.TT.SetToolTip(Me.DAT_OUTP_V, "Calculated Value")
        '
        'DAT_MIN_BUILD
        '
        Me.DAT_MIN_BUILD.AcceptsReturn = True
        Me.DAT_MIN_BUILD.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_MIN_BUILD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MIN_BUILD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MIN_BUILD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MIN_BUILD.Location = New System.Drawing.Point(172, 108)
        Me.DAT_MIN_BUILD.MaxLength = 0
        Me.DAT_MIN_BUILD.Multiline = True
        Me.DAT_MIN_BUILD.Name = "DAT_MIN_BUILD"
        Me.DAT_MIN_BUILD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MIN_BUILD.Size = New System.Drawing.Size(65, 22)
        Me.DAT_MIN_BUILD.TabIndex = 47
        Me.TT.SetToolTip(Me.DAT_MIN_BUILD, "Type A Value Above The Set Pressure")
        '
        'CMD_SEL_V
        '
        Me.CMD_SEL_V.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_V.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_V.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_V.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_V.Location = New System.Drawing.Point(101, 36)
        Me.CMD_SEL_V.Name = "CMD_SEL_V"
        Me.CMD_SEL_V.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_V.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_V.TabIndex = 42
        Me.CMD_SEL_V.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_V, "Click To Display A Selection Screen")
        Me.CMD_SEL_V.UseVisualStyleBackColor = False
        '
        'DAT_Q_DN
        '
        Me.DAT_Q_DN.AcceptsReturn = True
        Me.DAT_Q_DN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Q_DN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q_DN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q_DN.Location = New System.Drawing.Point(172, 176)
        Me.DAT_Q_DN.MaxLength = 0
        Me.DAT_Q_DN.Multiline = True
        Me.DAT_Q_DN.Name = "DAT_Q_DN"
        Me.DAT_Q_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q_DN.Size = New System.Drawing.Size(65, 22)
        Me.DAT_Q_DN.TabIndex = 49
        Me.TT.SetToolTip(Me.DAT_Q_DN, "Type A Value")
        '
        'CMD_INFO_V
        '
        Me.CMD_INFO_V.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INFO_V.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INFO_V.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INFO_V.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INFO_V.Location = New System.Drawing.Point(291, 36)
        Me.CMD_INFO_V.Name = "CMD_INFO_V"
        Me.CMD_INFO_V.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INFO_V.Size = New System.Drawing.Size(13, 20)
        Me.CMD_INFO_V.TabIndex = 44
        Me.CMD_INFO_V.Text = "i"
        Me.TT.SetToolTip(Me.CMD_INFO_V, "Click To Display The Device Data")
        Me.CMD_INFO_V.UseVisualStyleBackColor = False
        '
        'LBL_OUTT_V
        '
        Me.LBL_OUTT_V.AutoSize = True
        Me.LBL_OUTT_V.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OUTT_V.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OUTT_V.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OUTT_V.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OUTT_V.Location = New System.Drawing.Point(332, 88)
        Me.LBL_OUTT_V.Name = "LBL_OUTT_V"
        Me.LBL_OUTT_V.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OUTT_V.Size = New System.Drawing.Size(101, 14)
        Me.LBL_OUTT_V.TabIndex = 154
        Me.LBL_OUTT_V.Text = "Outlet Temperature:"
        '
        'LBL_OUTV_V
        '
        Me.LBL_OUTV_V.AutoSize = True
        Me.LBL_OUTV_V.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OUTV_V.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OUTV_V.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OUTV_V.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OUTV_V.Location = New System.Drawing.Point(332, 136)
        Me.LBL_OUTV_V.Name = "LBL_OUTV_V"
        Me.LBL_OUTV_V.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OUTV_V.Size = New System.Drawing.Size(79, 14)
        Me.LBL_OUTV_V.TabIndex = 150
        Me.LBL_OUTV_V.Text = "Outlet Velocity:"
        '
        'LBL_NO_V
        '
        Me.LBL_NO_V.AutoSize = True
        Me.LBL_NO_V.BackColor = System.Drawing.Color.Transparent
        Me.LBL_NO_V.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_NO_V.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_NO_V.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_NO_V.Location = New System.Drawing.Point(24, 136)
        Me.LBL_NO_V.Name = "LBL_NO_V"
        Me.LBL_NO_V.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_NO_V.Size = New System.Drawing.Size(98, 14)
        Me.LBL_NO_V.TabIndex = 148
        Me.LBL_NO_V.Text = "Number Of Valves:"
        '
        'LBL_SIZEF
        '
        Me.LBL_SIZEF.AutoSize = True
        Me.LBL_SIZEF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SIZEF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SIZEF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SIZEF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SIZEF.Location = New System.Drawing.Point(24, 64)
        Me.LBL_SIZEF.Name = "LBL_SIZEF"
        Me.LBL_SIZEF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SIZEF.Size = New System.Drawing.Size(73, 14)
        Me.LBL_SIZEF.TabIndex = 124
        Me.LBL_SIZEF.Text = "Sizing Factor:"
        '
        'LBL_STATUS
        '
        Me.LBL_STATUS.AutoSize = True
        Me.LBL_STATUS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_STATUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_STATUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_STATUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_STATUS.Location = New System.Drawing.Point(332, 160)
        Me.LBL_STATUS.Name = "LBL_STATUS"
        Me.LBL_STATUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_STATUS.Size = New System.Drawing.Size(97, 14)
        Me.LBL_STATUS.TabIndex = 123
        Me.LBL_STATUS.Text = "Operating Status..."
        '
        'UNITS_SETP
        '
        Me.UNITS_SETP.AutoSize = True
        Me.UNITS_SETP.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_SETP.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_SETP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_SETP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_SETP.Location = New System.Drawing.Point(204, 88)
        Me.UNITS_SETP.Name = "UNITS_SETP"
        Me.UNITS_SETP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_SETP.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_SETP.TabIndex = 122
        Me.UNITS_SETP.Text = "Units"
        '
        'LBL_SETP
        '
        Me.LBL_SETP.AutoSize = True
        Me.LBL_SETP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SETP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SETP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SETP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SETP.Location = New System.Drawing.Point(24, 88)
        Me.LBL_SETP.Name = "LBL_SETP"
        Me.LBL_SETP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SETP.Size = New System.Drawing.Size(73, 14)
        Me.LBL_SETP.TabIndex = 121
        Me.LBL_SETP.Text = "Set Pressure:"
        '
        'LBL_VALVE
        '
        Me.LBL_VALVE.AutoSize = True
        Me.LBL_VALVE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VALVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VALVE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VALVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VALVE.Location = New System.Drawing.Point(16, 16)
        Me.LBL_VALVE.Name = "LBL_VALVE"
        Me.LBL_VALVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VALVE.Size = New System.Drawing.Size(98, 14)
        Me.LBL_VALVE.TabIndex = 120
        Me.LBL_VALVE.Text = "Relief Valve Data..."
        '
        'LBL_CALC_V
        '
        Me.LBL_CALC_V.AutoSize = True
        Me.LBL_CALC_V.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC_V.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC_V.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC_V.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC_V.Location = New System.Drawing.Point(324, 16)
        Me.LBL_CALC_V.Name = "LBL_CALC_V"
        Me.LBL_CALC_V.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC_V.Size = New System.Drawing.Size(102, 14)
        Me.LBL_CALC_V.TabIndex = 119
        Me.LBL_CALC_V.Text = "Calculated Values..."
        '
        'LBL_Q_V
        '
        Me.LBL_Q_V.AutoSize = True
        Me.LBL_Q_V.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Q_V.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Q_V.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Q_V.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Q_V.Location = New System.Drawing.Point(332, 112)
        Me.LBL_Q_V.Name = "LBL_Q_V"
        Me.LBL_Q_V.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Q_V.Size = New System.Drawing.Size(59, 14)
        Me.LBL_Q_V.TabIndex = 118
        Me.LBL_Q_V.Text = "Flow Rate:"
        '
        'LBL_INP_V
        '
        Me.LBL_INP_V.AutoSize = True
        Me.LBL_INP_V.BackColor = System.Drawing.Color.Transparent
        Me.LBL_INP_V.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_INP_V.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_INP_V.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_INP_V.Location = New System.Drawing.Point(332, 40)
        Me.LBL_INP_V.Name = "LBL_INP_V"
        Me.LBL_INP_V.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_INP_V.Size = New System.Drawing.Size(127, 14)
        Me.LBL_INP_V.TabIndex = 117
        Me.LBL_INP_V.Text = "Inlet (Build-Up) Pressure:"
        '
        'LBL_OUTP_V
        '
        Me.LBL_OUTP_V.AutoSize = True
        Me.LBL_OUTP_V.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OUTP_V.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OUTP_V.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OUTP_V.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OUTP_V.Location = New System.Drawing.Point(332, 64)
        Me.LBL_OUTP_V.Name = "LBL_OUTP_V"
        Me.LBL_OUTP_V.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OUTP_V.Size = New System.Drawing.Size(120, 14)
        Me.LBL_OUTP_V.TabIndex = 116
        Me.LBL_OUTP_V.Text = "Outlet (Back) Pressure:"
        '
        'LBL_MIN_BUILD
        '
        Me.LBL_MIN_BUILD.AutoSize = True
        Me.LBL_MIN_BUILD.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MIN_BUILD.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MIN_BUILD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MIN_BUILD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MIN_BUILD.Location = New System.Drawing.Point(24, 112)
        Me.LBL_MIN_BUILD.Name = "LBL_MIN_BUILD"
        Me.LBL_MIN_BUILD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MIN_BUILD.Size = New System.Drawing.Size(140, 14)
        Me.LBL_MIN_BUILD.TabIndex = 115
        Me.LBL_MIN_BUILD.Text = "Minimum Build-Up Pressure:"
        '
        'UNITS_MIN_BUILD
        '
        Me.UNITS_MIN_BUILD.AutoSize = True
        Me.UNITS_MIN_BUILD.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_MIN_BUILD.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_MIN_BUILD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_MIN_BUILD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_MIN_BUILD.Location = New System.Drawing.Point(244, 112)
        Me.UNITS_MIN_BUILD.Name = "UNITS_MIN_BUILD"
        Me.UNITS_MIN_BUILD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_MIN_BUILD.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_MIN_BUILD.TabIndex = 114
        Me.UNITS_MIN_BUILD.Text = "Units"
        '
        'LBL_Q_DN
        '
        Me.LBL_Q_DN.AutoSize = True
        Me.LBL_Q_DN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Q_DN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Q_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Q_DN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Q_DN.Location = New System.Drawing.Point(16, 180)
        Me.LBL_Q_DN.Name = "LBL_Q_DN"
        Me.LBL_Q_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Q_DN.Size = New System.Drawing.Size(124, 14)
        Me.LBL_Q_DN.TabIndex = 113
        Me.LBL_Q_DN.Text = "Downstream Flow Rate:"
        '
        'UNITS_QUS_DN
        '
        Me.UNITS_QUS_DN.AutoSize = True
        Me.UNITS_QUS_DN.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_QUS_DN.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_QUS_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_QUS_DN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_QUS_DN.Location = New System.Drawing.Point(244, 180)
        Me.UNITS_QUS_DN.Name = "UNITS_QUS_DN"
        Me.UNITS_QUS_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_QUS_DN.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_QUS_DN.TabIndex = 112
        Me.UNITS_QUS_DN.Text = "Units"
        '
        'LBL_STC
        '
        Me.LBL_STC.AutoSize = True
        Me.LBL_STC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_STC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_STC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_STC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_STC.Location = New System.Drawing.Point(24, 40)
        Me.LBL_STC.Name = "LBL_STC"
        Me.LBL_STC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_STC.Size = New System.Drawing.Size(57, 14)
        Me.LBL_STC.TabIndex = 111
        Me.LBL_STC.Text = "Size/Type:"
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LINE_5, Me.LINE_4})
        Me.ShapeContainer3.Size = New System.Drawing.Size(661, 248)
        Me.ShapeContainer3.TabIndex = 155
        Me.ShapeContainer3.TabStop = False
        '
        'LINE_5
        '
        Me.LINE_5.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LINE_5.Enabled = False
        Me.LINE_5.Name = "LINE_5"
        Me.LINE_5.X1 = 312
        Me.LINE_5.X2 = 312
        Me.LINE_5.Y1 = 3
        Me.LINE_5.Y2 = 207
        '
        'LINE_4
        '
        Me.LINE_4.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LINE_4.Enabled = False
        Me.LINE_4.Name = "LINE_4"
        Me.LINE_4.X1 = 12
        Me.LINE_4.X2 = 302
        Me.LINE_4.Y1 = 151
        Me.LINE_4.Y2 = 151
        '
        'TB_STACK
        '
        Me.TB_STACK.Controls.Add(Me.FRM_4)
        Me.TB_STACK.Location = New System.Drawing.Point(4, 22)
        Me.TB_STACK.Name = "TB_STACK"
        Me.TB_STACK.Size = New System.Drawing.Size(677, 271)
        Me.TB_STACK.TabIndex = 3
        Me.TB_STACK.Text = "Stack Piping"
        '
        'FRM_4
        '
        Me.FRM_4.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_4.Controls.Add(Me.DAT_OUP_STK1)
        Me.FRM_4.Controls.Add(Me.CMD_BACK4)
        Me.FRM_4.Controls.Add(Me.CMD_NEXT4)
        Me.FRM_4.Controls.Add(Me.COMP_STACK)
        Me.FRM_4.Controls.Add(Me.CMD_ADD_STK)
        Me.FRM_4.Controls.Add(Me.CMD_DEL_STK)
        Me.FRM_4.Controls.Add(Me.CMD_INS_STK)
        Me.FRM_4.Controls.Add(Me.CMD_CLR_STK)
        Me.FRM_4.Controls.Add(Me.DAT_INP_STK)
        Me.FRM_4.Controls.Add(Me.DAT_Q_STK)
        Me.FRM_4.Controls.Add(Me.DAT_MAXV_STK)
        Me.FRM_4.Controls.Add(Me.DAT_OUTP_STK)
        Me.FRM_4.Controls.Add(Me.CK_PATM)
        Me.FRM_4.Controls.Add(Me.DAT_LST_QEQN_STK)
        Me.FRM_4.Controls.Add(Me.DAT_EFF_STK)
        Me.FRM_4.Controls.Add(Me.LBL_OUTP_STK1)
        Me.FRM_4.Controls.Add(Me.LBL_COMP_STK)
        Me.FRM_4.Controls.Add(Me.LBL_INP_STK)
        Me.FRM_4.Controls.Add(Me.LBL_Q_STK)
        Me.FRM_4.Controls.Add(Me.LBL_CALC_STK)
        Me.FRM_4.Controls.Add(Me.LBL_MAXV_STK)
        Me.FRM_4.Controls.Add(Me.LBL_OUTP_STK)
        Me.FRM_4.Controls.Add(Me.LBL_COND_STK)
        Me.FRM_4.Controls.Add(Me.UNITS_PUS_STK)
        Me.FRM_4.Controls.Add(Me.LBL_QEQN_STK)
        Me.FRM_4.Controls.Add(Me.LBL_EFF_STK)
        Me.FRM_4.Controls.Add(Me.UNITS_EFF)
        Me.FRM_4.Controls.Add(Me.ShapeContainer4)
        Me.FRM_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_4.Location = New System.Drawing.Point(8, 4)
        Me.FRM_4.Name = "FRM_4"
        Me.FRM_4.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_4.Size = New System.Drawing.Size(661, 261)
        Me.FRM_4.TabIndex = 90
        Me.FRM_4.TabStop = False
        Me.FRM_4.Tag = "3"
        '
        'DAT_OUP_STK1
        '
        Me.DAT_OUP_STK1.AcceptsReturn = True
        Me.DAT_OUP_STK1.BackColor = System.Drawing.Color.Yellow
        Me.DAT_OUP_STK1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_OUP_STK1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_OUP_STK1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_OUP_STK1.Location = New System.Drawing.Point(476, 144)
        Me.DAT_OUP_STK1.MaxLength = 0
        Me.DAT_OUP_STK1.Multiline = True
        Me.DAT_OUP_STK1.Name = "DAT_OUP_STK1"
        Me.DAT_OUP_STK1.ReadOnly = True
        Me.DAT_OUP_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OUP_STK1.Size = New System.Drawing.Size(169, 22)
        Me.DAT_OUP_STK1.TabIndex = 151
        Me.DAT_OUP_STK1.TabStop = False
        Me.TT.SetToolTip(Me.DAT_OUP_STK1, "Calculated Value")
        '
        'CMD_BACK4
        '
        Me.CMD_BACK4.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK4.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK4.Location = New System.Drawing.Point(16, 220)
        Me.CMD_BACK4.Name = "CMD_BACK4"
        Me.CMD_BACK4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK4.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK4.TabIndex = 61
        Me.CMD_BACK4.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK4, "Click To Display The Previous Data Tab")
        Me.CMD_BACK4.UseVisualStyleBackColor = False
        '
        'CMD_NEXT4
        '
        Me.CMD_NEXT4.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT4.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT4.Location = New System.Drawing.Point(588, 220)
        Me.CMD_NEXT4.Name = "CMD_NEXT4"
        Me.CMD_NEXT4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT4.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT4.TabIndex = 62
        Me.CMD_NEXT4.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT4, "Click To Display The Next Data Tab")
        Me.CMD_NEXT4.UseVisualStyleBackColor = False
        '
        'COMP_STACK
        '
        Me.COMP_STACK.BackColor = System.Drawing.SystemColors.Window
        Me.COMP_STACK.Cursor = System.Windows.Forms.Cursors.Default
        Me.COMP_STACK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMP_STACK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.COMP_STACK.ItemHeight = 14
        Me.COMP_STACK.Location = New System.Drawing.Point(24, 36)
        Me.COMP_STACK.Name = "COMP_STACK"
        Me.COMP_STACK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.COMP_STACK.Size = New System.Drawing.Size(265, 60)
        Me.COMP_STACK.TabIndex = 52
        Me.TT.SetToolTip(Me.COMP_STACK, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        '
        'CMD_ADD_STK
        '
        Me.CMD_ADD_STK.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_ADD_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ADD_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ADD_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ADD_STK.Location = New System.Drawing.Point(24, 107)
        Me.CMD_ADD_STK.Name = "CMD_ADD_STK"
        Me.CMD_ADD_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ADD_STK.Size = New System.Drawing.Size(131, 25)
        Me.CMD_ADD_STK.TabIndex = 53
        Me.CMD_ADD_STK.Text = "Add"
        Me.TT.SetToolTip(Me.CMD_ADD_STK, "Click To Add An Item To The List")
        Me.CMD_ADD_STK.UseVisualStyleBackColor = False
        '
        'CMD_DEL_STK
        '
        Me.CMD_DEL_STK.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_DEL_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_DEL_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_DEL_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_DEL_STK.Location = New System.Drawing.Point(159, 107)
        Me.CMD_DEL_STK.Name = "CMD_DEL_STK"
        Me.CMD_DEL_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_DEL_STK.Size = New System.Drawing.Size(131, 25)
        Me.CMD_DEL_STK.TabIndex = 54
        Me.CMD_DEL_STK.Text = "Delete"
        Me.TT.SetToolTip(Me.CMD_DEL_STK, "Click To Delete The Selected Item From The List")
        Me.CMD_DEL_STK.UseVisualStyleBackColor = False
        '
        'CMD_INS_STK
        '
        Me.CMD_INS_STK.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INS_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INS_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INS_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INS_STK.Location = New System.Drawing.Point(24, 135)
        Me.CMD_INS_STK.Name = "CMD_INS_STK"
        Me.CMD_INS_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INS_STK.Size = New System.Drawing.Size(131, 25)
        Me.CMD_INS_STK.TabIndex = 55
        Me.CMD_INS_STK.Text = "Insert"
        Me.TT.SetToolTip(Me.CMD_INS_STK, "Click To Insert An Item To The List")
        Me.CMD_INS_STK.UseVisualStyleBackColor = False
        '
        'CMD_CLR_STK
        '
        Me.CMD_CLR_STK.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLR_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLR_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLR_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLR_STK.Location = New System.Drawing.Point(159, 135)
        Me.CMD_CLR_STK.Name = "CMD_CLR_STK"
        Me.CMD_CLR_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLR_STK.Size = New System.Drawing.Size(131, 25)
        Me.CMD_CLR_STK.TabIndex = 56
        Me.CMD_CLR_STK.Text = "Clear"
        Me.TT.SetToolTip(Me.CMD_CLR_STK, "Click To Clear The List")
        Me.CMD_CLR_STK.UseVisualStyleBackColor = False
        '
        'DAT_INP_STK
        '
        Me.DAT_INP_STK.AcceptsReturn = True
        Me.DAT_INP_STK.BackColor = System.Drawing.Color.Yellow
        Me.DAT_INP_STK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_INP_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_INP_STK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_INP_STK.Location = New System.Drawing.Point(476, 120)
        Me.DAT_INP_STK.MaxLength = 0
        Me.DAT_INP_STK.Multiline = True
        Me.DAT_INP_STK.Name = "DAT_INP_STK"
        Me.DAT_INP_STK.ReadOnly = True
        Me.DAT_INP_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_INP_STK.Size = New System.Drawing.Size(169, 22)
        Me.DAT_INP_STK.TabIndex = 93
        Me.DAT_INP_STK.TabStop = False
        Me.TT.SetToolTip(Me.DAT_INP_STK, "Calculated Value")
        '
        'DAT_Q_STK
        '
        Me.DAT_Q_STK.AcceptsReturn = True
        Me.DAT_Q_STK.BackColor = System.Drawing.Color.Yellow
        Me.DAT_Q_STK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q_STK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q_STK.Location = New System.Drawing.Point(476, 168)
        Me.DAT_Q_STK.MaxLength = 0
        Me.DAT_Q_STK.Multiline = True
        Me.DAT_Q_STK.Name = "DAT_Q_STK"
        Me.DAT_Q_STK.ReadOnly = True
        Me.DAT_Q_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q_STK.Size = New System.Drawing.Size(169, 22)
        Me.DAT_Q_STK.TabIndex = 92
        Me.DAT_Q_STK.TabStop = False
        Me.TT.SetToolTip(Me.DAT_Q_STK, "Calculated Value")
        '
        'DAT_MAXV_STK
        '
        Me.DAT_MAXV_STK.AcceptsReturn = True
        Me.DAT_MAXV_STK.BackColor = System.Drawing.Color.Yellow
        Me.DAT_MAXV_STK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAXV_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAXV_STK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAXV_STK.Location = New System.Drawing.Point(476, 192)
        Me.DAT_MAXV_STK.MaxLength = 0
        Me.DAT_MAXV_STK.Multiline = True
        Me.DAT_MAXV_STK.Name = "DAT_MAXV_STK"
        Me.DAT_MAXV_STK.ReadOnly = True
        Me.DAT_MAXV_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAXV_STK.Size = New System.Drawing.Size(169, 22)
        Me.DAT_MAXV_STK.TabIndex = 91
        Me.DAT_MAXV_STK.TabStop = False
        Me.TT.SetToolTip(Me.DAT_MAXV_STK, "Calculated Value")
        '
        'DAT_OUTP_STK
        '
        Me.DAT_OUTP_STK.AcceptsReturn = True
        Me.DAT_OUTP_STK.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_OUTP_STK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_OUTP_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_OUTP_STK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_OUTP_STK.Location = New System.Drawing.Point(476, 56)
        Me.DAT_OUTP_STK.MaxLength = 0
        Me.DAT_OUTP_STK.Multiline = True
        Me.DAT_OUTP_STK.Name = "DAT_OUTP_STK"
        Me.DAT_OUTP_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OUTP_STK.Size = New System.Drawing.Size(61, 22)
        Me.DAT_OUTP_STK.TabIndex = 60
        Me.TT.SetToolTip(Me.DAT_OUTP_STK, "Type A Value")
        '
        'CK_PATM
        '
        Me.CK_PATM.BackColor = System.Drawing.SystemColors.Control
        Me.CK_PATM.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_PATM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_PATM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_PATM.Location = New System.Drawing.Point(476, 36)
        Me.CK_PATM.Name = "CK_PATM"
        Me.CK_PATM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_PATM.Size = New System.Drawing.Size(173, 21)
        Me.CK_PATM.TabIndex = 59
        Me.CK_PATM.Text = "Set To Atmospheric Pressure"
        Me.TT.SetToolTip(Me.CK_PATM, "Select To Set The Outlet Pressure To The Atmospheric Pressure")
        Me.CK_PATM.UseVisualStyleBackColor = False
        '
        'DAT_LST_QEQN_STK
        '
        Me.DAT_LST_QEQN_STK.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_QEQN_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_QEQN_STK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DAT_LST_QEQN_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_QEQN_STK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_QEQN_STK.Location = New System.Drawing.Point(136, 192)
        Me.DAT_LST_QEQN_STK.Name = "DAT_LST_QEQN_STK"
        Me.DAT_LST_QEQN_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_QEQN_STK.Size = New System.Drawing.Size(153, 22)
        Me.DAT_LST_QEQN_STK.TabIndex = 58
        Me.TT.SetToolTip(Me.DAT_LST_QEQN_STK, "Select An Item From The List")
        '
        'DAT_EFF_STK
        '
        Me.DAT_EFF_STK.AcceptsReturn = True
        Me.DAT_EFF_STK.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_EFF_STK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_EFF_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_EFF_STK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_EFF_STK.Location = New System.Drawing.Point(136, 168)
        Me.DAT_EFF_STK.MaxLength = 0
        Me.DAT_EFF_STK.Multiline = True
        Me.DAT_EFF_STK.Name = "DAT_EFF_STK"
        Me.DAT_EFF_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_EFF_STK.Size = New System.Drawing.Size(61, 22)
        Me.DAT_EFF_STK.TabIndex = 57
        Me.TT.SetToolTip(Me.DAT_EFF_STK, "Type A Value")
        '
        'LBL_OUTP_STK1
        '
        Me.LBL_OUTP_STK1.AutoSize = True
        Me.LBL_OUTP_STK1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OUTP_STK1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OUTP_STK1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OUTP_STK1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OUTP_STK1.Location = New System.Drawing.Point(332, 148)
        Me.LBL_OUTP_STK1.Name = "LBL_OUTP_STK1"
        Me.LBL_OUTP_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OUTP_STK1.Size = New System.Drawing.Size(85, 14)
        Me.LBL_OUTP_STK1.TabIndex = 152
        Me.LBL_OUTP_STK1.Text = "Outlet Pressure:"
        '
        'LBL_COMP_STK
        '
        Me.LBL_COMP_STK.AutoSize = True
        Me.LBL_COMP_STK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_COMP_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_COMP_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COMP_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_COMP_STK.Location = New System.Drawing.Point(16, 16)
        Me.LBL_COMP_STK.Name = "LBL_COMP_STK"
        Me.LBL_COMP_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_COMP_STK.Size = New System.Drawing.Size(76, 14)
        Me.LBL_COMP_STK.TabIndex = 104
        Me.LBL_COMP_STK.Text = "Components..."
        '
        'LBL_INP_STK
        '
        Me.LBL_INP_STK.AutoSize = True
        Me.LBL_INP_STK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_INP_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_INP_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_INP_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_INP_STK.Location = New System.Drawing.Point(332, 124)
        Me.LBL_INP_STK.Name = "LBL_INP_STK"
        Me.LBL_INP_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_INP_STK.Size = New System.Drawing.Size(76, 14)
        Me.LBL_INP_STK.TabIndex = 103
        Me.LBL_INP_STK.Text = "Inlet Pressure:"
        '
        'LBL_Q_STK
        '
        Me.LBL_Q_STK.AutoSize = True
        Me.LBL_Q_STK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Q_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Q_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Q_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Q_STK.Location = New System.Drawing.Point(332, 172)
        Me.LBL_Q_STK.Name = "LBL_Q_STK"
        Me.LBL_Q_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Q_STK.Size = New System.Drawing.Size(59, 14)
        Me.LBL_Q_STK.TabIndex = 102
        Me.LBL_Q_STK.Text = "Flow Rate:"
        '
        'LBL_CALC_STK
        '
        Me.LBL_CALC_STK.AutoSize = True
        Me.LBL_CALC_STK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC_STK.Location = New System.Drawing.Point(324, 104)
        Me.LBL_CALC_STK.Name = "LBL_CALC_STK"
        Me.LBL_CALC_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC_STK.Size = New System.Drawing.Size(102, 14)
        Me.LBL_CALC_STK.TabIndex = 101
        Me.LBL_CALC_STK.Text = "Calculated Values..."
        '
        'LBL_MAXV_STK
        '
        Me.LBL_MAXV_STK.AutoSize = True
        Me.LBL_MAXV_STK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXV_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXV_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXV_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAXV_STK.Location = New System.Drawing.Point(332, 196)
        Me.LBL_MAXV_STK.Name = "LBL_MAXV_STK"
        Me.LBL_MAXV_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXV_STK.Size = New System.Drawing.Size(95, 14)
        Me.LBL_MAXV_STK.TabIndex = 100
        Me.LBL_MAXV_STK.Text = "Maximum Velocity:"
        '
        'LBL_OUTP_STK
        '
        Me.LBL_OUTP_STK.AutoSize = True
        Me.LBL_OUTP_STK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OUTP_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OUTP_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OUTP_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OUTP_STK.Location = New System.Drawing.Point(332, 40)
        Me.LBL_OUTP_STK.Name = "LBL_OUTP_STK"
        Me.LBL_OUTP_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OUTP_STK.Size = New System.Drawing.Size(85, 14)
        Me.LBL_OUTP_STK.TabIndex = 99
        Me.LBL_OUTP_STK.Text = "Outlet Pressure:"
        '
        'LBL_COND_STK
        '
        Me.LBL_COND_STK.AutoSize = True
        Me.LBL_COND_STK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_COND_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_COND_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COND_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_COND_STK.Location = New System.Drawing.Point(324, 16)
        Me.LBL_COND_STK.Name = "LBL_COND_STK"
        Me.LBL_COND_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_COND_STK.Size = New System.Drawing.Size(66, 14)
        Me.LBL_COND_STK.TabIndex = 98
        Me.LBL_COND_STK.Text = "Conditions..."
        '
        'UNITS_PUS_STK
        '
        Me.UNITS_PUS_STK.AutoSize = True
        Me.UNITS_PUS_STK.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_PUS_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_PUS_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_PUS_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_PUS_STK.Location = New System.Drawing.Point(544, 60)
        Me.UNITS_PUS_STK.Name = "UNITS_PUS_STK"
        Me.UNITS_PUS_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_PUS_STK.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_PUS_STK.TabIndex = 97
        Me.UNITS_PUS_STK.Text = "Units"
        '
        'LBL_QEQN_STK
        '
        Me.LBL_QEQN_STK.AutoSize = True
        Me.LBL_QEQN_STK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_QEQN_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_QEQN_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_QEQN_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_QEQN_STK.Location = New System.Drawing.Point(24, 196)
        Me.LBL_QEQN_STK.Name = "LBL_QEQN_STK"
        Me.LBL_QEQN_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_QEQN_STK.Size = New System.Drawing.Size(101, 14)
        Me.LBL_QEQN_STK.TabIndex = 96
        Me.LBL_QEQN_STK.Text = "Pipe Flow Equation:"
        '
        'LBL_EFF_STK
        '
        Me.LBL_EFF_STK.AutoSize = True
        Me.LBL_EFF_STK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EFF_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EFF_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EFF_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EFF_STK.Location = New System.Drawing.Point(24, 172)
        Me.LBL_EFF_STK.Name = "LBL_EFF_STK"
        Me.LBL_EFF_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EFF_STK.Size = New System.Drawing.Size(81, 14)
        Me.LBL_EFF_STK.TabIndex = 95
        Me.LBL_EFF_STK.Text = "Pipe Efficiency:"
        '
        'UNITS_EFF
        '
        Me.UNITS_EFF.AutoSize = True
        Me.UNITS_EFF.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_EFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_EFF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_EFF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_EFF.Location = New System.Drawing.Point(204, 172)
        Me.UNITS_EFF.Name = "UNITS_EFF"
        Me.UNITS_EFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_EFF.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_EFF.TabIndex = 94
        Me.UNITS_EFF.Text = "Units"
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LINE_6, Me.LINE_7})
        Me.ShapeContainer4.Size = New System.Drawing.Size(661, 248)
        Me.ShapeContainer4.TabIndex = 153
        Me.ShapeContainer4.TabStop = False
        '
        'LINE_6
        '
        Me.LINE_6.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LINE_6.Enabled = False
        Me.LINE_6.Name = "LINE_6"
        Me.LINE_6.X1 = 312
        Me.LINE_6.X2 = 312
        Me.LINE_6.Y1 = 3
        Me.LINE_6.Y2 = 207
        '
        'LINE_7
        '
        Me.LINE_7.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LINE_7.Enabled = False
        Me.LINE_7.Name = "LINE_7"
        Me.LINE_7.X1 = 322
        Me.LINE_7.X2 = 648
        Me.LINE_7.Y1 = 79
        Me.LINE_7.Y2 = 79
        '
        'TB_COMP
        '
        Me.TB_COMP.Controls.Add(Me.FRM_5)
        Me.TB_COMP.Location = New System.Drawing.Point(4, 22)
        Me.TB_COMP.Name = "TB_COMP"
        Me.TB_COMP.Size = New System.Drawing.Size(677, 271)
        Me.TB_COMP.TabIndex = 4
        Me.TB_COMP.Text = "Compliance"
        '
        'FRM_5
        '
        Me.FRM_5.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_5.Controls.Add(Me.OPT_PREF)
        Me.FRM_5.Controls.Add(Me.OPT_SONIC)
        Me.FRM_5.Controls.Add(Me.OPT_ENTERED)
        Me.FRM_5.Controls.Add(Me.LBL_DAMAGE)
        Me.FRM_5.Controls.Add(Me.CMD_BACK5)
        Me.FRM_5.Controls.Add(Me.CMD_NEXT5)
        Me.FRM_5.Controls.Add(Me.DAT_CAP_REQ)
        Me.FRM_5.Controls.Add(Me.DAT_BUILD_ALL)
        Me.FRM_5.Controls.Add(Me.DAT_MAXV_CALC)
        Me.FRM_5.Controls.Add(Me.DAT_CAP_CALC)
        Me.FRM_5.Controls.Add(Me.DAT_BUILD_CALC)
        Me.FRM_5.Controls.Add(Me.DAT_MAXV_ALL)
        Me.FRM_5.Controls.Add(Me.LBL_CAP_REQ)
        Me.FRM_5.Controls.Add(Me.LBL_BUILD_ALL)
        Me.FRM_5.Controls.Add(Me.UNITS_CAPUS)
        Me.FRM_5.Controls.Add(Me.LBL_CAP)
        Me.FRM_5.Controls.Add(Me.UNITS_BUILDUS)
        Me.FRM_5.Controls.Add(Me.LBL_MAXV_CALC)
        Me.FRM_5.Controls.Add(Me.LBL_CAP_CALC)
        Me.FRM_5.Controls.Add(Me.LBL_BUILD_CALC)
        Me.FRM_5.Controls.Add(Me.LBL_BUILD_UP)
        Me.FRM_5.Controls.Add(Me.LBL_MAXV)
        Me.FRM_5.Controls.Add(Me.UNITS_MAXVUS)
        Me.FRM_5.Controls.Add(Me.LBL_MAXV_ALL)
        Me.FRM_5.Controls.Add(Me.ShapeContainer5)
        Me.FRM_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_5.Location = New System.Drawing.Point(8, 4)
        Me.FRM_5.Name = "FRM_5"
        Me.FRM_5.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_5.Size = New System.Drawing.Size(661, 261)
        Me.FRM_5.TabIndex = 0
        Me.FRM_5.TabStop = False
        Me.FRM_5.Tag = "4"
        '
        'OPT_PREF
        '
        Me.OPT_PREF.AutoSize = True
        Me.OPT_PREF.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_PREF.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_PREF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_PREF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_PREF.Location = New System.Drawing.Point(384, 172)
        Me.OPT_PREF.Name = "OPT_PREF"
        Me.OPT_PREF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_PREF.Size = New System.Drawing.Size(164, 18)
        Me.OPT_PREF.TabIndex = 22
        Me.OPT_PREF.TabStop = True
        Me.OPT_PREF.Tag = "1"
        Me.OPT_PREF.Text = "Use Value From Preferences"
        Me.TT.SetToolTip(Me.OPT_PREF, "Select The Desired Option")
        Me.OPT_PREF.UseVisualStyleBackColor = False
        '
        'OPT_SONIC
        '
        Me.OPT_SONIC.AutoSize = True
        Me.OPT_SONIC.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_SONIC.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_SONIC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_SONIC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_SONIC.Location = New System.Drawing.Point(260, 172)
        Me.OPT_SONIC.Name = "OPT_SONIC"
        Me.OPT_SONIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_SONIC.Size = New System.Drawing.Size(52, 18)
        Me.OPT_SONIC.TabIndex = 21
        Me.OPT_SONIC.TabStop = True
        Me.OPT_SONIC.Tag = "1"
        Me.OPT_SONIC.Text = "Sonic"
        Me.TT.SetToolTip(Me.OPT_SONIC, "Select The Desired Option")
        Me.OPT_SONIC.UseVisualStyleBackColor = False
        '
        'OPT_ENTERED
        '
        Me.OPT_ENTERED.AutoSize = True
        Me.OPT_ENTERED.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_ENTERED.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_ENTERED.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_ENTERED.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_ENTERED.Location = New System.Drawing.Point(136, 172)
        Me.OPT_ENTERED.Name = "OPT_ENTERED"
        Me.OPT_ENTERED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_ENTERED.Size = New System.Drawing.Size(62, 18)
        Me.OPT_ENTERED.TabIndex = 20
        Me.OPT_ENTERED.TabStop = True
        Me.OPT_ENTERED.Tag = "0"
        Me.OPT_ENTERED.Text = "Entered"
        Me.TT.SetToolTip(Me.OPT_ENTERED, "Select The Desired Option")
        Me.OPT_ENTERED.UseVisualStyleBackColor = False
        '
        'LBL_DAMAGE
        '
        Me.LBL_DAMAGE.AutoSize = True
        Me.LBL_DAMAGE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DAMAGE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DAMAGE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DAMAGE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DAMAGE.Location = New System.Drawing.Point(24, 172)
        Me.LBL_DAMAGE.Name = "LBL_DAMAGE"
        Me.LBL_DAMAGE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DAMAGE.Size = New System.Drawing.Size(72, 14)
        Me.LBL_DAMAGE.TabIndex = 19
        Me.LBL_DAMAGE.Text = "Velocity Limit:"
        '
        'CMD_BACK5
        '
        Me.CMD_BACK5.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK5.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK5.Location = New System.Drawing.Point(16, 220)
        Me.CMD_BACK5.Name = "CMD_BACK5"
        Me.CMD_BACK5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK5.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK5.TabIndex = 23
        Me.CMD_BACK5.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK5, "Click To Display The Previous Data Tab")
        Me.CMD_BACK5.UseVisualStyleBackColor = False
        '
        'CMD_NEXT5
        '
        Me.CMD_NEXT5.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT5.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT5.Location = New System.Drawing.Point(588, 220)
        Me.CMD_NEXT5.Name = "CMD_NEXT5"
        Me.CMD_NEXT5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT5.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT5.TabIndex = 24
        Me.CMD_NEXT5.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT5, "Click To Display The Next Data Tab")
        Me.CMD_NEXT5.UseVisualStyleBackColor = False
        '
        'DAT_CAP_REQ
        '
        Me.DAT_CAP_REQ.AcceptsReturn = True
        Me.DAT_CAP_REQ.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_CAP_REQ.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CAP_REQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CAP_REQ.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CAP_REQ.Location = New System.Drawing.Point(136, 44)
        Me.DAT_CAP_REQ.MaxLength = 0
        Me.DAT_CAP_REQ.Multiline = True
        Me.DAT_CAP_REQ.Name = "DAT_CAP_REQ"
        Me.DAT_CAP_REQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CAP_REQ.Size = New System.Drawing.Size(81, 22)
        Me.DAT_CAP_REQ.TabIndex = 3
        Me.TT.SetToolTip(Me.DAT_CAP_REQ, "Type A Value")
        '
        'DAT_BUILD_ALL
        '
        Me.DAT_BUILD_ALL.AcceptsReturn = True
        Me.DAT_BUILD_ALL.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_BUILD_ALL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_BUILD_ALL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_BUILD_ALL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_BUILD_ALL.Location = New System.Drawing.Point(136, 92)
        Me.DAT_BUILD_ALL.MaxLength = 0
        Me.DAT_BUILD_ALL.Multiline = True
        Me.DAT_BUILD_ALL.Name = "DAT_BUILD_ALL"
        Me.DAT_BUILD_ALL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_BUILD_ALL.Size = New System.Drawing.Size(81, 22)
        Me.DAT_BUILD_ALL.TabIndex = 9
        Me.TT.SetToolTip(Me.DAT_BUILD_ALL, "Type A Value")
        '
        'DAT_MAXV_CALC
        '
        Me.DAT_MAXV_CALC.AcceptsReturn = True
        Me.DAT_MAXV_CALC.BackColor = System.Drawing.Color.Yellow
        Me.DAT_MAXV_CALC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAXV_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAXV_CALC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAXV_CALC.Location = New System.Drawing.Point(456, 140)
        Me.DAT_MAXV_CALC.MaxLength = 0
        Me.DAT_MAXV_CALC.Multiline = True
        Me.DAT_MAXV_CALC.Name = "DAT_MAXV_CALC"
        Me.DAT_MAXV_CALC.ReadOnly = True
        Me.DAT_MAXV_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAXV_CALC.Size = New System.Drawing.Size(189, 22)
        Me.DAT_MAXV_CALC.TabIndex = 18
        Me.DAT_MAXV_CALC.TabStop = False
        Me.TT.SetToolTip(Me.DAT_MAXV_CALC, "Calculated Value")
        '
        'DAT_CAP_CALC
        '
        Me.DAT_CAP_CALC.AcceptsReturn = True
        Me.DAT_CAP_CALC.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CAP_CALC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CAP_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CAP_CALC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CAP_CALC.Location = New System.Drawing.Point(456, 44)
        Me.DAT_CAP_CALC.MaxLength = 0
        Me.DAT_CAP_CALC.Multiline = True
        Me.DAT_CAP_CALC.Name = "DAT_CAP_CALC"
        Me.DAT_CAP_CALC.ReadOnly = True
        Me.DAT_CAP_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CAP_CALC.Size = New System.Drawing.Size(189, 22)
        Me.DAT_CAP_CALC.TabIndex = 6
        Me.DAT_CAP_CALC.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CAP_CALC, "Calculated Value")
        '
        'DAT_BUILD_CALC
        '
        Me.DAT_BUILD_CALC.AcceptsReturn = True
        Me.DAT_BUILD_CALC.BackColor = System.Drawing.Color.Yellow
        Me.DAT_BUILD_CALC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_BUILD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_BUILD_CALC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_BUILD_CALC.Location = New System.Drawing.Point(456, 92)
        Me.DAT_BUILD_CALC.MaxLength = 0
        Me.DAT_BUILD_CALC.Multiline = True
        Me.DAT_BUILD_CALC.Name = "DAT_BUILD_CALC"
        Me.DAT_BUILD_CALC.ReadOnly = True
        Me.DAT_BUILD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_BUILD_CALC.Size = New System.Drawing.Size(189, 22)
        Me.DAT_BUILD_CALC.TabIndex = 12
        Me.DAT_BUILD_CALC.TabStop = False
        Me.TT.SetToolTip(Me.DAT_BUILD_CALC, "Calculated Value")
        '
        'DAT_MAXV_ALL
        '
        Me.DAT_MAXV_ALL.AcceptsReturn = True
        Me.DAT_MAXV_ALL.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_MAXV_ALL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAXV_ALL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAXV_ALL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAXV_ALL.Location = New System.Drawing.Point(136, 140)
        Me.DAT_MAXV_ALL.MaxLength = 0
        Me.DAT_MAXV_ALL.Multiline = True
        Me.DAT_MAXV_ALL.Name = "DAT_MAXV_ALL"
        Me.DAT_MAXV_ALL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAXV_ALL.Size = New System.Drawing.Size(81, 22)
        Me.DAT_MAXV_ALL.TabIndex = 15
        Me.TT.SetToolTip(Me.DAT_MAXV_ALL, "Type A Value")
        '
        'LBL_CAP_REQ
        '
        Me.LBL_CAP_REQ.AutoSize = True
        Me.LBL_CAP_REQ.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CAP_REQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CAP_REQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CAP_REQ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CAP_REQ.Location = New System.Drawing.Point(24, 48)
        Me.LBL_CAP_REQ.Name = "LBL_CAP_REQ"
        Me.LBL_CAP_REQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CAP_REQ.Size = New System.Drawing.Size(53, 14)
        Me.LBL_CAP_REQ.TabIndex = 2
        Me.LBL_CAP_REQ.Text = "Required:"
        '
        'LBL_BUILD_ALL
        '
        Me.LBL_BUILD_ALL.AutoSize = True
        Me.LBL_BUILD_ALL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_BUILD_ALL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_BUILD_ALL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_BUILD_ALL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_BUILD_ALL.Location = New System.Drawing.Point(24, 96)
        Me.LBL_BUILD_ALL.Name = "LBL_BUILD_ALL"
        Me.LBL_BUILD_ALL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_BUILD_ALL.Size = New System.Drawing.Size(58, 14)
        Me.LBL_BUILD_ALL.TabIndex = 8
        Me.LBL_BUILD_ALL.Text = "Allowable:"
        '
        'UNITS_CAPUS
        '
        Me.UNITS_CAPUS.AutoSize = True
        Me.UNITS_CAPUS.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_CAPUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_CAPUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_CAPUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_CAPUS.Location = New System.Drawing.Point(224, 48)
        Me.UNITS_CAPUS.Name = "UNITS_CAPUS"
        Me.UNITS_CAPUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_CAPUS.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_CAPUS.TabIndex = 4
        Me.UNITS_CAPUS.Text = "Units"
        '
        'LBL_CAP
        '
        Me.LBL_CAP.AutoSize = True
        Me.LBL_CAP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CAP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CAP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CAP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CAP.Location = New System.Drawing.Point(16, 24)
        Me.LBL_CAP.Name = "LBL_CAP"
        Me.LBL_CAP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CAP.Size = New System.Drawing.Size(157, 14)
        Me.LBL_CAP.TabIndex = 1
        Me.LBL_CAP.Text = "Relief Valve && Stack Capacity..."
        '
        'UNITS_BUILDUS
        '
        Me.UNITS_BUILDUS.AutoSize = True
        Me.UNITS_BUILDUS.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_BUILDUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_BUILDUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_BUILDUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_BUILDUS.Location = New System.Drawing.Point(224, 96)
        Me.UNITS_BUILDUS.Name = "UNITS_BUILDUS"
        Me.UNITS_BUILDUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_BUILDUS.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_BUILDUS.TabIndex = 10
        Me.UNITS_BUILDUS.Text = "Units"
        '
        'LBL_MAXV_CALC
        '
        Me.LBL_MAXV_CALC.AutoSize = True
        Me.LBL_MAXV_CALC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXV_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXV_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXV_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAXV_CALC.Location = New System.Drawing.Point(380, 144)
        Me.LBL_MAXV_CALC.Name = "LBL_MAXV_CALC"
        Me.LBL_MAXV_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXV_CALC.Size = New System.Drawing.Size(60, 14)
        Me.LBL_MAXV_CALC.TabIndex = 17
        Me.LBL_MAXV_CALC.Text = "Calculated:"
        '
        'LBL_CAP_CALC
        '
        Me.LBL_CAP_CALC.AutoSize = True
        Me.LBL_CAP_CALC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CAP_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CAP_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CAP_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CAP_CALC.Location = New System.Drawing.Point(380, 48)
        Me.LBL_CAP_CALC.Name = "LBL_CAP_CALC"
        Me.LBL_CAP_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CAP_CALC.Size = New System.Drawing.Size(60, 14)
        Me.LBL_CAP_CALC.TabIndex = 5
        Me.LBL_CAP_CALC.Text = "Calculated:"
        '
        'LBL_BUILD_CALC
        '
        Me.LBL_BUILD_CALC.AutoSize = True
        Me.LBL_BUILD_CALC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_BUILD_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_BUILD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_BUILD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_BUILD_CALC.Location = New System.Drawing.Point(380, 96)
        Me.LBL_BUILD_CALC.Name = "LBL_BUILD_CALC"
        Me.LBL_BUILD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_BUILD_CALC.Size = New System.Drawing.Size(60, 14)
        Me.LBL_BUILD_CALC.TabIndex = 11
        Me.LBL_BUILD_CALC.Text = "Calculated:"
        '
        'LBL_BUILD_UP
        '
        Me.LBL_BUILD_UP.AutoSize = True
        Me.LBL_BUILD_UP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_BUILD_UP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_BUILD_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_BUILD_UP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_BUILD_UP.Location = New System.Drawing.Point(16, 72)
        Me.LBL_BUILD_UP.Name = "LBL_BUILD_UP"
        Me.LBL_BUILD_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_BUILD_UP.Size = New System.Drawing.Size(103, 14)
        Me.LBL_BUILD_UP.TabIndex = 7
        Me.LBL_BUILD_UP.Text = "Build-Up Pressure..."
        '
        'LBL_MAXV
        '
        Me.LBL_MAXV.AutoSize = True
        Me.LBL_MAXV.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXV.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAXV.Location = New System.Drawing.Point(16, 120)
        Me.LBL_MAXV.Name = "LBL_MAXV"
        Me.LBL_MAXV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXV.Size = New System.Drawing.Size(100, 14)
        Me.LBL_MAXV.TabIndex = 13
        Me.LBL_MAXV.Text = "Maximum Velocity..."
        '
        'UNITS_MAXVUS
        '
        Me.UNITS_MAXVUS.AutoSize = True
        Me.UNITS_MAXVUS.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_MAXVUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_MAXVUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_MAXVUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_MAXVUS.Location = New System.Drawing.Point(224, 144)
        Me.UNITS_MAXVUS.Name = "UNITS_MAXVUS"
        Me.UNITS_MAXVUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_MAXVUS.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_MAXVUS.TabIndex = 16
        Me.UNITS_MAXVUS.Text = "Units"
        '
        'LBL_MAXV_ALL
        '
        Me.LBL_MAXV_ALL.AutoSize = True
        Me.LBL_MAXV_ALL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXV_ALL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXV_ALL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXV_ALL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAXV_ALL.Location = New System.Drawing.Point(24, 144)
        Me.LBL_MAXV_ALL.Name = "LBL_MAXV_ALL"
        Me.LBL_MAXV_ALL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXV_ALL.Size = New System.Drawing.Size(58, 14)
        Me.LBL_MAXV_ALL.TabIndex = 14
        Me.LBL_MAXV_ALL.Text = "Allowable:"
        '
        'ShapeContainer5
        '
        Me.ShapeContainer5.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer5.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer5.Name = "ShapeContainer5"
        Me.ShapeContainer5.Size = New System.Drawing.Size(661, 248)
        Me.ShapeContainer5.TabIndex = 1
        Me.ShapeContainer5.TabStop = False
        '
        'CMD_NOTE
        '
        Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NOTE.Location = New System.Drawing.Point(560, 436)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(133, 25)
        Me.CMD_NOTE.TabIndex = 16
        Me.CMD_NOTE.Text = "No&tes"
        Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
        Me.CMD_NOTE.UseVisualStyleBackColor = False
        '
        'IMG_RLF_OPEN
        '
        Me.IMG_RLF_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_RLF_OPEN.Image = CType(resources.GetObject("IMG_RLF_OPEN.Image"), System.Drawing.Image)
        Me.IMG_RLF_OPEN.Location = New System.Drawing.Point(412, 64)
        Me.IMG_RLF_OPEN.Name = "IMG_RLF_OPEN"
        Me.IMG_RLF_OPEN.Size = New System.Drawing.Size(32, 32)
        Me.IMG_RLF_OPEN.TabIndex = 0
        Me.IMG_RLF_OPEN.TabStop = False
        Me.TT.SetToolTip(Me.IMG_RLF_OPEN, "Click To Display The Associated Data")
        Me.IMG_RLF_OPEN.Visible = False
        '
        'LBL_SCHE_STACK
        '
        Me.LBL_SCHE_STACK.AutoSize = True
        Me.LBL_SCHE_STACK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SCHE_STACK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SCHE_STACK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SCHE_STACK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_SCHE_STACK.Location = New System.Drawing.Point(452, 20)
        Me.LBL_SCHE_STACK.Name = "LBL_SCHE_STACK"
        Me.LBL_SCHE_STACK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SCHE_STACK.Size = New System.Drawing.Size(74, 14)
        Me.LBL_SCHE_STACK.TabIndex = 3
        Me.LBL_SCHE_STACK.Text = "Stack Piping..."
        Me.TT.SetToolTip(Me.LBL_SCHE_STACK, "Click To Display The Associated Data")
        '
        'LBL_SCHE_RLFV
        '
        Me.LBL_SCHE_RLFV.AutoSize = True
        Me.LBL_SCHE_RLFV.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SCHE_RLFV.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SCHE_RLFV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SCHE_RLFV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_SCHE_RLFV.Location = New System.Drawing.Point(452, 72)
        Me.LBL_SCHE_RLFV.Name = "LBL_SCHE_RLFV"
        Me.LBL_SCHE_RLFV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SCHE_RLFV.Size = New System.Drawing.Size(73, 14)
        Me.LBL_SCHE_RLFV.TabIndex = 2
        Me.LBL_SCHE_RLFV.Text = "Relief Valve..."
        Me.TT.SetToolTip(Me.LBL_SCHE_RLFV, "Click To Display The Associated Data")
        '
        'IMG_RLF_NORM
        '
        Me.IMG_RLF_NORM.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_RLF_NORM.Image = CType(resources.GetObject("IMG_RLF_NORM.Image"), System.Drawing.Image)
        Me.IMG_RLF_NORM.Location = New System.Drawing.Point(412, 64)
        Me.IMG_RLF_NORM.Name = "IMG_RLF_NORM"
        Me.IMG_RLF_NORM.Size = New System.Drawing.Size(32, 32)
        Me.IMG_RLF_NORM.TabIndex = 73
        Me.IMG_RLF_NORM.TabStop = False
        Me.TT.SetToolTip(Me.IMG_RLF_NORM, "Click To Display The Associated Data")
        '
        'LBL_SCHE_UPIPE
        '
        Me.LBL_SCHE_UPIPE.AutoSize = True
        Me.LBL_SCHE_UPIPE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SCHE_UPIPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SCHE_UPIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SCHE_UPIPE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_SCHE_UPIPE.Location = New System.Drawing.Point(180, 80)
        Me.LBL_SCHE_UPIPE.Name = "LBL_SCHE_UPIPE"
        Me.LBL_SCHE_UPIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SCHE_UPIPE.Size = New System.Drawing.Size(93, 14)
        Me.LBL_SCHE_UPIPE.TabIndex = 1
        Me.LBL_SCHE_UPIPE.Text = "Upstream Piping..."
        Me.TT.SetToolTip(Me.LBL_SCHE_UPIPE, "Click To Display The Associated Data")
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(146, 464)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(134, 25)
        Me.CMD_OPEN.TabIndex = 18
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
        Me.CMD_BASE.Location = New System.Drawing.Point(146, 436)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(134, 25)
        Me.CMD_BASE.TabIndex = 13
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
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 436)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(134, 25)
        Me.CMD_CALC.TabIndex = 12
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(422, 464)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(134, 25)
        Me.CMD_PRINT.TabIndex = 20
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(284, 464)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(134, 25)
        Me.CMD_SAVE.TabIndex = 19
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(560, 464)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(104, 25)
        Me.CMD_CLOSE.TabIndex = 21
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
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(668, 464)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 22
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'ShapeContainer6
        '
        Me.ShapeContainer6.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer6.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer6.Name = "ShapeContainer6"
        Me.ShapeContainer6.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LN_STK_GRAY, Me.LN_UP_GRAY, Me.LN_SENSE2, Me.LN_SENSE1, Me.LN_STACK, Me.LN_UPIPE})
        Me.ShapeContainer6.Size = New System.Drawing.Size(685, 108)
        Me.ShapeContainer6.TabIndex = 0
        Me.ShapeContainer6.TabStop = False
        '
        'LN_STK_GRAY
        '
        Me.LN_STK_GRAY.BorderColor = System.Drawing.Color.Gray
        Me.LN_STK_GRAY.BorderWidth = 3
        Me.LN_STK_GRAY.Name = "LN_STK_GRAY"
        Me.LN_STK_GRAY.Visible = False
        Me.LN_STK_GRAY.X1 = 440
        Me.LN_STK_GRAY.X2 = 440
        Me.LN_STK_GRAY.Y1 = 47
        Me.LN_STK_GRAY.Y2 = 15
        '
        'LN_UP_GRAY
        '
        Me.LN_UP_GRAY.BorderColor = System.Drawing.Color.Gray
        Me.LN_UP_GRAY.BorderWidth = 3
        Me.LN_UP_GRAY.Name = "LN_UP_GRAY"
        Me.LN_UP_GRAY.Visible = False
        Me.LN_UP_GRAY.X1 = 264
        Me.LN_UP_GRAY.X2 = 420
        Me.LN_UP_GRAY.Y1 = 87
        Me.LN_UP_GRAY.Y2 = 87
        '
        'LN_SENSE2
        '
        Me.LN_SENSE2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_SENSE2.Name = "LN_SENSE2"
        Me.LN_SENSE2.X1 = 380
        Me.LN_SENSE2.X2 = 416
        Me.LN_SENSE2.Y1 = 67
        Me.LN_SENSE2.Y2 = 67
        '
        'LN_SENSE1
        '
        Me.LN_SENSE1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_SENSE1.Name = "LN_SENSE1"
        Me.LN_SENSE1.X1 = 380
        Me.LN_SENSE1.X2 = 380
        Me.LN_SENSE1.Y1 = 67
        Me.LN_SENSE1.Y2 = 83
        '
        'LN_STACK
        '
        Me.LN_STACK.BorderColor = System.Drawing.Color.Green
        Me.LN_STACK.BorderWidth = 3
        Me.LN_STACK.Name = "LN_STACK"
        Me.LN_STACK.X1 = 440
        Me.LN_STACK.X2 = 440
        Me.LN_STACK.Y1 = 47
        Me.LN_STACK.Y2 = 15
        '
        'LN_UPIPE
        '
        Me.LN_UPIPE.BorderColor = System.Drawing.Color.Red
        Me.LN_UPIPE.BorderWidth = 3
        Me.LN_UPIPE.Name = "LN_UPIPE"
        Me.LN_UPIPE.X1 = 264
        Me.LN_UPIPE.X2 = 420
        Me.LN_UPIPE.Y1 = 87
        Me.LN_UPIPE.Y2 = 87
        '
        'TMR_1
        '
        Me.TMR_1.Interval = 1
        Me.TMR_1.Tag = "1"
        '
        'TMR_0
        '
        Me.TMR_0.Interval = 1
        Me.TMR_0.Tag = "0"
        '
        'FRM_SCHE
        '
        Me.FRM_SCHE.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_SCHE.Controls.Add(Me.IMG_RLF_GRAY)
        Me.FRM_SCHE.Controls.Add(Me.IMG_RLF_OPEN)
        Me.FRM_SCHE.Controls.Add(Me.LBL_SCHE_STACK)
        Me.FRM_SCHE.Controls.Add(Me.LBL_SCHE_RLFV)
        Me.FRM_SCHE.Controls.Add(Me.IMG_RLF_NORM)
        Me.FRM_SCHE.Controls.Add(Me.LBL_SCHE_UPIPE)
        Me.FRM_SCHE.Controls.Add(Me.ShapeContainer6)
        Me.FRM_SCHE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_SCHE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_SCHE.Location = New System.Drawing.Point(8, 4)
        Me.FRM_SCHE.Name = "FRM_SCHE"
        Me.FRM_SCHE.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_SCHE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_SCHE.Size = New System.Drawing.Size(685, 121)
        Me.FRM_SCHE.TabIndex = 0
        Me.FRM_SCHE.TabStop = False
        Me.FRM_SCHE.Tag = ""
        Me.FRM_SCHE.Text = "Schematic..."
        '
        'IMG_RLF_GRAY
        '
        Me.IMG_RLF_GRAY.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_RLF_GRAY.Image = CType(resources.GetObject("IMG_RLF_GRAY.Image"), System.Drawing.Image)
        Me.IMG_RLF_GRAY.Location = New System.Drawing.Point(412, 64)
        Me.IMG_RLF_GRAY.Name = "IMG_RLF_GRAY"
        Me.IMG_RLF_GRAY.Size = New System.Drawing.Size(32, 32)
        Me.IMG_RLF_GRAY.TabIndex = 74
        Me.IMG_RLF_GRAY.TabStop = False
        Me.IMG_RLF_GRAY.Visible = False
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
        'CalcRlfSys
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(701, 508)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.TAB)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.FRM_SCHE)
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
        Me.Name = "CalcRlfSys"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Relief Valve & Piping System..."
        Me.TAB.ResumeLayout(False)
        Me.TB_GENERAL.ResumeLayout(False)
        Me.FRM_1.ResumeLayout(False)
        Me.FRM_1.PerformLayout()
        Me.TB_UPIPE.ResumeLayout(False)
        Me.FRM_2.ResumeLayout(False)
        Me.FRM_2.PerformLayout()
        Me.TB_RLFV.ResumeLayout(False)
        Me.FRM_3.ResumeLayout(False)
        Me.FRM_3.PerformLayout()
        Me.TB_STACK.ResumeLayout(False)
        Me.FRM_4.ResumeLayout(False)
        Me.FRM_4.PerformLayout()
        Me.TB_COMP.ResumeLayout(False)
        Me.FRM_5.ResumeLayout(False)
        Me.FRM_5.PerformLayout()
        CType(Me.IMG_RLF_OPEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_RLF_NORM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FRM_SCHE.ResumeLayout(False)
        Me.FRM_SCHE.PerformLayout()
        CType(Me.IMG_RLF_GRAY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
