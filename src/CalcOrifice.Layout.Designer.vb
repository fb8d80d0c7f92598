Partial Class CalcOrifice
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcOrifice))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_BASE = New System.Windows.Forms.Button()
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.LST_METHOD = New System.Windows.Forms.ComboBox()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.DAT_ORF_VEL = New System.Windows.Forms.TextBox()
        Me.DAT_OTHER = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_VELUS = New System.Windows.Forms.ComboBox()
        Me.DAT_TUBE_VEL = New System.Windows.Forms.TextBox()
        Me.CMD_INFO_TUBE = New System.Windows.Forms.Button()
        Me.CMD_SEL_TUBE = New System.Windows.Forms.Button()
        Me.CMD_SEL_XTUBE = New System.Windows.Forms.Button()
        Me.CMD_SEL_XORF = New System.Windows.Forms.Button()
        Me.DAT_ZF = New System.Windows.Forms.TextBox()
        Me.DAT_ZB = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_TRUS = New System.Windows.Forms.ComboBox()
        Me.DAT_XTUBE = New System.Windows.Forms.TextBox()
        Me.DAT_XORF = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_XUS = New System.Windows.Forms.ComboBox()
        Me.DAT_RT_TUBE = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_QUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_DPUS = New System.Windows.Forms.ComboBox()
        Me.DAT_ORF = New System.Windows.Forms.TextBox()
        Me.DAT_RT_ORF = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
        Me.DAT_TF = New System.Windows.Forms.TextBox()
        Me.DAT_Z = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
        Me.DAT_SP = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_DUS = New System.Windows.Forms.ComboBox()
        Me.DAT_LST_TUBE = New System.Windows.Forms.ComboBox()
        Me.DAT_DP = New System.Windows.Forms.TextBox()
        Me.DAT_Q = New System.Windows.Forms.TextBox()
        Me.OPT_FLANGE = New System.Windows.Forms.RadioButton()
        Me.OPT_PIPE = New System.Windows.Forms.RadioButton()
        Me.OPT_CORNER = New System.Windows.Forms.RadioButton()
        Me.CALC_LBL_DP = New System.Windows.Forms.Label()
        Me.CALC_LBL_Q = New System.Windows.Forms.Label()
        Me.CALC_LBL_ORF = New System.Windows.Forms.Label()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.OPT_UP = New System.Windows.Forms.RadioButton()
        Me.OPT_DOWN = New System.Windows.Forms.RadioButton()
        Me.DAT_ZS = New System.Windows.Forms.TextBox()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.FRM_METHOD = New System.Windows.Forms.GroupBox()
        Me.FRM_CALC = New System.Windows.Forms.GroupBox()
        Me.LBL_OTHER = New System.Windows.Forms.Label()
        Me.UNITS_ORF_VEL = New System.Windows.Forms.Label()
        Me.LBL_ORF_VEL = New System.Windows.Forms.Label()
        Me.LBL_VEL_TUBE = New System.Windows.Forms.Label()
        Me.UNITS_XTUBE = New System.Windows.Forms.Label()
        Me.LBL_XTUBE = New System.Windows.Forms.Label()
        Me.LBL_XORF = New System.Windows.Forms.Label()
        Me.LBL_TR_TUBE = New System.Windows.Forms.Label()
        Me.UNITS_RT_TUBE = New System.Windows.Forms.Label()
        Me.LBL_TR_ORF = New System.Windows.Forms.Label()
        Me.LBL_ZS = New System.Windows.Forms.Label()
        Me.FRM_LOC = New System.Windows.Forms.Panel()
        Me.FRM_TAP = New System.Windows.Forms.Panel()
        Me.LBL_ZF = New System.Windows.Forms.Label()
        Me.LBL_ZB = New System.Windows.Forms.Label()
        Me.LBL_LOC = New System.Windows.Forms.Label()
        Me.UNITS_ORF = New System.Windows.Forms.Label()
        Me.LBL_TAP = New System.Windows.Forms.Label()
        Me.LBL_TF = New System.Windows.Forms.Label()
        Me.LBL_Z = New System.Windows.Forms.Label()
        Me.LBL_SP = New System.Windows.Forms.Label()
        Me.LBL_TUBE = New System.Windows.Forms.Label()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_CALC_TABLE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRM_METER = New System.Windows.Forms.GroupBox()
        Me.FRM_OTHER = New System.Windows.Forms.GroupBox()
        Me.FRM_METHOD.SuspendLayout()
        Me.FRM_CALC.SuspendLayout()
        Me.FRM_LOC.SuspendLayout()
        Me.FRM_TAP.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.FRM_METER.SuspendLayout()
        Me.FRM_OTHER.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_BASE
        '
        Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BASE.Location = New System.Drawing.Point(157, 504)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(145, 25)
        Me.CMD_BASE.TabIndex = 5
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
        Me.CMD_HELP.Location = New System.Drawing.Point(455, 504)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(145, 25)
        Me.CMD_HELP.TabIndex = 7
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
        Me.LST_METHOD.Size = New System.Drawing.Size(709, 22)
        Me.LST_METHOD.TabIndex = 0
        Me.TT.SetToolTip(Me.LST_METHOD, "Select An Item From The List")
        '
        'CMD_CLEAR
        '
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(306, 504)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(145, 25)
        Me.CMD_CLEAR.TabIndex = 6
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 532)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(145, 25)
        Me.CMD_CANCEL.TabIndex = 9
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'CMD_NOTE
        '
        Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NOTE.Location = New System.Drawing.Point(604, 504)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(144, 25)
        Me.CMD_NOTE.TabIndex = 8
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
        Me.CMD_OPEN.Location = New System.Drawing.Point(157, 532)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(145, 25)
        Me.CMD_OPEN.TabIndex = 10
        Me.CMD_OPEN.Text = "&Open"
        Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
        Me.CMD_OPEN.UseVisualStyleBackColor = False
        '
        'DAT_ORF_VEL
        '
        Me.DAT_ORF_VEL.AcceptsReturn = True
        Me.DAT_ORF_VEL.BackColor = System.Drawing.Color.Yellow
        Me.DAT_ORF_VEL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ORF_VEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ORF_VEL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ORF_VEL.Location = New System.Drawing.Point(548, 20)
        Me.DAT_ORF_VEL.MaxLength = 0
        Me.DAT_ORF_VEL.Multiline = True
        Me.DAT_ORF_VEL.Name = "DAT_ORF_VEL"
        Me.DAT_ORF_VEL.ReadOnly = True
        Me.DAT_ORF_VEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ORF_VEL.Size = New System.Drawing.Size(81, 22)
        Me.DAT_ORF_VEL.TabIndex = 4
        Me.DAT_ORF_VEL.TabStop = False
        Me.TT.SetToolTip(Me.DAT_ORF_VEL, "Calculated Value")
        '
        'DAT_OTHER
        '
        Me.DAT_OTHER.AcceptsReturn = True
        Me.DAT_OTHER.BackColor = System.Drawing.Color.Yellow
        Me.DAT_OTHER.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_OTHER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_OTHER.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_OTHER.Location = New System.Drawing.Point(16, 68)
        Me.DAT_OTHER.MaxLength = 0
        Me.DAT_OTHER.Multiline = True
        Me.DAT_OTHER.Name = "DAT_OTHER"
        Me.DAT_OTHER.ReadOnly = True
        Me.DAT_OTHER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OTHER.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DAT_OTHER.Size = New System.Drawing.Size(709, 61)
        Me.DAT_OTHER.TabIndex = 7
        Me.DAT_OTHER.TabStop = False
        Me.TT.SetToolTip(Me.DAT_OTHER, "Calculation Details")
        '
        'UNIT_LST_VELUS
        '
        Me.UNIT_LST_VELUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VELUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VELUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VELUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VELUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VELUS.Location = New System.Drawing.Point(276, 20)
        Me.UNIT_LST_VELUS.Name = "UNIT_LST_VELUS"
        Me.UNIT_LST_VELUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VELUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_VELUS.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_VELUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_TUBE_VEL
        '
        Me.DAT_TUBE_VEL.AcceptsReturn = True
        Me.DAT_TUBE_VEL.BackColor = System.Drawing.Color.Yellow
        Me.DAT_TUBE_VEL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TUBE_VEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TUBE_VEL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TUBE_VEL.Location = New System.Drawing.Point(192, 20)
        Me.DAT_TUBE_VEL.MaxLength = 0
        Me.DAT_TUBE_VEL.Multiline = True
        Me.DAT_TUBE_VEL.Name = "DAT_TUBE_VEL"
        Me.DAT_TUBE_VEL.ReadOnly = True
        Me.DAT_TUBE_VEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TUBE_VEL.Size = New System.Drawing.Size(81, 22)
        Me.DAT_TUBE_VEL.TabIndex = 1
        Me.DAT_TUBE_VEL.TabStop = False
        Me.TT.SetToolTip(Me.DAT_TUBE_VEL, "Calculated Value")
        '
        'CMD_INFO_TUBE
        '
        Me.CMD_INFO_TUBE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INFO_TUBE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INFO_TUBE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INFO_TUBE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INFO_TUBE.Location = New System.Drawing.Point(371, 20)
        Me.CMD_INFO_TUBE.Name = "CMD_INFO_TUBE"
        Me.CMD_INFO_TUBE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INFO_TUBE.Size = New System.Drawing.Size(13, 20)
        Me.CMD_INFO_TUBE.TabIndex = 5
        Me.CMD_INFO_TUBE.Text = "i"
        Me.TT.SetToolTip(Me.CMD_INFO_TUBE, "Click To Display The Device Data")
        Me.CMD_INFO_TUBE.UseVisualStyleBackColor = False
        '
        'CMD_SEL_TUBE
        '
        Me.CMD_SEL_TUBE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_TUBE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_TUBE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_TUBE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_TUBE.Location = New System.Drawing.Point(85, 20)
        Me.CMD_SEL_TUBE.Name = "CMD_SEL_TUBE"
        Me.CMD_SEL_TUBE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_TUBE.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_TUBE.TabIndex = 2
        Me.CMD_SEL_TUBE.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_TUBE, "Click To Display A Selection Screen")
        Me.CMD_SEL_TUBE.UseVisualStyleBackColor = False
        '
        'CMD_SEL_XTUBE
        '
        Me.CMD_SEL_XTUBE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_XTUBE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_XTUBE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_XTUBE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_XTUBE.Location = New System.Drawing.Point(533, 44)
        Me.CMD_SEL_XTUBE.Name = "CMD_SEL_XTUBE"
        Me.CMD_SEL_XTUBE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_XTUBE.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_XTUBE.TabIndex = 46
        Me.CMD_SEL_XTUBE.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_XTUBE, "Click To Display A Selection Screen")
        Me.CMD_SEL_XTUBE.UseVisualStyleBackColor = False
        '
        'CMD_SEL_XORF
        '
        Me.CMD_SEL_XORF.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_XORF.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_XORF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_XORF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_XORF.Location = New System.Drawing.Point(533, 20)
        Me.CMD_SEL_XORF.Name = "CMD_SEL_XORF"
        Me.CMD_SEL_XORF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_XORF.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_XORF.TabIndex = 38
        Me.CMD_SEL_XORF.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_XORF, "Click To Display A Selection Screen")
        Me.CMD_SEL_XORF.UseVisualStyleBackColor = False
        '
        'DAT_ZF
        '
        Me.DAT_ZF.AcceptsReturn = True
        Me.DAT_ZF.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_ZF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ZF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ZF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ZF.Location = New System.Drawing.Point(632, 140)
        Me.DAT_ZF.MaxLength = 0
        Me.DAT_ZF.Multiline = True
        Me.DAT_ZF.Name = "DAT_ZF"
        Me.DAT_ZF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ZF.Size = New System.Drawing.Size(93, 22)
        Me.DAT_ZF.TabIndex = 31
        Me.TT.SetToolTip(Me.DAT_ZF, "Type A Value")
        Me.DAT_ZF.Visible = False
        '
        'DAT_ZB
        '
        Me.DAT_ZB.AcceptsReturn = True
        Me.DAT_ZB.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_ZB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ZB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ZB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ZB.Location = New System.Drawing.Point(632, 116)
        Me.DAT_ZB.MaxLength = 0
        Me.DAT_ZB.Multiline = True
        Me.DAT_ZB.Name = "DAT_ZB"
        Me.DAT_ZB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ZB.Size = New System.Drawing.Size(93, 22)
        Me.DAT_ZB.TabIndex = 29
        Me.TT.SetToolTip(Me.DAT_ZB, "Type A Value")
        Me.DAT_ZB.Visible = False
        '
        'UNIT_LST_TRUS
        '
        Me.UNIT_LST_TRUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TRUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TRUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TRUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TRUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TRUS.Location = New System.Drawing.Point(320, 20)
        Me.UNIT_LST_TRUS.Name = "UNIT_LST_TRUS"
        Me.UNIT_LST_TRUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TRUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_TRUS.TabIndex = 36
        Me.TT.SetToolTip(Me.UNIT_LST_TRUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_XTUBE
        '
        Me.DAT_XTUBE.AcceptsReturn = True
        Me.DAT_XTUBE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_XTUBE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_XTUBE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_XTUBE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_XTUBE.Location = New System.Drawing.Point(548, 44)
        Me.DAT_XTUBE.MaxLength = 0
        Me.DAT_XTUBE.Multiline = True
        Me.DAT_XTUBE.Name = "DAT_XTUBE"
        Me.DAT_XTUBE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_XTUBE.Size = New System.Drawing.Size(81, 22)
        Me.DAT_XTUBE.TabIndex = 47
        Me.TT.SetToolTip(Me.DAT_XTUBE, "Type A Value Or Click '?' To Display A Selection Screen")
        '
        'DAT_XORF
        '
        Me.DAT_XORF.AcceptsReturn = True
        Me.DAT_XORF.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_XORF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_XORF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_XORF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_XORF.Location = New System.Drawing.Point(548, 20)
        Me.DAT_XORF.MaxLength = 0
        Me.DAT_XORF.Multiline = True
        Me.DAT_XORF.Name = "DAT_XORF"
        Me.DAT_XORF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_XORF.Size = New System.Drawing.Size(81, 22)
        Me.DAT_XORF.TabIndex = 39
        Me.TT.SetToolTip(Me.DAT_XORF, "Type A Value Or Click '?' To Display A Selection Screen")
        '
        'UNIT_LST_XUS
        '
        Me.UNIT_LST_XUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_XUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_XUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_XUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_XUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_XUS.Location = New System.Drawing.Point(632, 20)
        Me.UNIT_LST_XUS.Name = "UNIT_LST_XUS"
        Me.UNIT_LST_XUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_XUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_XUS.TabIndex = 41
        Me.TT.SetToolTip(Me.UNIT_LST_XUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_RT_TUBE
        '
        Me.DAT_RT_TUBE.AcceptsReturn = True
        Me.DAT_RT_TUBE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_RT_TUBE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_RT_TUBE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_RT_TUBE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_RT_TUBE.Location = New System.Drawing.Point(272, 44)
        Me.DAT_RT_TUBE.MaxLength = 0
        Me.DAT_RT_TUBE.Multiline = True
        Me.DAT_RT_TUBE.Name = "DAT_RT_TUBE"
        Me.DAT_RT_TUBE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_RT_TUBE.Size = New System.Drawing.Size(45, 22)
        Me.DAT_RT_TUBE.TabIndex = 43
        Me.TT.SetToolTip(Me.DAT_RT_TUBE, "Type A Value")
        '
        'UNIT_LST_QUS
        '
        Me.UNIT_LST_QUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_QUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_QUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_QUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_QUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_QUS.Location = New System.Drawing.Point(276, 68)
        Me.UNIT_LST_QUS.Name = "UNIT_LST_QUS"
        Me.UNIT_LST_QUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_QUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_QUS.TabIndex = 11
        Me.TT.SetToolTip(Me.UNIT_LST_QUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_DPUS
        '
        Me.UNIT_LST_DPUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DPUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DPUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DPUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DPUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DPUS.Location = New System.Drawing.Point(276, 92)
        Me.UNIT_LST_DPUS.Name = "UNIT_LST_DPUS"
        Me.UNIT_LST_DPUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DPUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_DPUS.TabIndex = 14
        Me.TT.SetToolTip(Me.UNIT_LST_DPUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_ORF
        '
        Me.DAT_ORF.AcceptsReturn = True
        Me.DAT_ORF.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_ORF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ORF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ORF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ORF.Location = New System.Drawing.Point(100, 44)
        Me.DAT_ORF.MaxLength = 0
        Me.DAT_ORF.Multiline = True
        Me.DAT_ORF.Name = "DAT_ORF"
        Me.DAT_ORF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ORF.Size = New System.Drawing.Size(173, 22)
        Me.DAT_ORF.TabIndex = 7
        Me.TT.SetToolTip(Me.DAT_ORF, "Type A Value")
        '
        'DAT_RT_ORF
        '
        Me.DAT_RT_ORF.AcceptsReturn = True
        Me.DAT_RT_ORF.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_RT_ORF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_RT_ORF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_RT_ORF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_RT_ORF.Location = New System.Drawing.Point(272, 20)
        Me.DAT_RT_ORF.MaxLength = 0
        Me.DAT_RT_ORF.Multiline = True
        Me.DAT_RT_ORF.Name = "DAT_RT_ORF"
        Me.DAT_RT_ORF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_RT_ORF.Size = New System.Drawing.Size(45, 22)
        Me.DAT_RT_ORF.TabIndex = 35
        Me.TT.SetToolTip(Me.DAT_RT_ORF, "Type A Value")
        '
        'UNIT_LST_TUS
        '
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(632, 92)
        Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
        Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_TUS.TabIndex = 27
        Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_ZUS
        '
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(632, 68)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_ZUS.TabIndex = 24
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_TF
        '
        Me.DAT_TF.AcceptsReturn = True
        Me.DAT_TF.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TF.Location = New System.Drawing.Point(512, 92)
        Me.DAT_TF.MaxLength = 0
        Me.DAT_TF.Multiline = True
        Me.DAT_TF.Name = "DAT_TF"
        Me.DAT_TF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TF.Size = New System.Drawing.Size(117, 22)
        Me.DAT_TF.TabIndex = 26
        Me.TT.SetToolTip(Me.DAT_TF, "Type A Value")
        '
        'DAT_Z
        '
        Me.DAT_Z.AcceptsReturn = True
        Me.DAT_Z.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z.Location = New System.Drawing.Point(512, 68)
        Me.DAT_Z.MaxLength = 0
        Me.DAT_Z.Multiline = True
        Me.DAT_Z.Name = "DAT_Z"
        Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z.Size = New System.Drawing.Size(117, 22)
        Me.DAT_Z.TabIndex = 23
        Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(632, 20)
        Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
        Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_PUS.Sorted = True
        Me.UNIT_LST_PUS.TabIndex = 19
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_SP
        '
        Me.DAT_SP.AcceptsReturn = True
        Me.DAT_SP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_SP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SP.Location = New System.Drawing.Point(512, 20)
        Me.DAT_SP.MaxLength = 0
        Me.DAT_SP.Multiline = True
        Me.DAT_SP.Name = "DAT_SP"
        Me.DAT_SP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SP.Size = New System.Drawing.Size(117, 22)
        Me.DAT_SP.TabIndex = 18
        Me.TT.SetToolTip(Me.DAT_SP, "Type A Value")
        '
        'UNIT_LST_DUS
        '
        Me.UNIT_LST_DUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DUS.Location = New System.Drawing.Point(276, 20)
        Me.UNIT_LST_DUS.Name = "UNIT_LST_DUS"
        Me.UNIT_LST_DUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_DUS.TabIndex = 4
        Me.TT.SetToolTip(Me.UNIT_LST_DUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_LST_TUBE
        '
        Me.DAT_LST_TUBE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_TUBE.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_TUBE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_TUBE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_TUBE.Location = New System.Drawing.Point(100, 20)
        Me.DAT_LST_TUBE.Name = "DAT_LST_TUBE"
        Me.DAT_LST_TUBE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_TUBE.Size = New System.Drawing.Size(173, 22)
        Me.DAT_LST_TUBE.TabIndex = 3
        Me.TT.SetToolTip(Me.DAT_LST_TUBE, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection " &
        "Screen")
        '
        'DAT_DP
        '
        Me.DAT_DP.AcceptsReturn = True
        Me.DAT_DP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_DP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DP.Location = New System.Drawing.Point(100, 92)
        Me.DAT_DP.MaxLength = 0
        Me.DAT_DP.Multiline = True
        Me.DAT_DP.Name = "DAT_DP"
        Me.DAT_DP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DP.Size = New System.Drawing.Size(173, 22)
        Me.DAT_DP.TabIndex = 13
        Me.TT.SetToolTip(Me.DAT_DP, "Type A Value")
        '
        'DAT_Q
        '
        Me.DAT_Q.AcceptsReturn = True
        Me.DAT_Q.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Q.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q.Location = New System.Drawing.Point(100, 68)
        Me.DAT_Q.MaxLength = 0
        Me.DAT_Q.Multiline = True
        Me.DAT_Q.Name = "DAT_Q"
        Me.DAT_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q.Size = New System.Drawing.Size(173, 22)
        Me.DAT_Q.TabIndex = 10
        Me.DAT_Q.Text = " "
        Me.TT.SetToolTip(Me.DAT_Q, "Type A Value")
        '
        'OPT_FLANGE
        '
        Me.OPT_FLANGE.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_FLANGE.Checked = True
        Me.OPT_FLANGE.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_FLANGE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_FLANGE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_FLANGE.Location = New System.Drawing.Point(0, 4)
        Me.OPT_FLANGE.Name = "OPT_FLANGE"
        Me.OPT_FLANGE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_FLANGE.Size = New System.Drawing.Size(73, 17)
        Me.OPT_FLANGE.TabIndex = 0
        Me.OPT_FLANGE.TabStop = True
        Me.OPT_FLANGE.Text = "Flange"
        Me.TT.SetToolTip(Me.OPT_FLANGE, "Select If Tap Location Is On The Flange")
        Me.OPT_FLANGE.UseVisualStyleBackColor = False
        '
        'OPT_PIPE
        '
        Me.OPT_PIPE.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_PIPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_PIPE.Location = New System.Drawing.Point(76, 4)
        Me.OPT_PIPE.Name = "OPT_PIPE"
        Me.OPT_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_PIPE.Size = New System.Drawing.Size(65, 17)
        Me.OPT_PIPE.TabIndex = 1
        Me.OPT_PIPE.TabStop = True
        Me.OPT_PIPE.Text = "Pipe"
        Me.TT.SetToolTip(Me.OPT_PIPE, "Select If Tap Location Is On The Pipe Tube")
        Me.OPT_PIPE.UseVisualStyleBackColor = False
        '
        'OPT_CORNER
        '
        Me.OPT_CORNER.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_CORNER.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_CORNER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_CORNER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_CORNER.Location = New System.Drawing.Point(144, 4)
        Me.OPT_CORNER.Name = "OPT_CORNER"
        Me.OPT_CORNER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_CORNER.Size = New System.Drawing.Size(77, 17)
        Me.OPT_CORNER.TabIndex = 2
        Me.OPT_CORNER.TabStop = True
        Me.OPT_CORNER.Text = "Corner"
        Me.TT.SetToolTip(Me.OPT_CORNER, "Select If Tap Location Is On The Flange Corner")
        Me.OPT_CORNER.UseVisualStyleBackColor = False
        '
        'CALC_LBL_DP
        '
        Me.CALC_LBL_DP.AutoSize = True
        Me.CALC_LBL_DP.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_DP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_DP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_DP.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_DP.Location = New System.Drawing.Point(16, 96)
        Me.CALC_LBL_DP.Name = "CALC_LBL_DP"
        Me.CALC_LBL_DP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_DP.Size = New System.Drawing.Size(62, 14)
        Me.CALC_LBL_DP.TabIndex = 12
        Me.CALC_LBL_DP.Tag = "2"
        Me.CALC_LBL_DP.Text = "Differential:"
        Me.TT.SetToolTip(Me.CALC_LBL_DP, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_Q
        '
        Me.CALC_LBL_Q.AutoSize = True
        Me.CALC_LBL_Q.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_Q.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_Q.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_Q.Location = New System.Drawing.Point(16, 72)
        Me.CALC_LBL_Q.Name = "CALC_LBL_Q"
        Me.CALC_LBL_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_Q.Size = New System.Drawing.Size(59, 14)
        Me.CALC_LBL_Q.TabIndex = 9
        Me.CALC_LBL_Q.Tag = "3"
        Me.CALC_LBL_Q.Text = "Flow Rate:"
        Me.TT.SetToolTip(Me.CALC_LBL_Q, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_ORF
        '
        Me.CALC_LBL_ORF.AutoSize = True
        Me.CALC_LBL_ORF.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_ORF.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_ORF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_ORF.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_ORF.Location = New System.Drawing.Point(16, 48)
        Me.CALC_LBL_ORF.Name = "CALC_LBL_ORF"
        Me.CALC_LBL_ORF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_ORF.Size = New System.Drawing.Size(66, 14)
        Me.CALC_LBL_ORF.TabIndex = 6
        Me.CALC_LBL_ORF.Tag = "1"
        Me.CALC_LBL_ORF.Text = "Orifice Size:"
        Me.TT.SetToolTip(Me.CALC_LBL_ORF, "Click To Indicate As Calculated Item")
        '
        'CMD_CALC
        '
        Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 504)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(145, 25)
        Me.CMD_CALC.TabIndex = 4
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(455, 532)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(145, 25)
        Me.CMD_PRINT.TabIndex = 12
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(306, 532)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(145, 25)
        Me.CMD_SAVE.TabIndex = 11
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(604, 532)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(116, 25)
        Me.CMD_CLOSE.TabIndex = 13
        Me.CMD_CLOSE.Text = "&Close"
        Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        '
        'OPT_UP
        '
        Me.OPT_UP.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_UP.Checked = True
        Me.OPT_UP.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_UP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_UP.Location = New System.Drawing.Point(4, 0)
        Me.OPT_UP.Name = "OPT_UP"
        Me.OPT_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_UP.Size = New System.Drawing.Size(89, 17)
        Me.OPT_UP.TabIndex = 0
        Me.OPT_UP.TabStop = True
        Me.OPT_UP.Text = "Upstream"
        Me.TT.SetToolTip(Me.OPT_UP, "Select If Static Pressure Is Measured Upstream")
        Me.OPT_UP.UseVisualStyleBackColor = False
        '
        'OPT_DOWN
        '
        Me.OPT_DOWN.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_DOWN.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_DOWN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_DOWN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_DOWN.Location = New System.Drawing.Point(96, 0)
        Me.OPT_DOWN.Name = "OPT_DOWN"
        Me.OPT_DOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_DOWN.Size = New System.Drawing.Size(113, 17)
        Me.OPT_DOWN.TabIndex = 1
        Me.OPT_DOWN.TabStop = True
        Me.OPT_DOWN.Text = "Downstream"
        Me.TT.SetToolTip(Me.OPT_DOWN, "Select If Static Pressure Is Measured Downstream")
        Me.OPT_DOWN.UseVisualStyleBackColor = False
        '
        'DAT_ZS
        '
        Me.DAT_ZS.AcceptsReturn = True
        Me.DAT_ZS.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_ZS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ZS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ZS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ZS.Location = New System.Drawing.Point(632, 164)
        Me.DAT_ZS.MaxLength = 0
        Me.DAT_ZS.Multiline = True
        Me.DAT_ZS.Name = "DAT_ZS"
        Me.DAT_ZS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ZS.Size = New System.Drawing.Size(93, 22)
        Me.DAT_ZS.TabIndex = 33
        Me.TT.SetToolTip(Me.DAT_ZS, "Type A Value")
        Me.DAT_ZS.Visible = False
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(724, 532)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 14
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'FRM_METHOD
        '
        Me.FRM_METHOD.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_METHOD.Controls.Add(Me.LST_METHOD)
        Me.FRM_METHOD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_METHOD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_METHOD.Location = New System.Drawing.Point(8, 4)
        Me.FRM_METHOD.Name = "FRM_METHOD"
        Me.FRM_METHOD.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_METHOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_METHOD.Size = New System.Drawing.Size(741, 57)
        Me.FRM_METHOD.TabIndex = 0
        Me.FRM_METHOD.TabStop = False
        Me.FRM_METHOD.Tag = "1"
        Me.FRM_METHOD.Text = "Calculation Method..."
        '
        'FRM_CALC
        '
        Me.FRM_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_CALC.Controls.Add(Me.DAT_ORF_VEL)
        Me.FRM_CALC.Controls.Add(Me.DAT_OTHER)
        Me.FRM_CALC.Controls.Add(Me.UNIT_LST_VELUS)
        Me.FRM_CALC.Controls.Add(Me.DAT_TUBE_VEL)
        Me.FRM_CALC.Controls.Add(Me.LBL_OTHER)
        Me.FRM_CALC.Controls.Add(Me.UNITS_ORF_VEL)
        Me.FRM_CALC.Controls.Add(Me.LBL_ORF_VEL)
        Me.FRM_CALC.Controls.Add(Me.LBL_VEL_TUBE)
        Me.FRM_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_CALC.Location = New System.Drawing.Point(8, 352)
        Me.FRM_CALC.Name = "FRM_CALC"
        Me.FRM_CALC.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_CALC.Size = New System.Drawing.Size(741, 145)
        Me.FRM_CALC.TabIndex = 3
        Me.FRM_CALC.TabStop = False
        Me.FRM_CALC.Tag = "4"
        Me.FRM_CALC.Text = "Calculated Values..."
        '
        'LBL_OTHER
        '
        Me.LBL_OTHER.AutoSize = True
        Me.LBL_OTHER.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OTHER.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OTHER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OTHER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OTHER.Location = New System.Drawing.Point(16, 48)
        Me.LBL_OTHER.Name = "LBL_OTHER"
        Me.LBL_OTHER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OTHER.Size = New System.Drawing.Size(79, 14)
        Me.LBL_OTHER.TabIndex = 6
        Me.LBL_OTHER.Text = "Other Values..."
        '
        'UNITS_ORF_VEL
        '
        Me.UNITS_ORF_VEL.AutoSize = True
        Me.UNITS_ORF_VEL.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_ORF_VEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_ORF_VEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_ORF_VEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_ORF_VEL.Location = New System.Drawing.Point(636, 24)
        Me.UNITS_ORF_VEL.Name = "UNITS_ORF_VEL"
        Me.UNITS_ORF_VEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_ORF_VEL.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_ORF_VEL.TabIndex = 5
        Me.UNITS_ORF_VEL.Text = "Units"
        '
        'LBL_ORF_VEL
        '
        Me.LBL_ORF_VEL.AutoSize = True
        Me.LBL_ORF_VEL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ORF_VEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ORF_VEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ORF_VEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ORF_VEL.Location = New System.Drawing.Point(424, 24)
        Me.LBL_ORF_VEL.Name = "LBL_ORF_VEL"
        Me.LBL_ORF_VEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ORF_VEL.Size = New System.Drawing.Size(83, 14)
        Me.LBL_ORF_VEL.TabIndex = 3
        Me.LBL_ORF_VEL.Text = "Orifice Velocity:"
        '
        'LBL_VEL_TUBE
        '
        Me.LBL_VEL_TUBE.AutoSize = True
        Me.LBL_VEL_TUBE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VEL_TUBE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VEL_TUBE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VEL_TUBE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VEL_TUBE.Location = New System.Drawing.Point(16, 24)
        Me.LBL_VEL_TUBE.Name = "LBL_VEL_TUBE"
        Me.LBL_VEL_TUBE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VEL_TUBE.Size = New System.Drawing.Size(128, 14)
        Me.LBL_VEL_TUBE.TabIndex = 0
        Me.LBL_VEL_TUBE.Text = "Meter Tube/Pipe Velocity:"
        '
        'UNITS_XTUBE
        '
        Me.UNITS_XTUBE.AutoSize = True
        Me.UNITS_XTUBE.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_XTUBE.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_XTUBE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_XTUBE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_XTUBE.Location = New System.Drawing.Point(636, 48)
        Me.UNITS_XTUBE.Name = "UNITS_XTUBE"
        Me.UNITS_XTUBE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_XTUBE.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_XTUBE.TabIndex = 48
        Me.UNITS_XTUBE.Text = "Units"
        '
        'LBL_XTUBE
        '
        Me.LBL_XTUBE.AutoSize = True
        Me.LBL_XTUBE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_XTUBE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_XTUBE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_XTUBE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_XTUBE.Location = New System.Drawing.Point(424, 48)
        Me.LBL_XTUBE.Name = "LBL_XTUBE"
        Me.LBL_XTUBE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_XTUBE.Size = New System.Drawing.Size(94, 14)
        Me.LBL_XTUBE.TabIndex = 45
        Me.LBL_XTUBE.Text = "Expansion Factor:"
        '
        'LBL_XORF
        '
        Me.LBL_XORF.AutoSize = True
        Me.LBL_XORF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_XORF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_XORF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_XORF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_XORF.Location = New System.Drawing.Point(424, 24)
        Me.LBL_XORF.Name = "LBL_XORF"
        Me.LBL_XORF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_XORF.Size = New System.Drawing.Size(94, 14)
        Me.LBL_XORF.TabIndex = 37
        Me.LBL_XORF.Text = "Expansion Factor:"
        '
        'LBL_TR_TUBE
        '
        Me.LBL_TR_TUBE.AutoSize = True
        Me.LBL_TR_TUBE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TR_TUBE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TR_TUBE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TR_TUBE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TR_TUBE.Location = New System.Drawing.Point(16, 48)
        Me.LBL_TR_TUBE.Name = "LBL_TR_TUBE"
        Me.LBL_TR_TUBE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TR_TUBE.Size = New System.Drawing.Size(211, 14)
        Me.LBL_TR_TUBE.TabIndex = 42
        Me.LBL_TR_TUBE.Text = "Tube Dimensional Reference Temperature:"
        '
        'UNITS_RT_TUBE
        '
        Me.UNITS_RT_TUBE.AutoSize = True
        Me.UNITS_RT_TUBE.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_RT_TUBE.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_RT_TUBE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_RT_TUBE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_RT_TUBE.Location = New System.Drawing.Point(324, 48)
        Me.UNITS_RT_TUBE.Name = "UNITS_RT_TUBE"
        Me.UNITS_RT_TUBE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_RT_TUBE.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_RT_TUBE.TabIndex = 44
        Me.UNITS_RT_TUBE.Text = "Units"
        '
        'LBL_TR_ORF
        '
        Me.LBL_TR_ORF.AutoSize = True
        Me.LBL_TR_ORF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TR_ORF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TR_ORF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TR_ORF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TR_ORF.Location = New System.Drawing.Point(16, 24)
        Me.LBL_TR_ORF.Name = "LBL_TR_ORF"
        Me.LBL_TR_ORF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TR_ORF.Size = New System.Drawing.Size(219, 14)
        Me.LBL_TR_ORF.TabIndex = 34
        Me.LBL_TR_ORF.Text = "Orifice Dimensional Reference Temperature:"
        '
        'LBL_ZS
        '
        Me.LBL_ZS.AutoSize = True
        Me.LBL_ZS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ZS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ZS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ZS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ZS.Location = New System.Drawing.Point(416, 168)
        Me.LBL_ZS.Name = "LBL_ZS"
        Me.LBL_ZS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ZS.Size = New System.Drawing.Size(171, 14)
        Me.LBL_ZS.TabIndex = 32
        Me.LBL_ZS.Text = "Compressibility Factor (Standard):"
        Me.LBL_ZS.Visible = False
        '
        'FRM_LOC
        '
        Me.FRM_LOC.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_LOC.Controls.Add(Me.OPT_DOWN)
        Me.FRM_LOC.Controls.Add(Me.OPT_UP)
        Me.FRM_LOC.Cursor = System.Windows.Forms.Cursors.Default
        Me.FRM_LOC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_LOC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_LOC.Location = New System.Drawing.Point(512, 48)
        Me.FRM_LOC.Name = "FRM_LOC"
        Me.FRM_LOC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_LOC.Size = New System.Drawing.Size(213, 21)
        Me.FRM_LOC.TabIndex = 21
        '
        'FRM_TAP
        '
        Me.FRM_TAP.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_TAP.Controls.Add(Me.OPT_FLANGE)
        Me.FRM_TAP.Controls.Add(Me.OPT_PIPE)
        Me.FRM_TAP.Controls.Add(Me.OPT_CORNER)
        Me.FRM_TAP.Cursor = System.Windows.Forms.Cursors.Default
        Me.FRM_TAP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_TAP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_TAP.Location = New System.Drawing.Point(164, 116)
        Me.FRM_TAP.Name = "FRM_TAP"
        Me.FRM_TAP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_TAP.Size = New System.Drawing.Size(221, 21)
        Me.FRM_TAP.TabIndex = 16
        '
        'LBL_ZF
        '
        Me.LBL_ZF.AutoSize = True
        Me.LBL_ZF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ZF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ZF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ZF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ZF.Location = New System.Drawing.Point(416, 144)
        Me.LBL_ZF.Name = "LBL_ZF"
        Me.LBL_ZF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ZF.Size = New System.Drawing.Size(165, 14)
        Me.LBL_ZF.TabIndex = 30
        Me.LBL_ZF.Text = "Compressibility Factor (Flowing):"
        Me.LBL_ZF.Visible = False
        '
        'LBL_ZB
        '
        Me.LBL_ZB.AutoSize = True
        Me.LBL_ZB.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ZB.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ZB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ZB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ZB.Location = New System.Drawing.Point(416, 120)
        Me.LBL_ZB.Name = "LBL_ZB"
        Me.LBL_ZB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ZB.Size = New System.Drawing.Size(152, 14)
        Me.LBL_ZB.TabIndex = 28
        Me.LBL_ZB.Text = "Compressibility Factor (Base):"
        Me.LBL_ZB.Visible = False
        '
        'LBL_LOC
        '
        Me.LBL_LOC.AutoSize = True
        Me.LBL_LOC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_LOC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LOC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_LOC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_LOC.Location = New System.Drawing.Point(416, 48)
        Me.LBL_LOC.Name = "LBL_LOC"
        Me.LBL_LOC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LOC.Size = New System.Drawing.Size(51, 14)
        Me.LBL_LOC.TabIndex = 20
        Me.LBL_LOC.Text = "Location:"
        '
        'UNITS_ORF
        '
        Me.UNITS_ORF.AutoSize = True
        Me.UNITS_ORF.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_ORF.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_ORF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_ORF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_ORF.Location = New System.Drawing.Point(280, 48)
        Me.UNITS_ORF.Name = "UNITS_ORF"
        Me.UNITS_ORF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_ORF.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_ORF.TabIndex = 8
        Me.UNITS_ORF.Text = "Units"
        '
        'LBL_TAP
        '
        Me.LBL_TAP.AutoSize = True
        Me.LBL_TAP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TAP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TAP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TAP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TAP.Location = New System.Drawing.Point(16, 120)
        Me.LBL_TAP.Name = "LBL_TAP"
        Me.LBL_TAP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TAP.Size = New System.Drawing.Size(126, 14)
        Me.LBL_TAP.TabIndex = 15
        Me.LBL_TAP.Text = "Differential Tap Location:"
        '
        'LBL_TF
        '
        Me.LBL_TF.AutoSize = True
        Me.LBL_TF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TF.Location = New System.Drawing.Point(416, 96)
        Me.LBL_TF.Name = "LBL_TF"
        Me.LBL_TF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TF.Size = New System.Drawing.Size(76, 14)
        Me.LBL_TF.TabIndex = 25
        Me.LBL_TF.Text = "Flowing Temp:"
        '
        'LBL_Z
        '
        Me.LBL_Z.AutoSize = True
        Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z.Location = New System.Drawing.Point(416, 72)
        Me.LBL_Z.Name = "LBL_Z"
        Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
        Me.LBL_Z.TabIndex = 22
        Me.LBL_Z.Text = "Elevation:"
        '
        'LBL_SP
        '
        Me.LBL_SP.AutoSize = True
        Me.LBL_SP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SP.Location = New System.Drawing.Point(416, 24)
        Me.LBL_SP.Name = "LBL_SP"
        Me.LBL_SP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SP.Size = New System.Drawing.Size(84, 14)
        Me.LBL_SP.TabIndex = 17
        Me.LBL_SP.Text = "Static Pressure:"
        '
        'LBL_TUBE
        '
        Me.LBL_TUBE.AutoSize = True
        Me.LBL_TUBE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TUBE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TUBE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TUBE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TUBE.Location = New System.Drawing.Point(16, 24)
        Me.LBL_TUBE.Name = "LBL_TUBE"
        Me.LBL_TUBE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TUBE.Size = New System.Drawing.Size(58, 14)
        Me.LBL_TUBE.TabIndex = 1
        Me.LBL_TUBE.Text = "Tube Size:"
        '
        'CON_MEN
        '
        Me.CON_MEN.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_CALC_TABLE, Me.MENU_OPEN_DUP})
        Me.CON_MEN.Name = "CON_MEN"
        Me.CON_MEN.Size = New System.Drawing.Size(220, 48)
        '
        'MENU_CALC_TABLE
        '
        Me.MENU_CALC_TABLE.Name = "MENU_CALC_TABLE"
        Me.MENU_CALC_TABLE.Size = New System.Drawing.Size(219, 22)
        Me.MENU_CALC_TABLE.Text = "Calculate Table Of Results"
        '
        'MENU_OPEN_DUP
        '
        Me.MENU_OPEN_DUP.Name = "MENU_OPEN_DUP"
        Me.MENU_OPEN_DUP.Size = New System.Drawing.Size(219, 22)
        Me.MENU_OPEN_DUP.Text = "Open Duplicate Calculation"
        '
        'FRM_METER
        '
        Me.FRM_METER.Controls.Add(Me.LBL_ZS)
        Me.FRM_METER.Controls.Add(Me.DAT_ZS)
        Me.FRM_METER.Controls.Add(Me.CMD_INFO_TUBE)
        Me.FRM_METER.Controls.Add(Me.CMD_SEL_TUBE)
        Me.FRM_METER.Controls.Add(Me.DAT_ZF)
        Me.FRM_METER.Controls.Add(Me.DAT_ZB)
        Me.FRM_METER.Controls.Add(Me.UNIT_LST_QUS)
        Me.FRM_METER.Controls.Add(Me.UNIT_LST_DPUS)
        Me.FRM_METER.Controls.Add(Me.DAT_ORF)
        Me.FRM_METER.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_METER.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_METER.Controls.Add(Me.DAT_TF)
        Me.FRM_METER.Controls.Add(Me.DAT_Z)
        Me.FRM_METER.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_METER.Controls.Add(Me.DAT_SP)
        Me.FRM_METER.Controls.Add(Me.UNIT_LST_DUS)
        Me.FRM_METER.Controls.Add(Me.DAT_LST_TUBE)
        Me.FRM_METER.Controls.Add(Me.DAT_DP)
        Me.FRM_METER.Controls.Add(Me.DAT_Q)
        Me.FRM_METER.Controls.Add(Me.FRM_LOC)
        Me.FRM_METER.Controls.Add(Me.FRM_TAP)
        Me.FRM_METER.Controls.Add(Me.LBL_ZF)
        Me.FRM_METER.Controls.Add(Me.LBL_ZB)
        Me.FRM_METER.Controls.Add(Me.LBL_LOC)
        Me.FRM_METER.Controls.Add(Me.UNITS_ORF)
        Me.FRM_METER.Controls.Add(Me.LBL_TAP)
        Me.FRM_METER.Controls.Add(Me.LBL_TF)
        Me.FRM_METER.Controls.Add(Me.LBL_Z)
        Me.FRM_METER.Controls.Add(Me.LBL_SP)
        Me.FRM_METER.Controls.Add(Me.CALC_LBL_DP)
        Me.FRM_METER.Controls.Add(Me.CALC_LBL_Q)
        Me.FRM_METER.Controls.Add(Me.CALC_LBL_ORF)
        Me.FRM_METER.Controls.Add(Me.LBL_TUBE)
        Me.FRM_METER.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_METER.Location = New System.Drawing.Point(8, 64)
        Me.FRM_METER.Name = "FRM_METER"
        Me.FRM_METER.Size = New System.Drawing.Size(741, 201)
        Me.FRM_METER.TabIndex = 1
        Me.FRM_METER.TabStop = False
        Me.FRM_METER.Text = "Meter Run Data..."
        '
        'FRM_OTHER
        '
        Me.FRM_OTHER.Controls.Add(Me.CMD_SEL_XTUBE)
        Me.FRM_OTHER.Controls.Add(Me.CMD_SEL_XORF)
        Me.FRM_OTHER.Controls.Add(Me.UNIT_LST_TRUS)
        Me.FRM_OTHER.Controls.Add(Me.DAT_XTUBE)
        Me.FRM_OTHER.Controls.Add(Me.DAT_XORF)
        Me.FRM_OTHER.Controls.Add(Me.UNIT_LST_XUS)
        Me.FRM_OTHER.Controls.Add(Me.DAT_RT_TUBE)
        Me.FRM_OTHER.Controls.Add(Me.DAT_RT_ORF)
        Me.FRM_OTHER.Controls.Add(Me.UNITS_XTUBE)
        Me.FRM_OTHER.Controls.Add(Me.LBL_XTUBE)
        Me.FRM_OTHER.Controls.Add(Me.LBL_XORF)
        Me.FRM_OTHER.Controls.Add(Me.LBL_TR_TUBE)
        Me.FRM_OTHER.Controls.Add(Me.UNITS_RT_TUBE)
        Me.FRM_OTHER.Controls.Add(Me.LBL_TR_ORF)
        Me.FRM_OTHER.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_OTHER.Location = New System.Drawing.Point(8, 268)
        Me.FRM_OTHER.Name = "FRM_OTHER"
        Me.FRM_OTHER.Size = New System.Drawing.Size(741, 81)
        Me.FRM_OTHER.TabIndex = 2
        Me.FRM_OTHER.TabStop = False
        Me.FRM_OTHER.Text = "Other Data..."
        '
        'CalcOrifice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(757, 576)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_BASE)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.FRM_METHOD)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.FRM_CALC)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Controls.Add(Me.FRM_OTHER)
        Me.Controls.Add(Me.FRM_METER)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(22, 72)
        Me.MaximizeBox = False
        Me.Name = "CalcOrifice"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Orifice Meter Values..."
        Me.FRM_METHOD.ResumeLayout(False)
        Me.FRM_CALC.ResumeLayout(False)
        Me.FRM_CALC.PerformLayout()
        Me.FRM_LOC.ResumeLayout(False)
        Me.FRM_TAP.ResumeLayout(False)
        Me.CON_MEN.ResumeLayout(False)
        Me.FRM_METER.ResumeLayout(False)
        Me.FRM_METER.PerformLayout()
        Me.FRM_OTHER.ResumeLayout(False)
        Me.FRM_OTHER.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
