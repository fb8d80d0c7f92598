Partial Class CalcPipeTran
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcPipeTran))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.DAT_LST_TIME_MAX = New System.Windows.Forms.ComboBox()
        Me.DAT_STATUS = New System.Windows.Forms.TextBox()
        Me.CMD_CALC_CANCEL = New System.Windows.Forms.Button()
        Me.CK_END = New System.Windows.Forms.CheckBox()
        Me.DAT_LST_TIME_INCR = New System.Windows.Forms.ComboBox()
        Me.DAT_TIME = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_TEMP = New System.Windows.Forms.ComboBox()
        Me.DAT_TEMP = New System.Windows.Forms.TextBox()
        Me.DAT_PIN = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_PIN = New System.Windows.Forms.ComboBox()
        Me.IMG_ADD_SEG = New System.Windows.Forms.PictureBox()
        Me.IMG_INSERT_SEG = New System.Windows.Forms.PictureBox()
        Me.IMG_DEL_SEG = New System.Windows.Forms.PictureBox()
        Me.IMG_MOVE_SEG = New System.Windows.Forms.PictureBox()
        Me.IMG_ADD_OUTLET = New System.Windows.Forms.PictureBox()
        Me.IMG_INSERT_OUTLET = New System.Windows.Forms.PictureBox()
        Me.IMG_DEL_OUTLET = New System.Windows.Forms.PictureBox()
        Me.IMG_MOVE_OUTLET = New System.Windows.Forms.PictureBox()
        Me.IMG_COPY = New System.Windows.Forms.PictureBox()
        Me.LST_PLOT = New System.Windows.Forms.ComboBox()
        Me.LST_PIPE = New System.Windows.Forms.ComboBox()
        Me.CMD_PLOT_PAUSE = New System.Windows.Forms.Button()
        Me.CMD_PLAY_BKWD = New System.Windows.Forms.Button()
        Me.CMD_PLAY_FWD = New System.Windows.Forms.Button()
        Me.CMD_FAST_FWD = New System.Windows.Forms.Button()
        Me.CMD_FAST_BKWD = New System.Windows.Forms.Button()
        Me.CMD_PLOT_FIRST = New System.Windows.Forms.Button()
        Me.CMD_END = New System.Windows.Forms.Button()
        Me.CMD_1STEP_BACK = New System.Windows.Forms.Button()
        Me.CMD_1STEP_FWD = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_BCOND = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.EDIT_LST_SEG = New System.Windows.Forms.ComboBox()
        Me.EDIT_DAT_SEG = New System.Windows.Forms.TextBox()
        Me.EDIT_LST_OUTLET = New System.Windows.Forms.ComboBox()
        Me.EDIT_DAT_OUTLET = New System.Windows.Forms.TextBox()
        Me.TB = New System.Windows.Forms.TabControl()
        Me.TB_DATA = New System.Windows.Forms.TabPage()
        Me.FRM_OTHER = New System.Windows.Forms.GroupBox()
        Me.LBL_TIME_MAX = New System.Windows.Forms.Label()
        Me.LBL_CALC_SET = New System.Windows.Forms.Label()
        Me.LBL_TIME_INCR = New System.Windows.Forms.Label()
        Me.UNITS_TIME = New System.Windows.Forms.Label()
        Me.LBL_TIME_DUR = New System.Windows.Forms.Label()
        Me.LBL_TEMP = New System.Windows.Forms.Label()
        Me.LBL_PIN = New System.Windows.Forms.Label()
        Me.LBL_OCOND = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me._ln_0 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._ln_3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.FRM_SEGMENT = New System.Windows.Forms.GroupBox()
        Me.GRD_SEG = New System.Windows.Forms.DataGridView()
        Me.FRM_OUTLET = New System.Windows.Forms.GroupBox()
        Me.GRD_OUTLET = New System.Windows.Forms.DataGridView()
        Me.TB_CALCULATED = New System.Windows.Forms.TabPage()
        Me.RTXT = New System.Windows.Forms.RichTextBox()
        Me.TB_PLOTTED = New System.Windows.Forms.TabPage()
        Me.LST_LBL_PLOT = New System.Windows.Forms.Label()
        Me.LST_LBL_PIPE = New System.Windows.Forms.Label()
        Me.PICT_0 = New System.Windows.Forms.PictureBox()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.TMR_0 = New System.Windows.Forms.Timer(Me.components)
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.IMG_ADD_SEG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_INSERT_SEG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_DEL_SEG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_MOVE_SEG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_ADD_OUTLET, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_INSERT_OUTLET, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_DEL_OUTLET, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_MOVE_OUTLET, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IMG_COPY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TB.SuspendLayout()
        Me.TB_DATA.SuspendLayout()
        Me.FRM_OTHER.SuspendLayout()
        Me.FRM_SEGMENT.SuspendLayout()
        CType(Me.GRD_SEG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FRM_OUTLET.SuspendLayout()
        CType(Me.GRD_OUTLET, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TB_CALCULATED.SuspendLayout()
        Me.TB_PLOTTED.SuspendLayout()
        CType(Me.PICT_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_CALC
        '
        Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 452)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(178, 25)
        Me.CMD_CALC.TabIndex = 1
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(554, 452)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(178, 25)
        Me.CMD_HELP.TabIndex = 4
        Me.CMD_HELP.Text = "&Help"
        Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
        Me.CMD_HELP.UseVisualStyleBackColor = False
        '
        'DAT_LST_TIME_MAX
        '
        Me.DAT_LST_TIME_MAX.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_TIME_MAX.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_TIME_MAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_TIME_MAX.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_TIME_MAX.Location = New System.Drawing.Point(488, 84)
        Me.DAT_LST_TIME_MAX.Name = "DAT_LST_TIME_MAX"
        Me.DAT_LST_TIME_MAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_TIME_MAX.Size = New System.Drawing.Size(77, 22)
        Me.DAT_LST_TIME_MAX.TabIndex = 16
        Me.DAT_LST_TIME_MAX.Text = "DAT_LST"
        Me.TT.SetToolTip(Me.DAT_LST_TIME_MAX, "Select A Item  From The List")
        '
        'DAT_STATUS
        '
        Me.DAT_STATUS.AcceptsReturn = True
        Me.DAT_STATUS.BackColor = System.Drawing.Color.Yellow
        Me.DAT_STATUS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_STATUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_STATUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_STATUS.Location = New System.Drawing.Point(24, 116)
        Me.DAT_STATUS.MaxLength = 0
        Me.DAT_STATUS.Multiline = True
        Me.DAT_STATUS.Name = "DAT_STATUS"
        Me.DAT_STATUS.ReadOnly = True
        Me.DAT_STATUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_STATUS.Size = New System.Drawing.Size(257, 22)
        Me.DAT_STATUS.TabIndex = 1
        Me.DAT_STATUS.TabStop = False
        Me.TT.SetToolTip(Me.DAT_STATUS, "Calculation Status")
        '
        'CMD_CALC_CANCEL
        '
        Me.CMD_CALC_CANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALC_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALC_CANCEL.Enabled = False
        Me.CMD_CALC_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALC_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALC_CANCEL.Location = New System.Drawing.Point(24, 140)
        Me.CMD_CALC_CANCEL.Name = "CMD_CALC_CANCEL"
        Me.CMD_CALC_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC_CANCEL.Size = New System.Drawing.Size(258, 25)
        Me.CMD_CALC_CANCEL.TabIndex = 18
        Me.CMD_CALC_CANCEL.Text = "Cancel Calculation"
        Me.TT.SetToolTip(Me.CMD_CALC_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CALC_CANCEL.UseVisualStyleBackColor = False
        '
        'CK_END
        '
        Me.CK_END.BackColor = System.Drawing.SystemColors.Control
        Me.CK_END.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_END.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_END.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_END.Location = New System.Drawing.Point(316, 112)
        Me.CK_END.Name = "CK_END"
        Me.CK_END.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_END.Size = New System.Drawing.Size(253, 21)
        Me.CK_END.TabIndex = 17
        Me.CK_END.Text = "End Calculation When Steady State"
        Me.TT.SetToolTip(Me.CK_END, "Select To End The Solution Calculation When Steady State Conditions Have Been Rea" & "ched")
        Me.CK_END.UseVisualStyleBackColor = False
        '
        'DAT_LST_TIME_INCR
        '
        Me.DAT_LST_TIME_INCR.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_TIME_INCR.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_TIME_INCR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_TIME_INCR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_TIME_INCR.Location = New System.Drawing.Point(488, 60)
        Me.DAT_LST_TIME_INCR.Name = "DAT_LST_TIME_INCR"
        Me.DAT_LST_TIME_INCR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_TIME_INCR.Size = New System.Drawing.Size(77, 22)
        Me.DAT_LST_TIME_INCR.TabIndex = 14
        Me.DAT_LST_TIME_INCR.Text = "DAT_LST"
        Me.TT.SetToolTip(Me.DAT_LST_TIME_INCR, "Select A Item From The List")
        '
        'DAT_TIME
        '
        Me.DAT_TIME.AcceptsReturn = True
        Me.DAT_TIME.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TIME.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TIME.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TIME.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TIME.Location = New System.Drawing.Point(404, 36)
        Me.DAT_TIME.MaxLength = 0
        Me.DAT_TIME.Multiline = True
        Me.DAT_TIME.Name = "DAT_TIME"
        Me.DAT_TIME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TIME.Size = New System.Drawing.Size(81, 22)
        Me.DAT_TIME.TabIndex = 11
        Me.TT.SetToolTip(Me.DAT_TIME, "Type A Value")
        '
        'UNIT_LST_TEMP
        '
        Me.UNIT_LST_TEMP.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TEMP.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TEMP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TEMP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TEMP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TEMP.Location = New System.Drawing.Point(196, 60)
        Me.UNIT_LST_TEMP.Name = "UNIT_LST_TEMP"
        Me.UNIT_LST_TEMP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TEMP.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_TEMP.TabIndex = 8
        Me.TT.SetToolTip(Me.UNIT_LST_TEMP, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_TEMP
        '
        Me.DAT_TEMP.AcceptsReturn = True
        Me.DAT_TEMP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TEMP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TEMP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TEMP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TEMP.Location = New System.Drawing.Point(112, 60)
        Me.DAT_TEMP.MaxLength = 0
        Me.DAT_TEMP.Multiline = True
        Me.DAT_TEMP.Name = "DAT_TEMP"
        Me.DAT_TEMP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TEMP.Size = New System.Drawing.Size(81, 22)
        Me.DAT_TEMP.TabIndex = 7
        Me.TT.SetToolTip(Me.DAT_TEMP, "Type A Value")
        '
        'DAT_PIN
        '
        Me.DAT_PIN.AcceptsReturn = True
        Me.DAT_PIN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PIN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PIN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PIN.Location = New System.Drawing.Point(112, 36)
        Me.DAT_PIN.MaxLength = 0
        Me.DAT_PIN.Multiline = True
        Me.DAT_PIN.Name = "DAT_PIN"
        Me.DAT_PIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PIN.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PIN.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_PIN, "Type A Value ")
        '
        'UNIT_LST_PIN
        '
        Me.UNIT_LST_PIN.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PIN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PIN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PIN.Location = New System.Drawing.Point(196, 36)
        Me.UNIT_LST_PIN.Name = "UNIT_LST_PIN"
        Me.UNIT_LST_PIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PIN.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_PIN.Sorted = True
        Me.UNIT_LST_PIN.TabIndex = 5
        Me.TT.SetToolTip(Me.UNIT_LST_PIN, "Dimensional Units - Select A Unit From The List")
        '
        'IMG_ADD_SEG
        '
        Me.IMG_ADD_SEG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IMG_ADD_SEG.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_ADD_SEG.Image = CType(resources.GetObject("IMG_ADD_SEG.Image"), System.Drawing.Image)
        Me.IMG_ADD_SEG.Location = New System.Drawing.Point(8, 16)
        Me.IMG_ADD_SEG.Name = "IMG_ADD_SEG"
        Me.IMG_ADD_SEG.Size = New System.Drawing.Size(34, 33)
        Me.IMG_ADD_SEG.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IMG_ADD_SEG.TabIndex = 31
        Me.IMG_ADD_SEG.TabStop = False
        Me.TT.SetToolTip(Me.IMG_ADD_SEG, "Click To Add A New Record To The End Of The Table")
        '
        'IMG_INSERT_SEG
        '
        Me.IMG_INSERT_SEG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IMG_INSERT_SEG.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_INSERT_SEG.Image = CType(resources.GetObject("IMG_INSERT_SEG.Image"), System.Drawing.Image)
        Me.IMG_INSERT_SEG.Location = New System.Drawing.Point(40, 16)
        Me.IMG_INSERT_SEG.Name = "IMG_INSERT_SEG"
        Me.IMG_INSERT_SEG.Size = New System.Drawing.Size(34, 33)
        Me.IMG_INSERT_SEG.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IMG_INSERT_SEG.TabIndex = 32
        Me.IMG_INSERT_SEG.TabStop = False
        Me.TT.SetToolTip(Me.IMG_INSERT_SEG, "Click To Insert A Record Before The Current Record")
        '
        'IMG_DEL_SEG
        '
        Me.IMG_DEL_SEG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IMG_DEL_SEG.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_DEL_SEG.Image = CType(resources.GetObject("IMG_DEL_SEG.Image"), System.Drawing.Image)
        Me.IMG_DEL_SEG.Location = New System.Drawing.Point(72, 16)
        Me.IMG_DEL_SEG.Name = "IMG_DEL_SEG"
        Me.IMG_DEL_SEG.Size = New System.Drawing.Size(34, 33)
        Me.IMG_DEL_SEG.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IMG_DEL_SEG.TabIndex = 33
        Me.IMG_DEL_SEG.TabStop = False
        Me.TT.SetToolTip(Me.IMG_DEL_SEG, "Click To Delete The Current Record")
        '
        'IMG_MOVE_SEG
        '
        Me.IMG_MOVE_SEG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IMG_MOVE_SEG.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_MOVE_SEG.Image = CType(resources.GetObject("IMG_MOVE_SEG.Image"), System.Drawing.Image)
        Me.IMG_MOVE_SEG.Location = New System.Drawing.Point(112, 16)
        Me.IMG_MOVE_SEG.Name = "IMG_MOVE_SEG"
        Me.IMG_MOVE_SEG.Size = New System.Drawing.Size(34, 33)
        Me.IMG_MOVE_SEG.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IMG_MOVE_SEG.TabIndex = 34
        Me.IMG_MOVE_SEG.TabStop = False
        Me.TT.SetToolTip(Me.IMG_MOVE_SEG, "Click To Move A Record To A New Location")
        '
        'IMG_ADD_OUTLET
        '
        Me.IMG_ADD_OUTLET.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IMG_ADD_OUTLET.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_ADD_OUTLET.Image = CType(resources.GetObject("IMG_ADD_OUTLET.Image"), System.Drawing.Image)
        Me.IMG_ADD_OUTLET.Location = New System.Drawing.Point(8, 16)
        Me.IMG_ADD_OUTLET.Name = "IMG_ADD_OUTLET"
        Me.IMG_ADD_OUTLET.Size = New System.Drawing.Size(34, 33)
        Me.IMG_ADD_OUTLET.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IMG_ADD_OUTLET.TabIndex = 37
        Me.IMG_ADD_OUTLET.TabStop = False
        Me.TT.SetToolTip(Me.IMG_ADD_OUTLET, "Click To Add A New Record To The End Of The Table")
        '
        'IMG_INSERT_OUTLET
        '
        Me.IMG_INSERT_OUTLET.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IMG_INSERT_OUTLET.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_INSERT_OUTLET.Image = CType(resources.GetObject("IMG_INSERT_OUTLET.Image"), System.Drawing.Image)
        Me.IMG_INSERT_OUTLET.Location = New System.Drawing.Point(40, 16)
        Me.IMG_INSERT_OUTLET.Name = "IMG_INSERT_OUTLET"
        Me.IMG_INSERT_OUTLET.Size = New System.Drawing.Size(34, 33)
        Me.IMG_INSERT_OUTLET.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IMG_INSERT_OUTLET.TabIndex = 38
        Me.IMG_INSERT_OUTLET.TabStop = False
        Me.TT.SetToolTip(Me.IMG_INSERT_OUTLET, "Click To Insert A Record Before The Current Record")
        '
        'IMG_DEL_OUTLET
        '
        Me.IMG_DEL_OUTLET.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IMG_DEL_OUTLET.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_DEL_OUTLET.Image = CType(resources.GetObject("IMG_DEL_OUTLET.Image"), System.Drawing.Image)
        Me.IMG_DEL_OUTLET.Location = New System.Drawing.Point(72, 16)
        Me.IMG_DEL_OUTLET.Name = "IMG_DEL_OUTLET"
        Me.IMG_DEL_OUTLET.Size = New System.Drawing.Size(34, 33)
        Me.IMG_DEL_OUTLET.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IMG_DEL_OUTLET.TabIndex = 39
        Me.IMG_DEL_OUTLET.TabStop = False
        Me.TT.SetToolTip(Me.IMG_DEL_OUTLET, "Click To Delete The Current Record")
        '
        'IMG_MOVE_OUTLET
        '
        Me.IMG_MOVE_OUTLET.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IMG_MOVE_OUTLET.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_MOVE_OUTLET.Image = CType(resources.GetObject("IMG_MOVE_OUTLET.Image"), System.Drawing.Image)
        Me.IMG_MOVE_OUTLET.Location = New System.Drawing.Point(112, 16)
        Me.IMG_MOVE_OUTLET.Name = "IMG_MOVE_OUTLET"
        Me.IMG_MOVE_OUTLET.Size = New System.Drawing.Size(34, 33)
        Me.IMG_MOVE_OUTLET.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IMG_MOVE_OUTLET.TabIndex = 40
        Me.IMG_MOVE_OUTLET.TabStop = False
        Me.TT.SetToolTip(Me.IMG_MOVE_OUTLET, "Click To Move A Record To A New Location")
        '
        'IMG_COPY
        '
        Me.IMG_COPY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IMG_COPY.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_COPY.Image = CType(resources.GetObject("IMG_COPY.Image"), System.Drawing.Image)
        Me.IMG_COPY.Location = New System.Drawing.Point(8, 12)
        Me.IMG_COPY.Name = "IMG_COPY"
        Me.IMG_COPY.Size = New System.Drawing.Size(34, 33)
        Me.IMG_COPY.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IMG_COPY.TabIndex = 0
        Me.IMG_COPY.TabStop = False
        Me.TT.SetToolTip(Me.IMG_COPY, "Click To Copy The Contents To The Clipboard")
        '
        'LST_PLOT
        '
        Me.LST_PLOT.BackColor = System.Drawing.SystemColors.Window
        Me.LST_PLOT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_PLOT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_PLOT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_PLOT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_PLOT.Location = New System.Drawing.Point(396, 17)
        Me.LST_PLOT.Name = "LST_PLOT"
        Me.LST_PLOT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_PLOT.Size = New System.Drawing.Size(205, 22)
        Me.LST_PLOT.TabIndex = 11
        Me.TT.SetToolTip(Me.LST_PLOT, "Select An Item From The List")
        '
        'LST_PIPE
        '
        Me.LST_PIPE.BackColor = System.Drawing.SystemColors.Window
        Me.LST_PIPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_PIPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_PIPE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_PIPE.Location = New System.Drawing.Point(684, 17)
        Me.LST_PIPE.Name = "LST_PIPE"
        Me.LST_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_PIPE.Size = New System.Drawing.Size(205, 22)
        Me.LST_PIPE.TabIndex = 12
        Me.TT.SetToolTip(Me.LST_PIPE, "Select An Item From The List")
        '
        'CMD_PLOT_PAUSE
        '
        Me.CMD_PLOT_PAUSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PLOT_PAUSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PLOT_PAUSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PLOT_PAUSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PLOT_PAUSE.Location = New System.Drawing.Point(172, 16)
        Me.CMD_PLOT_PAUSE.Name = "CMD_PLOT_PAUSE"
        Me.CMD_PLOT_PAUSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PLOT_PAUSE.Size = New System.Drawing.Size(29, 25)
        Me.CMD_PLOT_PAUSE.TabIndex = 40
        Me.CMD_PLOT_PAUSE.TabStop = False
        Me.CMD_PLOT_PAUSE.Text = "| |"
        Me.TT.SetToolTip(Me.CMD_PLOT_PAUSE, "Click To Pause Or Stop")
        Me.CMD_PLOT_PAUSE.UseVisualStyleBackColor = False
        '
        'CMD_PLAY_BKWD
        '
        Me.CMD_PLAY_BKWD.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PLAY_BKWD.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PLAY_BKWD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PLAY_BKWD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PLAY_BKWD.Location = New System.Drawing.Point(114, 16)
        Me.CMD_PLAY_BKWD.Name = "CMD_PLAY_BKWD"
        Me.CMD_PLAY_BKWD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PLAY_BKWD.Size = New System.Drawing.Size(29, 25)
        Me.CMD_PLAY_BKWD.TabIndex = 41
        Me.CMD_PLAY_BKWD.TabStop = False
        Me.CMD_PLAY_BKWD.Text = "<"
        Me.TT.SetToolTip(Me.CMD_PLAY_BKWD, "Click To Play Reverse")
        Me.CMD_PLAY_BKWD.UseVisualStyleBackColor = False
        '
        'CMD_PLAY_FWD
        '
        Me.CMD_PLAY_FWD.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PLAY_FWD.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PLAY_FWD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PLAY_FWD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PLAY_FWD.Location = New System.Drawing.Point(230, 16)
        Me.CMD_PLAY_FWD.Name = "CMD_PLAY_FWD"
        Me.CMD_PLAY_FWD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PLAY_FWD.Size = New System.Drawing.Size(29, 25)
        Me.CMD_PLAY_FWD.TabIndex = 42
        Me.CMD_PLAY_FWD.TabStop = False
        Me.CMD_PLAY_FWD.Text = ">"
        Me.TT.SetToolTip(Me.CMD_PLAY_FWD, "Click To Play Forward")
        Me.CMD_PLAY_FWD.UseVisualStyleBackColor = False
        '
        'CMD_FAST_FWD
        '
        Me.CMD_FAST_FWD.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_FAST_FWD.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_FAST_FWD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_FAST_FWD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_FAST_FWD.Location = New System.Drawing.Point(259, 16)
        Me.CMD_FAST_FWD.Name = "CMD_FAST_FWD"
        Me.CMD_FAST_FWD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_FAST_FWD.Size = New System.Drawing.Size(29, 25)
        Me.CMD_FAST_FWD.TabIndex = 43
        Me.CMD_FAST_FWD.TabStop = False
        Me.CMD_FAST_FWD.Text = ">>"
        Me.TT.SetToolTip(Me.CMD_FAST_FWD, "Click To Play Fast Forward")
        Me.CMD_FAST_FWD.UseVisualStyleBackColor = False
        '
        'CMD_FAST_BKWD
        '
        Me.CMD_FAST_BKWD.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_FAST_BKWD.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_FAST_BKWD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_FAST_BKWD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_FAST_BKWD.Location = New System.Drawing.Point(85, 16)
        Me.CMD_FAST_BKWD.Name = "CMD_FAST_BKWD"
        Me.CMD_FAST_BKWD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_FAST_BKWD.Size = New System.Drawing.Size(29, 25)
        Me.CMD_FAST_BKWD.TabIndex = 44
        Me.CMD_FAST_BKWD.TabStop = False
        Me.CMD_FAST_BKWD.Text = "<<"
        Me.TT.SetToolTip(Me.CMD_FAST_BKWD, "Click To Play Fast Reverse")
        Me.CMD_FAST_BKWD.UseVisualStyleBackColor = False
        '
        'CMD_PLOT_FIRST
        '
        Me.CMD_PLOT_FIRST.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PLOT_FIRST.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PLOT_FIRST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PLOT_FIRST.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PLOT_FIRST.Location = New System.Drawing.Point(56, 16)
        Me.CMD_PLOT_FIRST.Name = "CMD_PLOT_FIRST"
        Me.CMD_PLOT_FIRST.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PLOT_FIRST.Size = New System.Drawing.Size(29, 25)
        Me.CMD_PLOT_FIRST.TabIndex = 45
        Me.CMD_PLOT_FIRST.TabStop = False
        Me.CMD_PLOT_FIRST.Text = "|<"
        Me.TT.SetToolTip(Me.CMD_PLOT_FIRST, "Click To Go To First Time Step")
        Me.CMD_PLOT_FIRST.UseVisualStyleBackColor = False
        '
        'CMD_END
        '
        Me.CMD_END.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_END.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_END.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_END.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_END.Location = New System.Drawing.Point(288, 16)
        Me.CMD_END.Name = "CMD_END"
        Me.CMD_END.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_END.Size = New System.Drawing.Size(29, 25)
        Me.CMD_END.TabIndex = 46
        Me.CMD_END.TabStop = False
        Me.CMD_END.Text = ">|"
        Me.TT.SetToolTip(Me.CMD_END, "Click To Go To Last Time Step")
        Me.CMD_END.UseVisualStyleBackColor = False
        '
        'CMD_1STEP_BACK
        '
        Me.CMD_1STEP_BACK.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_1STEP_BACK.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_1STEP_BACK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_1STEP_BACK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_1STEP_BACK.Location = New System.Drawing.Point(143, 16)
        Me.CMD_1STEP_BACK.Name = "CMD_1STEP_BACK"
        Me.CMD_1STEP_BACK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_1STEP_BACK.Size = New System.Drawing.Size(29, 25)
        Me.CMD_1STEP_BACK.TabIndex = 47
        Me.CMD_1STEP_BACK.TabStop = False
        Me.CMD_1STEP_BACK.Text = "<1"
        Me.TT.SetToolTip(Me.CMD_1STEP_BACK, "Click To Play 1 Step Reverse")
        Me.CMD_1STEP_BACK.UseVisualStyleBackColor = False
        '
        'CMD_1STEP_FWD
        '
        Me.CMD_1STEP_FWD.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_1STEP_FWD.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_1STEP_FWD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_1STEP_FWD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_1STEP_FWD.Location = New System.Drawing.Point(201, 16)
        Me.CMD_1STEP_FWD.Name = "CMD_1STEP_FWD"
        Me.CMD_1STEP_FWD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_1STEP_FWD.Size = New System.Drawing.Size(29, 25)
        Me.CMD_1STEP_FWD.TabIndex = 48
        Me.CMD_1STEP_FWD.TabStop = False
        Me.CMD_1STEP_FWD.Text = "1>"
        Me.TT.SetToolTip(Me.CMD_1STEP_FWD, "Click To Play 1 Step Forward")
        Me.CMD_1STEP_FWD.UseVisualStyleBackColor = False
        '
        'CMD_CLEAR
        '
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(372, 452)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(178, 25)
        Me.CMD_CLEAR.TabIndex = 3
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 480)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(178, 25)
        Me.CMD_CANCEL.TabIndex = 6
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
        Me.CMD_NOTE.Location = New System.Drawing.Point(736, 452)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(177, 25)
        Me.CMD_NOTE.TabIndex = 5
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
        Me.CMD_OPEN.Location = New System.Drawing.Point(190, 480)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(178, 25)
        Me.CMD_OPEN.TabIndex = 7
        Me.CMD_OPEN.Text = "&Open"
        Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
        Me.CMD_OPEN.UseVisualStyleBackColor = False
        '
        'CMD_BCOND
        '
        Me.CMD_BCOND.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BCOND.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BCOND.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BCOND.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BCOND.Location = New System.Drawing.Point(190, 452)
        Me.CMD_BCOND.Name = "CMD_BCOND"
        Me.CMD_BCOND.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BCOND.Size = New System.Drawing.Size(178, 25)
        Me.CMD_BCOND.TabIndex = 2
        Me.CMD_BCOND.Text = "&Base Conditions"
        Me.TT.SetToolTip(Me.CMD_BCOND, "Click To Display The Base Conditions")
        Me.CMD_BCOND.UseVisualStyleBackColor = False
        '
        'CMD_PRINT
        '
        Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PRINT.Location = New System.Drawing.Point(554, 480)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(178, 25)
        Me.CMD_PRINT.TabIndex = 9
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(372, 480)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(178, 25)
        Me.CMD_SAVE.TabIndex = 8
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(736, 480)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(148, 25)
        Me.CMD_CLOSE.TabIndex = 10
        Me.CMD_CLOSE.Text = "&Close"
        Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        '
        'EDIT_LST_SEG
        '
        Me.EDIT_LST_SEG.BackColor = System.Drawing.SystemColors.Window
        Me.EDIT_LST_SEG.Cursor = System.Windows.Forms.Cursors.Default
        Me.EDIT_LST_SEG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EDIT_LST_SEG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EDIT_LST_SEG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EDIT_LST_SEG.Location = New System.Drawing.Point(369, 111)
        Me.EDIT_LST_SEG.Name = "EDIT_LST_SEG"
        Me.EDIT_LST_SEG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EDIT_LST_SEG.Size = New System.Drawing.Size(85, 22)
        Me.EDIT_LST_SEG.TabIndex = 2
        Me.EDIT_LST_SEG.TabStop = False
        Me.TT.SetToolTip(Me.EDIT_LST_SEG, "Select An Item From The List")
        Me.EDIT_LST_SEG.Visible = False
        '
        'EDIT_DAT_SEG
        '
        Me.EDIT_DAT_SEG.AcceptsReturn = True
        Me.EDIT_DAT_SEG.BackColor = System.Drawing.SystemColors.Window
        Me.EDIT_DAT_SEG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EDIT_DAT_SEG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EDIT_DAT_SEG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EDIT_DAT_SEG.Location = New System.Drawing.Point(281, 111)
        Me.EDIT_DAT_SEG.MaxLength = 0
        Me.EDIT_DAT_SEG.Multiline = True
        Me.EDIT_DAT_SEG.Name = "EDIT_DAT_SEG"
        Me.EDIT_DAT_SEG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EDIT_DAT_SEG.Size = New System.Drawing.Size(85, 22)
        Me.EDIT_DAT_SEG.TabIndex = 1
        Me.EDIT_DAT_SEG.TabStop = False
        Me.EDIT_DAT_SEG.Text = "Text1"
        Me.TT.SetToolTip(Me.EDIT_DAT_SEG, "Type A Value")
        Me.EDIT_DAT_SEG.Visible = False
        '
        'EDIT_LST_OUTLET
        '
        Me.EDIT_LST_OUTLET.BackColor = System.Drawing.SystemColors.Window
        Me.EDIT_LST_OUTLET.Cursor = System.Windows.Forms.Cursors.Default
        Me.EDIT_LST_OUTLET.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EDIT_LST_OUTLET.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EDIT_LST_OUTLET.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EDIT_LST_OUTLET.Location = New System.Drawing.Point(160, 111)
        Me.EDIT_LST_OUTLET.Name = "EDIT_LST_OUTLET"
        Me.EDIT_LST_OUTLET.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EDIT_LST_OUTLET.Size = New System.Drawing.Size(85, 22)
        Me.EDIT_LST_OUTLET.TabIndex = 2
        Me.EDIT_LST_OUTLET.TabStop = False
        Me.TT.SetToolTip(Me.EDIT_LST_OUTLET, "Select An Item From The List")
        Me.EDIT_LST_OUTLET.Visible = False
        '
        'EDIT_DAT_OUTLET
        '
        Me.EDIT_DAT_OUTLET.AcceptsReturn = True
        Me.EDIT_DAT_OUTLET.BackColor = System.Drawing.SystemColors.Window
        Me.EDIT_DAT_OUTLET.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EDIT_DAT_OUTLET.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EDIT_DAT_OUTLET.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EDIT_DAT_OUTLET.Location = New System.Drawing.Point(72, 111)
        Me.EDIT_DAT_OUTLET.MaxLength = 0
        Me.EDIT_DAT_OUTLET.Multiline = True
        Me.EDIT_DAT_OUTLET.Name = "EDIT_DAT_OUTLET"
        Me.EDIT_DAT_OUTLET.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EDIT_DAT_OUTLET.Size = New System.Drawing.Size(85, 22)
        Me.EDIT_DAT_OUTLET.TabIndex = 1
        Me.EDIT_DAT_OUTLET.TabStop = False
        Me.EDIT_DAT_OUTLET.Text = "Text1"
        Me.TT.SetToolTip(Me.EDIT_DAT_OUTLET, "Type A Value")
        Me.EDIT_DAT_OUTLET.Visible = False
        '
        'TB
        '
        Me.TB.Controls.Add(Me.TB_DATA)
        Me.TB.Controls.Add(Me.TB_CALCULATED)
        Me.TB.Controls.Add(Me.TB_PLOTTED)
        Me.TB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB.ItemSize = New System.Drawing.Size(42, 18)
        Me.TB.Location = New System.Drawing.Point(8, 4)
        Me.TB.Name = "TB"
        Me.TB.SelectedIndex = 0
        Me.TB.Size = New System.Drawing.Size(905, 441)
        Me.TB.TabIndex = 0
        Me.TT.SetToolTip(Me.TB, "Click To Display The Associated Data")
        '
        'TB_DATA
        '
        Me.TB_DATA.Controls.Add(Me.FRM_OTHER)
        Me.TB_DATA.Controls.Add(Me.FRM_SEGMENT)
        Me.TB_DATA.Controls.Add(Me.FRM_OUTLET)
        Me.TB_DATA.Location = New System.Drawing.Point(4, 22)
        Me.TB_DATA.Name = "TB_DATA"
        Me.TB_DATA.Size = New System.Drawing.Size(897, 415)
        Me.TB_DATA.TabIndex = 0
        Me.TB_DATA.Text = "Data Values"
        '
        'FRM_OTHER
        '
        Me.FRM_OTHER.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_OTHER.Controls.Add(Me.DAT_LST_TIME_MAX)
        Me.FRM_OTHER.Controls.Add(Me.DAT_STATUS)
        Me.FRM_OTHER.Controls.Add(Me.CMD_CALC_CANCEL)
        Me.FRM_OTHER.Controls.Add(Me.CK_END)
        Me.FRM_OTHER.Controls.Add(Me.DAT_LST_TIME_INCR)
        Me.FRM_OTHER.Controls.Add(Me.DAT_TIME)
        Me.FRM_OTHER.Controls.Add(Me.UNIT_LST_TEMP)
        Me.FRM_OTHER.Controls.Add(Me.DAT_TEMP)
        Me.FRM_OTHER.Controls.Add(Me.DAT_PIN)
        Me.FRM_OTHER.Controls.Add(Me.UNIT_LST_PIN)
        Me.FRM_OTHER.Controls.Add(Me.LBL_TIME_MAX)
        Me.FRM_OTHER.Controls.Add(Me.LBL_CALC_SET)
        Me.FRM_OTHER.Controls.Add(Me.LBL_TIME_INCR)
        Me.FRM_OTHER.Controls.Add(Me.UNITS_TIME)
        Me.FRM_OTHER.Controls.Add(Me.LBL_TIME_DUR)
        Me.FRM_OTHER.Controls.Add(Me.LBL_TEMP)
        Me.FRM_OTHER.Controls.Add(Me.LBL_PIN)
        Me.FRM_OTHER.Controls.Add(Me.LBL_OCOND)
        Me.FRM_OTHER.Controls.Add(Me.ShapeContainer1)
        Me.FRM_OTHER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_OTHER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_OTHER.Location = New System.Drawing.Point(12, 236)
        Me.FRM_OTHER.Name = "FRM_OTHER"
        Me.FRM_OTHER.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_OTHER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_OTHER.Size = New System.Drawing.Size(581, 189)
        Me.FRM_OTHER.TabIndex = 1
        Me.FRM_OTHER.TabStop = False
        Me.FRM_OTHER.Text = "Other Data..."
        '
        'LBL_TIME_MAX
        '
        Me.LBL_TIME_MAX.AutoSize = True
        Me.LBL_TIME_MAX.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TIME_MAX.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TIME_MAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TIME_MAX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TIME_MAX.Location = New System.Drawing.Point(316, 88)
        Me.LBL_TIME_MAX.Name = "LBL_TIME_MAX"
        Me.LBL_TIME_MAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TIME_MAX.Size = New System.Drawing.Size(104, 14)
        Me.LBL_TIME_MAX.TabIndex = 15
        Me.LBL_TIME_MAX.Text = "Maximum Time Step:"
        '
        'LBL_CALC_SET
        '
        Me.LBL_CALC_SET.AutoSize = True
        Me.LBL_CALC_SET.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC_SET.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC_SET.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC_SET.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC_SET.Location = New System.Drawing.Point(308, 20)
        Me.LBL_CALC_SET.Name = "LBL_CALC_SET"
        Me.LBL_CALC_SET.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC_SET.Size = New System.Drawing.Size(110, 14)
        Me.LBL_CALC_SET.TabIndex = 9
        Me.LBL_CALC_SET.Text = "Calculation Settings..."
        '
        'LBL_TIME_INCR
        '
        Me.LBL_TIME_INCR.AutoSize = True
        Me.LBL_TIME_INCR.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TIME_INCR.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TIME_INCR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TIME_INCR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TIME_INCR.Location = New System.Drawing.Point(316, 64)
        Me.LBL_TIME_INCR.Name = "LBL_TIME_INCR"
        Me.LBL_TIME_INCR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TIME_INCR.Size = New System.Drawing.Size(145, 14)
        Me.LBL_TIME_INCR.TabIndex = 13
        Me.LBL_TIME_INCR.Text = "Time Step Display Increment:"
        '
        'UNITS_TIME
        '
        Me.UNITS_TIME.AutoSize = True
        Me.UNITS_TIME.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_TIME.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_TIME.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_TIME.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_TIME.Location = New System.Drawing.Point(492, 40)
        Me.UNITS_TIME.Name = "UNITS_TIME"
        Me.UNITS_TIME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_TIME.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_TIME.TabIndex = 12
        Me.UNITS_TIME.Text = "UNITS"
        '
        'LBL_TIME_DUR
        '
        Me.LBL_TIME_DUR.AutoSize = True
        Me.LBL_TIME_DUR.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TIME_DUR.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TIME_DUR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TIME_DUR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TIME_DUR.Location = New System.Drawing.Point(316, 40)
        Me.LBL_TIME_DUR.Name = "LBL_TIME_DUR"
        Me.LBL_TIME_DUR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TIME_DUR.Size = New System.Drawing.Size(75, 14)
        Me.LBL_TIME_DUR.TabIndex = 10
        Me.LBL_TIME_DUR.Text = "Time Duration:"
        '
        'LBL_TEMP
        '
        Me.LBL_TEMP.AutoSize = True
        Me.LBL_TEMP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TEMP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TEMP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TEMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TEMP.Location = New System.Drawing.Point(24, 64)
        Me.LBL_TEMP.Name = "LBL_TEMP"
        Me.LBL_TEMP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TEMP.Size = New System.Drawing.Size(70, 14)
        Me.LBL_TEMP.TabIndex = 6
        Me.LBL_TEMP.Text = "Temperature:"
        '
        'LBL_PIN
        '
        Me.LBL_PIN.AutoSize = True
        Me.LBL_PIN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PIN.Location = New System.Drawing.Point(24, 40)
        Me.LBL_PIN.Name = "LBL_PIN"
        Me.LBL_PIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PIN.Size = New System.Drawing.Size(76, 14)
        Me.LBL_PIN.TabIndex = 3
        Me.LBL_PIN.Text = "Inlet Pressure:"
        '
        'LBL_OCOND
        '
        Me.LBL_OCOND.AutoSize = True
        Me.LBL_OCOND.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OCOND.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OCOND.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OCOND.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OCOND.Location = New System.Drawing.Point(16, 20)
        Me.LBL_OCOND.Name = "LBL_OCOND"
        Me.LBL_OCOND.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OCOND.Size = New System.Drawing.Size(116, 14)
        Me.LBL_OCOND.TabIndex = 2
        Me.LBL_OCOND.Text = "Operating Conditions..."
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._ln_0, Me._ln_3})
        Me.ShapeContainer1.Size = New System.Drawing.Size(581, 176)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        '_ln_0
        '
        Me._ln_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._ln_0.Enabled = False
        Me._ln_0.Name = "_ln_0"
        Me._ln_0.X1 = 12
        Me._ln_0.X2 = 294
        Me._ln_0.Y1 = 79
        Me._ln_0.Y2 = 79
        '
        '_ln_3
        '
        Me._ln_3.BorderColor = System.Drawing.SystemColors.WindowText
        Me._ln_3.Enabled = False
        Me._ln_3.Name = "_ln_3"
        Me._ln_3.X1 = 300
        Me._ln_3.X2 = 300
        Me._ln_3.Y1 = 7
        Me._ln_3.Y2 = 155
        '
        'FRM_SEGMENT
        '
        Me.FRM_SEGMENT.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_SEGMENT.Controls.Add(Me.EDIT_LST_SEG)
        Me.FRM_SEGMENT.Controls.Add(Me.EDIT_DAT_SEG)
        Me.FRM_SEGMENT.Controls.Add(Me.GRD_SEG)
        Me.FRM_SEGMENT.Controls.Add(Me.IMG_ADD_SEG)
        Me.FRM_SEGMENT.Controls.Add(Me.IMG_INSERT_SEG)
        Me.FRM_SEGMENT.Controls.Add(Me.IMG_DEL_SEG)
        Me.FRM_SEGMENT.Controls.Add(Me.IMG_MOVE_SEG)
        Me.FRM_SEGMENT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_SEGMENT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_SEGMENT.Location = New System.Drawing.Point(12, 24)
        Me.FRM_SEGMENT.Name = "FRM_SEGMENT"
        Me.FRM_SEGMENT.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_SEGMENT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_SEGMENT.Size = New System.Drawing.Size(877, 209)
        Me.FRM_SEGMENT.TabIndex = 0
        Me.FRM_SEGMENT.TabStop = False
        Me.FRM_SEGMENT.Text = "Segment Data..."
        '
        'GRD_SEG
        '
        Me.GRD_SEG.AllowUserToAddRows = False
        Me.GRD_SEG.AllowUserToDeleteRows = False
        Me.GRD_SEG.AllowUserToResizeColumns = False
        Me.GRD_SEG.AllowUserToResizeRows = False
        Me.GRD_SEG.BackgroundColor = System.Drawing.SystemColors.Window
        Me.GRD_SEG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GRD_SEG.ColumnHeadersHeight = 22
        Me.GRD_SEG.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GRD_SEG.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GRD_SEG.Location = New System.Drawing.Point(8, 52)
        Me.GRD_SEG.MultiSelect = False
        Me.GRD_SEG.Name = "GRD_SEG"
        Me.GRD_SEG.RowHeadersVisible = False
        Me.GRD_SEG.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.GRD_SEG.Size = New System.Drawing.Size(861, 145)
        Me.GRD_SEG.TabIndex = 0
        '
        'FRM_OUTLET
        '
        Me.FRM_OUTLET.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_OUTLET.Controls.Add(Me.EDIT_LST_OUTLET)
        Me.FRM_OUTLET.Controls.Add(Me.EDIT_DAT_OUTLET)
        Me.FRM_OUTLET.Controls.Add(Me.GRD_OUTLET)
        Me.FRM_OUTLET.Controls.Add(Me.IMG_ADD_OUTLET)
        Me.FRM_OUTLET.Controls.Add(Me.IMG_INSERT_OUTLET)
        Me.FRM_OUTLET.Controls.Add(Me.IMG_DEL_OUTLET)
        Me.FRM_OUTLET.Controls.Add(Me.IMG_MOVE_OUTLET)
        Me.FRM_OUTLET.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_OUTLET.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_OUTLET.Location = New System.Drawing.Point(596, 236)
        Me.FRM_OUTLET.Name = "FRM_OUTLET"
        Me.FRM_OUTLET.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_OUTLET.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_OUTLET.Size = New System.Drawing.Size(293, 189)
        Me.FRM_OUTLET.TabIndex = 2
        Me.FRM_OUTLET.TabStop = False
        Me.FRM_OUTLET.Text = "Outlet Flow Profile..."
        '
        'GRD_OUTLET
        '
        Me.GRD_OUTLET.AllowUserToAddRows = False
        Me.GRD_OUTLET.AllowUserToDeleteRows = False
        Me.GRD_OUTLET.AllowUserToResizeColumns = False
        Me.GRD_OUTLET.AllowUserToResizeRows = False
        Me.GRD_OUTLET.BackgroundColor = System.Drawing.SystemColors.Window
        Me.GRD_OUTLET.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GRD_OUTLET.ColumnHeadersHeight = 22
        Me.GRD_OUTLET.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GRD_OUTLET.Location = New System.Drawing.Point(8, 56)
        Me.GRD_OUTLET.MultiSelect = False
        Me.GRD_OUTLET.Name = "GRD_OUTLET"
        Me.GRD_OUTLET.RowHeadersVisible = False
        Me.GRD_OUTLET.Size = New System.Drawing.Size(289, 117)
        Me.GRD_OUTLET.TabIndex = 0
        '
        'TB_CALCULATED
        '
        Me.TB_CALCULATED.Controls.Add(Me.RTXT)
        Me.TB_CALCULATED.Location = New System.Drawing.Point(4, 22)
        Me.TB_CALCULATED.Name = "TB_CALCULATED"
        Me.TB_CALCULATED.Size = New System.Drawing.Size(897, 415)
        Me.TB_CALCULATED.TabIndex = 1
        Me.TB_CALCULATED.Text = "Calculated Values"
        '
        'RTXT
        '
        Me.RTXT.BackColor = System.Drawing.SystemColors.Window
        Me.RTXT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTXT.Location = New System.Drawing.Point(0, 3)
        Me.RTXT.Name = "RTXT"
        Me.RTXT.ReadOnly = True
        Me.RTXT.Size = New System.Drawing.Size(894, 409)
        Me.RTXT.TabIndex = 10
        Me.RTXT.TabStop = False
        Me.RTXT.Text = ""
        '
        'TB_PLOTTED
        '
        Me.TB_PLOTTED.Controls.Add(Me.IMG_COPY)
        Me.TB_PLOTTED.Controls.Add(Me.LST_LBL_PLOT)
        Me.TB_PLOTTED.Controls.Add(Me.LST_LBL_PIPE)
        Me.TB_PLOTTED.Controls.Add(Me.PICT_0)
        Me.TB_PLOTTED.Controls.Add(Me.LST_PLOT)
        Me.TB_PLOTTED.Controls.Add(Me.LST_PIPE)
        Me.TB_PLOTTED.Controls.Add(Me.CMD_PLOT_PAUSE)
        Me.TB_PLOTTED.Controls.Add(Me.CMD_PLAY_BKWD)
        Me.TB_PLOTTED.Controls.Add(Me.CMD_PLAY_FWD)
        Me.TB_PLOTTED.Controls.Add(Me.CMD_FAST_FWD)
        Me.TB_PLOTTED.Controls.Add(Me.CMD_FAST_BKWD)
        Me.TB_PLOTTED.Controls.Add(Me.CMD_PLOT_FIRST)
        Me.TB_PLOTTED.Controls.Add(Me.CMD_END)
        Me.TB_PLOTTED.Controls.Add(Me.CMD_1STEP_BACK)
        Me.TB_PLOTTED.Controls.Add(Me.CMD_1STEP_FWD)
        Me.TB_PLOTTED.Location = New System.Drawing.Point(4, 22)
        Me.TB_PLOTTED.Name = "TB_PLOTTED"
        Me.TB_PLOTTED.Size = New System.Drawing.Size(897, 415)
        Me.TB_PLOTTED.TabIndex = 2
        Me.TB_PLOTTED.Text = "Plotted Results"
        '
        'LST_LBL_PLOT
        '
        Me.LST_LBL_PLOT.AutoSize = True
        Me.LST_LBL_PLOT.BackColor = System.Drawing.Color.Transparent
        Me.LST_LBL_PLOT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_LBL_PLOT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_LBL_PLOT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LST_LBL_PLOT.Location = New System.Drawing.Point(332, 21)
        Me.LST_LBL_PLOT.Name = "LST_LBL_PLOT"
        Me.LST_LBL_PLOT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_LBL_PLOT.Size = New System.Drawing.Size(54, 14)
        Me.LST_LBL_PLOT.TabIndex = 38
        Me.LST_LBL_PLOT.Text = "Plot Style:"
        '
        'LST_LBL_PIPE
        '
        Me.LST_LBL_PIPE.AutoSize = True
        Me.LST_LBL_PIPE.BackColor = System.Drawing.Color.Transparent
        Me.LST_LBL_PIPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_LBL_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_LBL_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LST_LBL_PIPE.Location = New System.Drawing.Point(616, 21)
        Me.LST_LBL_PIPE.Name = "LST_LBL_PIPE"
        Me.LST_LBL_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_LBL_PIPE.Size = New System.Drawing.Size(58, 14)
        Me.LST_LBL_PIPE.TabIndex = 39
        Me.LST_LBL_PIPE.Text = "Pipe/Node:"
        '
        'PICT_0
        '
        Me.PICT_0.BackColor = System.Drawing.Color.White
        Me.PICT_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PICT_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.PICT_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PICT_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PICT_0.Location = New System.Drawing.Point(8, 52)
        Me.PICT_0.Name = "PICT_0"
        Me.PICT_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PICT_0.Size = New System.Drawing.Size(881, 353)
        Me.PICT_0.TabIndex = 37
        Me.PICT_0.TabStop = False
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(888, 480)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 11
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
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
        'CalcPipeTran
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(921, 524)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.TB)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.CMD_BCOND)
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
        Me.Name = "CalcPipeTran"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Pipe Transient Flow..."
        CType(Me.IMG_ADD_SEG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_INSERT_SEG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_DEL_SEG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_MOVE_SEG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_ADD_OUTLET, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_INSERT_OUTLET, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_DEL_OUTLET, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_MOVE_OUTLET, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_COPY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TB.ResumeLayout(False)
        Me.TB_DATA.ResumeLayout(False)
        Me.FRM_OTHER.ResumeLayout(False)
        Me.FRM_OTHER.PerformLayout()
        Me.FRM_SEGMENT.ResumeLayout(False)
        Me.FRM_SEGMENT.PerformLayout()
        CType(Me.GRD_SEG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FRM_OUTLET.ResumeLayout(False)
        Me.FRM_OUTLET.PerformLayout()
        CType(Me.GRD_OUTLET, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TB_CALCULATED.ResumeLayout(False)
        Me.TB_PLOTTED.ResumeLayout(False)
        Me.TB_PLOTTED.PerformLayout()
        CType(Me.PICT_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
