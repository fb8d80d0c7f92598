Partial Class CalcCone
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcCone))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.LST_METHOD = New System.Windows.Forms.ComboBox()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_BASE = New System.Windows.Forms.Button()
        Me.DAT_VELTHROAT = New System.Windows.Forms.TextBox()
        Me.DAT_VELTUBE = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_VELUS = New System.Windows.Forms.ComboBox()
        Me.DAT_OTHER = New System.Windows.Forms.TextBox()
        Me.CMD_SEL_TUBE = New System.Windows.Forms.Button()
        Me.CMD_TUBE_INFO = New System.Windows.Forms.Button()
        Me.DAT_MFACTOR = New System.Windows.Forms.TextBox()
        Me.CMD_XCONE = New System.Windows.Forms.Button()
        Me.CMD_XTUBE = New System.Windows.Forms.Button()
        Me.UNIT_LST_TRUS = New System.Windows.Forms.ComboBox()
        Me.DAT_XTUBE = New System.Windows.Forms.TextBox()
        Me.DAT_XCONE = New System.Windows.Forms.TextBox()
        Me.DAT_TR_CONE = New System.Windows.Forms.TextBox()
        Me.DAT_TR_TUBE = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_XUS = New System.Windows.Forms.ComboBox()
        Me.DAT_ZF = New System.Windows.Forms.TextBox()
        Me.DAT_ZB = New System.Windows.Forms.TextBox()
        Me.DAT_METER = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_QUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_DPUS = New System.Windows.Forms.ComboBox()
        Me.DAT_CONE = New System.Windows.Forms.TextBox()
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
        Me.CALC_LBL_DP = New System.Windows.Forms.Label()
        Me.CALC_LBL_Q = New System.Windows.Forms.Label()
        Me.CALC_LBL_CONE = New System.Windows.Forms.Label()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.FRM_METHOD = New System.Windows.Forms.GroupBox()
        Me.FRM_CALC = New System.Windows.Forms.GroupBox()
        Me.LBL_OTHER = New System.Windows.Forms.Label()
        Me.UNITS_TVEL = New System.Windows.Forms.Label()
        Me.LBL_TVEL = New System.Windows.Forms.Label()
        Me.LBL_MVEL = New System.Windows.Forms.Label()
        Me.FRM_METER = New System.Windows.Forms.GroupBox()
        Me.LBL_ZF = New System.Windows.Forms.Label()
        Me.LBL_ZB = New System.Windows.Forms.Label()
        Me.LBL_METER = New System.Windows.Forms.Label()
        Me.UNITS_CONE = New System.Windows.Forms.Label()
        Me.LBL_TF = New System.Windows.Forms.Label()
        Me.LBL_Z = New System.Windows.Forms.Label()
        Me.LBL_SP = New System.Windows.Forms.Label()
        Me.LBL_TUBE = New System.Windows.Forms.Label()
        Me.LBL_MFACTOR = New System.Windows.Forms.Label()
        Me.UNITS_XTUBE = New System.Windows.Forms.Label()
        Me.LBL_TR_CONE = New System.Windows.Forms.Label()
        Me.UNITS_TR_TUBE = New System.Windows.Forms.Label()
        Me.LBL_TR_TUBE = New System.Windows.Forms.Label()
        Me.LBL_XCONE = New System.Windows.Forms.Label()
        Me.LBL_XTUBE = New System.Windows.Forms.Label()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_CALC_TABLE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRM_OTHER = New System.Windows.Forms.GroupBox()
        Me.FRM_METHOD.SuspendLayout()
        Me.FRM_CALC.SuspendLayout()
        Me.FRM_METER.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.FRM_OTHER.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(455, 480)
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
        Me.CMD_CLEAR.Location = New System.Drawing.Point(306, 480)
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 508)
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
        Me.CMD_NOTE.Location = New System.Drawing.Point(604, 480)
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
        Me.CMD_OPEN.Location = New System.Drawing.Point(157, 508)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(145, 25)
        Me.CMD_OPEN.TabIndex = 10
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
        Me.CMD_BASE.Location = New System.Drawing.Point(157, 480)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(145, 25)
        Me.CMD_BASE.TabIndex = 5
        Me.CMD_BASE.Text = "&Base Conditions"
        Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
        Me.CMD_BASE.UseVisualStyleBackColor = False
        '
        'DAT_VELTHROAT
        '
        Me.DAT_VELTHROAT.AcceptsReturn = True
        Me.DAT_VELTHROAT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VELTHROAT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VELTHROAT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VELTHROAT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VELTHROAT.Location = New System.Drawing.Point(548, 20)
        Me.DAT_VELTHROAT.MaxLength = 0
        Me.DAT_VELTHROAT.Multiline = True
        Me.DAT_VELTHROAT.Name = "DAT_VELTHROAT"
        Me.DAT_VELTHROAT.ReadOnly = True
        Me.DAT_VELTHROAT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VELTHROAT.Size = New System.Drawing.Size(81, 22)
        Me.DAT_VELTHROAT.TabIndex = 4
        Me.DAT_VELTHROAT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VELTHROAT, "Calculated Value")
        '
        'DAT_VELTUBE
        '
        Me.DAT_VELTUBE.AcceptsReturn = True
        Me.DAT_VELTUBE.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VELTUBE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VELTUBE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VELTUBE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VELTUBE.Location = New System.Drawing.Point(172, 20)
        Me.DAT_VELTUBE.MaxLength = 0
        Me.DAT_VELTUBE.Multiline = True
        Me.DAT_VELTUBE.Name = "DAT_VELTUBE"
        Me.DAT_VELTUBE.ReadOnly = True
        Me.DAT_VELTUBE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VELTUBE.Size = New System.Drawing.Size(81, 22)
        Me.DAT_VELTUBE.TabIndex = 1
        Me.DAT_VELTUBE.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VELTUBE, "Calculated Value")
        '
        'UNIT_LST_VELUS
        '
        Me.UNIT_LST_VELUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VELUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VELUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VELUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VELUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VELUS.Location = New System.Drawing.Point(256, 20)
        Me.UNIT_LST_VELUS.Name = "UNIT_LST_VELUS"
        Me.UNIT_LST_VELUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VELUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_VELUS.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_VELUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_OTHER
        '
        Me.DAT_OTHER.AcceptsReturn = True
        Me.DAT_OTHER.BackColor = System.Drawing.Color.Yellow
        Me.DAT_OTHER.CausesValidation = False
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
        'CMD_SEL_TUBE
        '
        Me.CMD_SEL_TUBE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_TUBE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_TUBE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_TUBE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_TUBE.Location = New System.Drawing.Point(109, 44)
        Me.CMD_SEL_TUBE.Name = "CMD_SEL_TUBE"
        Me.CMD_SEL_TUBE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_TUBE.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_TUBE.TabIndex = 5
        Me.CMD_SEL_TUBE.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_TUBE, "Click To Display A Selection Screen")
        Me.CMD_SEL_TUBE.UseVisualStyleBackColor = False
        '
        'CMD_TUBE_INFO
        '
        Me.CMD_TUBE_INFO.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_TUBE_INFO.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_TUBE_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_TUBE_INFO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_TUBE_INFO.Location = New System.Drawing.Point(395, 44)
        Me.CMD_TUBE_INFO.Name = "CMD_TUBE_INFO"
        Me.CMD_TUBE_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_TUBE_INFO.Size = New System.Drawing.Size(13, 20)
        Me.CMD_TUBE_INFO.TabIndex = 8
        Me.CMD_TUBE_INFO.Text = "i"
        Me.TT.SetToolTip(Me.CMD_TUBE_INFO, "Click To Display The Device Data")
        Me.CMD_TUBE_INFO.UseVisualStyleBackColor = False
        '
        'DAT_MFACTOR
        '
        Me.DAT_MFACTOR.AcceptsReturn = True
        Me.DAT_MFACTOR.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_MFACTOR.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MFACTOR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MFACTOR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MFACTOR.Location = New System.Drawing.Point(232, 68)
        Me.DAT_MFACTOR.MaxLength = 0
        Me.DAT_MFACTOR.Multiline = True
        Me.DAT_MFACTOR.Name = "DAT_MFACTOR"
        Me.DAT_MFACTOR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MFACTOR.Size = New System.Drawing.Size(81, 22)
        Me.DAT_MFACTOR.TabIndex = 7
        Me.TT.SetToolTip(Me.DAT_MFACTOR, "Type A Value")
        '
        'CMD_XCONE
        '
        Me.CMD_XCONE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_XCONE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_XCONE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_XCONE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_XCONE.Location = New System.Drawing.Point(532, 20)
        Me.CMD_XCONE.Name = "CMD_XCONE"
        Me.CMD_XCONE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_XCONE.Size = New System.Drawing.Size(13, 20)
        Me.CMD_XCONE.TabIndex = 9
        Me.CMD_XCONE.Text = "?"
        Me.TT.SetToolTip(Me.CMD_XCONE, "Click To Display A Selection Screen")
        Me.CMD_XCONE.UseVisualStyleBackColor = False
        '
        'CMD_XTUBE
        '
        Me.CMD_XTUBE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_XTUBE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_XTUBE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_XTUBE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_XTUBE.Location = New System.Drawing.Point(533, 44)
        Me.CMD_XTUBE.Name = "CMD_XTUBE"
        Me.CMD_XTUBE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_XTUBE.Size = New System.Drawing.Size(13, 20)
        Me.CMD_XTUBE.TabIndex = 13
        Me.CMD_XTUBE.Text = "?"
        Me.TT.SetToolTip(Me.CMD_XTUBE, "Click To Display A Selection Screen")
        Me.CMD_XTUBE.UseVisualStyleBackColor = False
        '
        'UNIT_LST_TRUS
        '
        Me.UNIT_LST_TRUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TRUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TRUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TRUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TRUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TRUS.Location = New System.Drawing.Point(316, 20)
        Me.UNIT_LST_TRUS.Name = "UNIT_LST_TRUS"
        Me.UNIT_LST_TRUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TRUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_TRUS.TabIndex = 2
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
        Me.DAT_XTUBE.TabIndex = 14
        Me.TT.SetToolTip(Me.DAT_XTUBE, "Type A Value Or Click '?' To Display A Selection Screen")
        '
        'DAT_XCONE
        '
        Me.DAT_XCONE.AcceptsReturn = True
        Me.DAT_XCONE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_XCONE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_XCONE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_XCONE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_XCONE.Location = New System.Drawing.Point(548, 20)
        Me.DAT_XCONE.MaxLength = 0
        Me.DAT_XCONE.Multiline = True
        Me.DAT_XCONE.Name = "DAT_XCONE"
        Me.DAT_XCONE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_XCONE.Size = New System.Drawing.Size(81, 22)
        Me.DAT_XCONE.TabIndex = 10
        Me.TT.SetToolTip(Me.DAT_XCONE, "Type A Value Or Click '?' To Display A Selection Screen")
        '
        'DAT_TR_CONE
        '
        Me.DAT_TR_CONE.AcceptsReturn = True
        Me.DAT_TR_CONE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TR_CONE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TR_CONE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TR_CONE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TR_CONE.Location = New System.Drawing.Point(232, 20)
        Me.DAT_TR_CONE.MaxLength = 0
        Me.DAT_TR_CONE.Multiline = True
        Me.DAT_TR_CONE.Name = "DAT_TR_CONE"
        Me.DAT_TR_CONE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TR_CONE.Size = New System.Drawing.Size(81, 22)
        Me.DAT_TR_CONE.TabIndex = 1
        Me.TT.SetToolTip(Me.DAT_TR_CONE, "Type A Value")
        '
        'DAT_TR_TUBE
        '
        Me.DAT_TR_TUBE.AcceptsReturn = True
        Me.DAT_TR_TUBE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TR_TUBE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TR_TUBE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TR_TUBE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TR_TUBE.Location = New System.Drawing.Point(232, 44)
        Me.DAT_TR_TUBE.MaxLength = 0
        Me.DAT_TR_TUBE.Multiline = True
        Me.DAT_TR_TUBE.Name = "DAT_TR_TUBE"
        Me.DAT_TR_TUBE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TR_TUBE.Size = New System.Drawing.Size(81, 22)
        Me.DAT_TR_TUBE.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_TR_TUBE, "Type A Value")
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
        Me.UNIT_LST_XUS.TabIndex = 11
        Me.TT.SetToolTip(Me.UNIT_LST_XUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_ZF
        '
        Me.DAT_ZF.AcceptsReturn = True
        Me.DAT_ZF.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_ZF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ZF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ZF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ZF.Location = New System.Drawing.Point(632, 116)
        Me.DAT_ZF.MaxLength = 0
        Me.DAT_ZF.Multiline = True
        Me.DAT_ZF.Name = "DAT_ZF"
        Me.DAT_ZF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ZF.Size = New System.Drawing.Size(93, 22)
        Me.DAT_ZF.TabIndex = 30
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
        Me.DAT_ZB.Location = New System.Drawing.Point(632, 92)
        Me.DAT_ZB.MaxLength = 0
        Me.DAT_ZB.Multiline = True
        Me.DAT_ZB.Name = "DAT_ZB"
        Me.DAT_ZB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ZB.Size = New System.Drawing.Size(93, 22)
        Me.DAT_ZB.TabIndex = 28
        Me.TT.SetToolTip(Me.DAT_ZB, "Type A Value")
        Me.DAT_ZB.Visible = False
        '
        'DAT_METER
        '
        Me.DAT_METER.AcceptsReturn = True
        Me.DAT_METER.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_METER.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_METER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_METER.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_METER.Location = New System.Drawing.Point(124, 20)
        Me.DAT_METER.MaxLength = 0
        Me.DAT_METER.Multiline = True
        Me.DAT_METER.Name = "DAT_METER"
        Me.DAT_METER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_METER.Size = New System.Drawing.Size(173, 22)
        Me.DAT_METER.TabIndex = 3
        Me.TT.SetToolTip(Me.DAT_METER, "Type A Value")
        '
        'UNIT_LST_QUS
        '
        Me.UNIT_LST_QUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_QUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_QUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_QUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_QUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_QUS.Location = New System.Drawing.Point(300, 92)
        Me.UNIT_LST_QUS.Name = "UNIT_LST_QUS"
        Me.UNIT_LST_QUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_QUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_QUS.TabIndex = 14
        Me.TT.SetToolTip(Me.UNIT_LST_QUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_DPUS
        '
        Me.UNIT_LST_DPUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DPUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DPUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DPUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DPUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DPUS.Location = New System.Drawing.Point(300, 116)
        Me.UNIT_LST_DPUS.Name = "UNIT_LST_DPUS"
        Me.UNIT_LST_DPUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DPUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_DPUS.TabIndex = 17
        Me.TT.SetToolTip(Me.UNIT_LST_DPUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_CONE
        '
        Me.DAT_CONE.AcceptsReturn = True
        Me.DAT_CONE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_CONE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CONE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CONE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CONE.Location = New System.Drawing.Point(124, 68)
        Me.DAT_CONE.MaxLength = 0
        Me.DAT_CONE.Multiline = True
        Me.DAT_CONE.Name = "DAT_CONE"
        Me.DAT_CONE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CONE.Size = New System.Drawing.Size(173, 22)
        Me.DAT_CONE.TabIndex = 10
        Me.TT.SetToolTip(Me.DAT_CONE, "Type A Value")
        '
        'UNIT_LST_TUS
        '
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(632, 68)
        Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
        Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_TUS.TabIndex = 26
        Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_ZUS
        '
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(632, 44)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_ZUS.TabIndex = 23
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_TF
        '
        Me.DAT_TF.AcceptsReturn = True
        Me.DAT_TF.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TF.Location = New System.Drawing.Point(548, 68)
        Me.DAT_TF.MaxLength = 0
        Me.DAT_TF.Multiline = True
        Me.DAT_TF.Name = "DAT_TF"
        Me.DAT_TF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TF.Size = New System.Drawing.Size(81, 22)
        Me.DAT_TF.TabIndex = 25
        Me.TT.SetToolTip(Me.DAT_TF, "Type A Value")
        '
        'DAT_Z
        '
        Me.DAT_Z.AcceptsReturn = True
        Me.DAT_Z.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z.Location = New System.Drawing.Point(548, 44)
        Me.DAT_Z.MaxLength = 0
        Me.DAT_Z.Multiline = True
        Me.DAT_Z.Name = "DAT_Z"
        Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Z.TabIndex = 22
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
        Me.UNIT_LST_PUS.TabIndex = 20
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_SP
        '
        Me.DAT_SP.AcceptsReturn = True
        Me.DAT_SP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_SP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SP.Location = New System.Drawing.Point(548, 20)
        Me.DAT_SP.MaxLength = 0
        Me.DAT_SP.Multiline = True
        Me.DAT_SP.Name = "DAT_SP"
        Me.DAT_SP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SP.Size = New System.Drawing.Size(81, 22)
        Me.DAT_SP.TabIndex = 19
        Me.TT.SetToolTip(Me.DAT_SP, "Type A Value")
        '
        'UNIT_LST_DUS
        '
        Me.UNIT_LST_DUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DUS.Location = New System.Drawing.Point(300, 44)
        Me.UNIT_LST_DUS.Name = "UNIT_LST_DUS"
        Me.UNIT_LST_DUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_DUS.TabIndex = 7
        Me.TT.SetToolTip(Me.UNIT_LST_DUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_LST_TUBE
        '
        Me.DAT_LST_TUBE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_TUBE.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_TUBE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_TUBE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_TUBE.Location = New System.Drawing.Point(124, 44)
        Me.DAT_LST_TUBE.Name = "DAT_LST_TUBE"
        Me.DAT_LST_TUBE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_TUBE.Size = New System.Drawing.Size(174, 22)
        Me.DAT_LST_TUBE.TabIndex = 6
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
        Me.DAT_DP.Location = New System.Drawing.Point(124, 116)
        Me.DAT_DP.MaxLength = 0
        Me.DAT_DP.Multiline = True
        Me.DAT_DP.Name = "DAT_DP"
        Me.DAT_DP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DP.Size = New System.Drawing.Size(173, 22)
        Me.DAT_DP.TabIndex = 16
        Me.TT.SetToolTip(Me.DAT_DP, "Type A Value")
        '
        'DAT_Q
        '
        Me.DAT_Q.AcceptsReturn = True
        Me.DAT_Q.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Q.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q.Location = New System.Drawing.Point(124, 92)
        Me.DAT_Q.MaxLength = 0
        Me.DAT_Q.Multiline = True
        Me.DAT_Q.Name = "DAT_Q"
        Me.DAT_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q.Size = New System.Drawing.Size(173, 22)
        Me.DAT_Q.TabIndex = 13
        Me.DAT_Q.Text = " "
        Me.TT.SetToolTip(Me.DAT_Q, "Type A Value")
        '
        'CALC_LBL_DP
        '
        Me.CALC_LBL_DP.AutoSize = True
        Me.CALC_LBL_DP.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_DP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_DP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_DP.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_DP.Location = New System.Drawing.Point(16, 120)
        Me.CALC_LBL_DP.Name = "CALC_LBL_DP"
        Me.CALC_LBL_DP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_DP.Size = New System.Drawing.Size(109, 14)
        Me.CALC_LBL_DP.TabIndex = 15
        Me.CALC_LBL_DP.Tag = "2"
        Me.CALC_LBL_DP.Text = "Differential Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_DP, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_Q
        '
        Me.CALC_LBL_Q.AutoSize = True
        Me.CALC_LBL_Q.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_Q.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_Q.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_Q.Location = New System.Drawing.Point(16, 96)
        Me.CALC_LBL_Q.Name = "CALC_LBL_Q"
        Me.CALC_LBL_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_Q.Size = New System.Drawing.Size(59, 14)
        Me.CALC_LBL_Q.TabIndex = 12
        Me.CALC_LBL_Q.Tag = "3"
        Me.CALC_LBL_Q.Text = "Flow Rate:"
        Me.TT.SetToolTip(Me.CALC_LBL_Q, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_CONE
        '
        Me.CALC_LBL_CONE.AutoSize = True
        Me.CALC_LBL_CONE.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_CONE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_CONE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_CONE.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_CONE.Location = New System.Drawing.Point(16, 72)
        Me.CALC_LBL_CONE.Name = "CALC_LBL_CONE"
        Me.CALC_LBL_CONE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_CONE.Size = New System.Drawing.Size(80, 14)
        Me.CALC_LBL_CONE.TabIndex = 9
        Me.CALC_LBL_CONE.Tag = "1"
        Me.CALC_LBL_CONE.Text = "Cone Diameter:"
        Me.TT.SetToolTip(Me.CALC_LBL_CONE, "Click To Indicate As Calculated Item")
        '
        'CMD_CALC
        '
        Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 480)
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(455, 508)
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(306, 508)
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(604, 508)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(116, 25)
        Me.CMD_CLOSE.TabIndex = 13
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
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(724, 508)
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
        Me.FRM_CALC.Controls.Add(Me.DAT_VELTHROAT)
        Me.FRM_CALC.Controls.Add(Me.DAT_VELTUBE)
        Me.FRM_CALC.Controls.Add(Me.UNIT_LST_VELUS)
        Me.FRM_CALC.Controls.Add(Me.DAT_OTHER)
        Me.FRM_CALC.Controls.Add(Me.LBL_OTHER)
        Me.FRM_CALC.Controls.Add(Me.UNITS_TVEL)
        Me.FRM_CALC.Controls.Add(Me.LBL_TVEL)
        Me.FRM_CALC.Controls.Add(Me.LBL_MVEL)
        Me.FRM_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_CALC.Location = New System.Drawing.Point(8, 328)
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
        'UNITS_TVEL
        '
        Me.UNITS_TVEL.AutoSize = True
        Me.UNITS_TVEL.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_TVEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_TVEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_TVEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_TVEL.Location = New System.Drawing.Point(636, 24)
        Me.UNITS_TVEL.Name = "UNITS_TVEL"
        Me.UNITS_TVEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_TVEL.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_TVEL.TabIndex = 5
        Me.UNITS_TVEL.Text = "Units"
        '
        'LBL_TVEL
        '
        Me.LBL_TVEL.AutoSize = True
        Me.LBL_TVEL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TVEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TVEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TVEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TVEL.Location = New System.Drawing.Point(456, 24)
        Me.LBL_TVEL.Name = "LBL_TVEL"
        Me.LBL_TVEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TVEL.Size = New System.Drawing.Size(82, 14)
        Me.LBL_TVEL.TabIndex = 3
        Me.LBL_TVEL.Text = "Throat Velocity:"
        '
        'LBL_MVEL
        '
        Me.LBL_MVEL.AutoSize = True
        Me.LBL_MVEL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MVEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MVEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MVEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MVEL.Location = New System.Drawing.Point(16, 24)
        Me.LBL_MVEL.Name = "LBL_MVEL"
        Me.LBL_MVEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MVEL.Size = New System.Drawing.Size(128, 14)
        Me.LBL_MVEL.TabIndex = 0
        Me.LBL_MVEL.Text = "Meter Tube/Pipe Velocity:"
        '
        'FRM_METER
        '
        Me.FRM_METER.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_METER.Controls.Add(Me.CMD_SEL_TUBE)
        Me.FRM_METER.Controls.Add(Me.CMD_TUBE_INFO)
        Me.FRM_METER.Controls.Add(Me.DAT_ZF)
        Me.FRM_METER.Controls.Add(Me.DAT_ZB)
        Me.FRM_METER.Controls.Add(Me.DAT_METER)
        Me.FRM_METER.Controls.Add(Me.UNIT_LST_QUS)
        Me.FRM_METER.Controls.Add(Me.UNIT_LST_DPUS)
        Me.FRM_METER.Controls.Add(Me.DAT_CONE)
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
        Me.FRM_METER.Controls.Add(Me.LBL_ZF)
        Me.FRM_METER.Controls.Add(Me.LBL_ZB)
        Me.FRM_METER.Controls.Add(Me.LBL_METER)
        Me.FRM_METER.Controls.Add(Me.UNITS_CONE)
        Me.FRM_METER.Controls.Add(Me.LBL_TF)
        Me.FRM_METER.Controls.Add(Me.LBL_Z)
        Me.FRM_METER.Controls.Add(Me.LBL_SP)
        Me.FRM_METER.Controls.Add(Me.CALC_LBL_DP)
        Me.FRM_METER.Controls.Add(Me.CALC_LBL_Q)
        Me.FRM_METER.Controls.Add(Me.CALC_LBL_CONE)
        Me.FRM_METER.Controls.Add(Me.LBL_TUBE)
        Me.FRM_METER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_METER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_METER.Location = New System.Drawing.Point(8, 64)
        Me.FRM_METER.Name = "FRM_METER"
        Me.FRM_METER.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_METER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_METER.Size = New System.Drawing.Size(741, 153)
        Me.FRM_METER.TabIndex = 1
        Me.FRM_METER.TabStop = False
        Me.FRM_METER.Tag = "0"
        Me.FRM_METER.Text = "Meter Run Data..."
        '
        'LBL_ZF
        '
        Me.LBL_ZF.AutoSize = True
        Me.LBL_ZF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ZF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ZF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ZF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ZF.Location = New System.Drawing.Point(430, 120)
        Me.LBL_ZF.Name = "LBL_ZF"
        Me.LBL_ZF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ZF.Size = New System.Drawing.Size(165, 14)
        Me.LBL_ZF.TabIndex = 29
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
        Me.LBL_ZB.Location = New System.Drawing.Point(430, 96)
        Me.LBL_ZB.Name = "LBL_ZB"
        Me.LBL_ZB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ZB.Size = New System.Drawing.Size(152, 14)
        Me.LBL_ZB.TabIndex = 27
        Me.LBL_ZB.Text = "Compressibility Factor (Base):"
        Me.LBL_ZB.Visible = False
        '
        'LBL_METER
        '
        Me.LBL_METER.AutoSize = True
        Me.LBL_METER.BackColor = System.Drawing.Color.Transparent
        Me.LBL_METER.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_METER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_METER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_METER.Location = New System.Drawing.Point(16, 24)
        Me.LBL_METER.Name = "LBL_METER"
        Me.LBL_METER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_METER.Size = New System.Drawing.Size(92, 14)
        Me.LBL_METER.TabIndex = 2
        Me.LBL_METER.Text = "Meter Coefficient:"
        '
        'UNITS_CONE
        '
        Me.UNITS_CONE.AutoSize = True
        Me.UNITS_CONE.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_CONE.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_CONE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_CONE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_CONE.Location = New System.Drawing.Point(304, 72)
        Me.UNITS_CONE.Name = "UNITS_CONE"
        Me.UNITS_CONE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_CONE.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_CONE.TabIndex = 11
        Me.UNITS_CONE.Text = "Units"
        '
        'LBL_TF
        '
        Me.LBL_TF.AutoSize = True
        Me.LBL_TF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TF.Location = New System.Drawing.Point(430, 72)
        Me.LBL_TF.Name = "LBL_TF"
        Me.LBL_TF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TF.Size = New System.Drawing.Size(111, 14)
        Me.LBL_TF.TabIndex = 24
        Me.LBL_TF.Text = "Flowing Temperature:"
        '
        'LBL_Z
        '
        Me.LBL_Z.AutoSize = True
        Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z.Location = New System.Drawing.Point(430, 48)
        Me.LBL_Z.Name = "LBL_Z"
        Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
        Me.LBL_Z.TabIndex = 21
        Me.LBL_Z.Text = "Elevation:"
        '
        'LBL_SP
        '
        Me.LBL_SP.AutoSize = True
        Me.LBL_SP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SP.Location = New System.Drawing.Point(430, 24)
        Me.LBL_SP.Name = "LBL_SP"
        Me.LBL_SP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SP.Size = New System.Drawing.Size(84, 14)
        Me.LBL_SP.TabIndex = 18
        Me.LBL_SP.Text = "Static Pressure:"
        '
        'LBL_TUBE
        '
        Me.LBL_TUBE.AutoSize = True
        Me.LBL_TUBE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TUBE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TUBE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TUBE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TUBE.Location = New System.Drawing.Point(16, 48)
        Me.LBL_TUBE.Name = "LBL_TUBE"
        Me.LBL_TUBE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TUBE.Size = New System.Drawing.Size(88, 14)
        Me.LBL_TUBE.TabIndex = 4
        Me.LBL_TUBE.Text = "Meter Tube Size:"
        '
        'LBL_MFACTOR
        '
        Me.LBL_MFACTOR.AutoSize = True
        Me.LBL_MFACTOR.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MFACTOR.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MFACTOR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MFACTOR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MFACTOR.Location = New System.Drawing.Point(16, 72)
        Me.LBL_MFACTOR.Name = "LBL_MFACTOR"
        Me.LBL_MFACTOR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MFACTOR.Size = New System.Drawing.Size(71, 14)
        Me.LBL_MFACTOR.TabIndex = 6
        Me.LBL_MFACTOR.Text = "Meter Factor:"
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
        Me.UNITS_XTUBE.TabIndex = 15
        Me.UNITS_XTUBE.Text = "Units"
        '
        'LBL_TR_CONE
        '
        Me.LBL_TR_CONE.AutoSize = True
        Me.LBL_TR_CONE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TR_CONE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TR_CONE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TR_CONE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TR_CONE.Location = New System.Drawing.Point(16, 24)
        Me.LBL_TR_CONE.Name = "LBL_TR_CONE"
        Me.LBL_TR_CONE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TR_CONE.Size = New System.Drawing.Size(212, 14)
        Me.LBL_TR_CONE.TabIndex = 0
        Me.LBL_TR_CONE.Text = "Cone Dimensional Reference Temperature:"
        '
        'UNITS_TR_TUBE
        '
        Me.UNITS_TR_TUBE.AutoSize = True
        Me.UNITS_TR_TUBE.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_TR_TUBE.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_TR_TUBE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_TR_TUBE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_TR_TUBE.Location = New System.Drawing.Point(320, 48)
        Me.UNITS_TR_TUBE.Name = "UNITS_TR_TUBE"
        Me.UNITS_TR_TUBE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_TR_TUBE.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_TR_TUBE.TabIndex = 5
        Me.UNITS_TR_TUBE.Text = "Units"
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
        Me.LBL_TR_TUBE.TabIndex = 3
        Me.LBL_TR_TUBE.Text = "Tube Dimensional Reference Temperature:"
        '
        'LBL_XCONE
        '
        Me.LBL_XCONE.AutoSize = True
        Me.LBL_XCONE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_XCONE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_XCONE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_XCONE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_XCONE.Location = New System.Drawing.Point(424, 24)
        Me.LBL_XCONE.Name = "LBL_XCONE"
        Me.LBL_XCONE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_XCONE.Size = New System.Drawing.Size(94, 14)
        Me.LBL_XCONE.TabIndex = 8
        Me.LBL_XCONE.Text = "Expansion Factor:"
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
        Me.LBL_XTUBE.TabIndex = 12
        Me.LBL_XTUBE.Text = "Expansion Factor:"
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
        'FRM_OTHER
        '
        Me.FRM_OTHER.Controls.Add(Me.DAT_MFACTOR)
        Me.FRM_OTHER.Controls.Add(Me.CMD_XCONE)
        Me.FRM_OTHER.Controls.Add(Me.CMD_XTUBE)
        Me.FRM_OTHER.Controls.Add(Me.UNIT_LST_TRUS)
        Me.FRM_OTHER.Controls.Add(Me.DAT_XTUBE)
        Me.FRM_OTHER.Controls.Add(Me.DAT_XCONE)
        Me.FRM_OTHER.Controls.Add(Me.DAT_TR_CONE)
        Me.FRM_OTHER.Controls.Add(Me.DAT_TR_TUBE)
        Me.FRM_OTHER.Controls.Add(Me.UNIT_LST_XUS)
        Me.FRM_OTHER.Controls.Add(Me.LBL_MFACTOR)
        Me.FRM_OTHER.Controls.Add(Me.UNITS_XTUBE)
        Me.FRM_OTHER.Controls.Add(Me.LBL_TR_CONE)
        Me.FRM_OTHER.Controls.Add(Me.UNITS_TR_TUBE)
        Me.FRM_OTHER.Controls.Add(Me.LBL_TR_TUBE)
        Me.FRM_OTHER.Controls.Add(Me.LBL_XCONE)
        Me.FRM_OTHER.Controls.Add(Me.LBL_XTUBE)
        Me.FRM_OTHER.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_OTHER.Location = New System.Drawing.Point(8, 220)
        Me.FRM_OTHER.Name = "FRM_OTHER"
        Me.FRM_OTHER.Size = New System.Drawing.Size(741, 105)
        Me.FRM_OTHER.TabIndex = 2
        Me.FRM_OTHER.TabStop = False
        Me.FRM_OTHER.Text = "Other Data..."
        '
        'CalcCone
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(757, 552)
        Me.Controls.Add(Me.FRM_OTHER)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.FRM_METHOD)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.CMD_BASE)
        Me.Controls.Add(Me.FRM_CALC)
        Me.Controls.Add(Me.FRM_METER)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(22, 72)
        Me.MaximizeBox = False
        Me.Name = "CalcCone"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Cone Meter Values..."
        Me.FRM_METHOD.ResumeLayout(False)
        Me.FRM_CALC.ResumeLayout(False)
        Me.FRM_CALC.PerformLayout()
        Me.FRM_METER.ResumeLayout(False)
        Me.FRM_METER.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.FRM_OTHER.ResumeLayout(False)
        Me.FRM_OTHER.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
