Partial Class CalcAnode
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcAnode))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_SEL_ANODE = New System.Windows.Forms.Button()
        Me.DAT_SPACE = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_LUS3 = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_EUS2 = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_TIMEUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_DUS2 = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_LUS2 = New System.Windows.Forms.ComboBox()
        Me.DAT_LANODE = New System.Windows.Forms.TextBox()
        Me.DAT_UFACT = New System.Windows.Forms.TextBox()
        Me.DAT_LST_NANODE = New System.Windows.Forms.ComboBox()
        Me.DAT_LIFE = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_WTUS = New System.Windows.Forms.ComboBox()
        Me.DAT_DANODE = New System.Windows.Forms.TextBox()
        Me.LST_TYPE = New System.Windows.Forms.ComboBox()
        Me.DAT_WEIGHT = New System.Windows.Forms.TextBox()
        Me.CALC_LBL_UFACT = New System.Windows.Forms.Label()
        Me.CALC_LBL_NANODE = New System.Windows.Forms.Label()
        Me.UNIT_LST_IUS2 = New System.Windows.Forms.ComboBox()
        Me.DAT_IREQ = New System.Windows.Forms.TextBox()
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.LST_ORIENT = New System.Windows.Forms.ComboBox()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.DAT_LST_OD = New System.Windows.Forms.ComboBox()
        Me.CMD_PIPE_INFO = New System.Windows.Forms.Button()
        Me.CMD_SEL_PIPE = New System.Windows.Forms.Button()
        Me.UNIT_LST_EUS1 = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_LUS1 = New System.Windows.Forms.ComboBox()
        Me.DAT_COAT = New System.Windows.Forms.TextBox()
        Me.DAT_LPIPE = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_DUS1 = New System.Windows.Forms.ComboBox()
        Me.CALC_LBL_LPIPE = New System.Windows.Forms.Label()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.UNIT_LST_IUS1 = New System.Windows.Forms.ComboBox()
        Me.DAT_ISOIL = New System.Windows.Forms.TextBox()
        Me.DAT_RSOIL = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_RUS = New System.Windows.Forms.ComboBox()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.CALC_LBL_LIFE = New System.Windows.Forms.Label()
        Me.CMD_ANO_INFO = New System.Windows.Forms.Button()
        Me.DAT_IOUT = New System.Windows.Forms.TextBox()
        Me.CMD_SEL_RSOIL = New System.Windows.Forms.Button()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.LBL_SPACE = New System.Windows.Forms.Label()
        Me.LBL_LANODE = New System.Windows.Forms.Label()
        Me.LBL_DANODE = New System.Windows.Forms.Label()
        Me.LBL_TYPE = New System.Windows.Forms.Label()
        Me.LBL_WT = New System.Windows.Forms.Label()
        Me.LBL_COAT = New System.Windows.Forms.Label()
        Me.LBL_ODPIPE = New System.Windows.Forms.Label()
        Me.LBL_ISOIL = New System.Windows.Forms.Label()
        Me.LBL_RSOIL = New System.Windows.Forms.Label()
        Me.FRM_ANODE = New System.Windows.Forms.GroupBox()
        Me.FRM_CALC = New System.Windows.Forms.GroupBox()
        Me.UNITS_I = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LBL_IREQ = New System.Windows.Forms.Label()
        Me.FRM_ORIENT = New System.Windows.Forms.GroupBox()
        Me.FRM_PIPE = New System.Windows.Forms.GroupBox()
        Me.FRM_SOIL = New System.Windows.Forms.GroupBox()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRM_ANODE.SuspendLayout()
        Me.FRM_CALC.SuspendLayout()
        Me.FRM_ORIENT.SuspendLayout()
        Me.FRM_PIPE.SuspendLayout()
        Me.FRM_SOIL.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_SEL_ANODE
        '
        Me.CMD_SEL_ANODE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_ANODE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_ANODE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_ANODE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_ANODE.Location = New System.Drawing.Point(125, 20)
        Me.CMD_SEL_ANODE.Name = "CMD_SEL_ANODE"
        Me.CMD_SEL_ANODE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_ANODE.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_ANODE.TabIndex = 1
        Me.CMD_SEL_ANODE.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_ANODE, "Click To Display A Selection Screen")
        Me.CMD_SEL_ANODE.UseVisualStyleBackColor = False
        '
        'DAT_SPACE
        '
        Me.DAT_SPACE.AcceptsReturn = True
        Me.DAT_SPACE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_SPACE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SPACE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SPACE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SPACE.Location = New System.Drawing.Point(520, 92)
        Me.DAT_SPACE.MaxLength = 0
        Me.DAT_SPACE.Multiline = True
        Me.DAT_SPACE.Name = "DAT_SPACE"
        Me.DAT_SPACE.ReadOnly = True
        Me.DAT_SPACE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SPACE.Size = New System.Drawing.Size(93, 22)
        Me.DAT_SPACE.TabIndex = 22
        Me.TT.SetToolTip(Me.DAT_SPACE, "Type A Value")
        '
        'UNIT_LST_LUS3
        '
        Me.UNIT_LST_LUS3.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_LUS3.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_LUS3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_LUS3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_LUS3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_LUS3.Location = New System.Drawing.Point(616, 92)
        Me.UNIT_LST_LUS3.Name = "UNIT_LST_LUS3"
        Me.UNIT_LST_LUS3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_LUS3.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_LUS3.Sorted = True
        Me.UNIT_LST_LUS3.TabIndex = 23
        Me.TT.SetToolTip(Me.UNIT_LST_LUS3, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_EUS2
        '
        Me.UNIT_LST_EUS2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_EUS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_EUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_EUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_EUS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_EUS2.Location = New System.Drawing.Point(616, 68)
        Me.UNIT_LST_EUS2.Name = "UNIT_LST_EUS2"
        Me.UNIT_LST_EUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_EUS2.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_EUS2.Sorted = True
        Me.UNIT_LST_EUS2.TabIndex = 20
        Me.TT.SetToolTip(Me.UNIT_LST_EUS2, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_TIMEUS
        '
        Me.UNIT_LST_TIMEUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TIMEUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TIMEUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TIMEUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TIMEUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TIMEUS.Location = New System.Drawing.Point(616, 44)
        Me.UNIT_LST_TIMEUS.Name = "UNIT_LST_TIMEUS"
        Me.UNIT_LST_TIMEUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TIMEUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_TIMEUS.Sorted = True
        Me.UNIT_LST_TIMEUS.TabIndex = 17
        Me.TT.SetToolTip(Me.UNIT_LST_TIMEUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_DUS2
        '
        Me.UNIT_LST_DUS2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DUS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DUS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DUS2.Location = New System.Drawing.Point(236, 68)
        Me.UNIT_LST_DUS2.Name = "UNIT_LST_DUS2"
        Me.UNIT_LST_DUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DUS2.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_DUS2.Sorted = True
        Me.UNIT_LST_DUS2.TabIndex = 9
        Me.TT.SetToolTip(Me.UNIT_LST_DUS2, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_LUS2
        '
        Me.UNIT_LST_LUS2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_LUS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_LUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_LUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_LUS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_LUS2.Location = New System.Drawing.Point(236, 92)
        Me.UNIT_LST_LUS2.Name = "UNIT_LST_LUS2"
        Me.UNIT_LST_LUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_LUS2.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_LUS2.Sorted = True
        Me.UNIT_LST_LUS2.TabIndex = 12
        Me.TT.SetToolTip(Me.UNIT_LST_LUS2, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_LANODE
        '
        Me.DAT_LANODE.AcceptsReturn = True
        Me.DAT_LANODE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LANODE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_LANODE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LANODE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LANODE.Location = New System.Drawing.Point(140, 92)
        Me.DAT_LANODE.MaxLength = 0
        Me.DAT_LANODE.Multiline = True
        Me.DAT_LANODE.Name = "DAT_LANODE"
        Me.DAT_LANODE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LANODE.Size = New System.Drawing.Size(93, 22)
        Me.DAT_LANODE.TabIndex = 11
        Me.DAT_LANODE.Text = " "
        Me.TT.SetToolTip(Me.DAT_LANODE, "Type A Value")
        '
        'DAT_UFACT
        '
        Me.DAT_UFACT.AcceptsReturn = True
        Me.DAT_UFACT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_UFACT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_UFACT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_UFACT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_UFACT.Location = New System.Drawing.Point(520, 68)
        Me.DAT_UFACT.MaxLength = 0
        Me.DAT_UFACT.Multiline = True
        Me.DAT_UFACT.Name = "DAT_UFACT"
        Me.DAT_UFACT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_UFACT.Size = New System.Drawing.Size(93, 22)
        Me.DAT_UFACT.TabIndex = 19
        Me.DAT_UFACT.Text = " "
        Me.TT.SetToolTip(Me.DAT_UFACT, "Type A Value")
        '
        'DAT_LST_NANODE
        '
        Me.DAT_LST_NANODE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_NANODE.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_NANODE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_NANODE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_NANODE.Location = New System.Drawing.Point(520, 20)
        Me.DAT_LST_NANODE.Name = "DAT_LST_NANODE"
        Me.DAT_LST_NANODE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_NANODE.Size = New System.Drawing.Size(93, 22)
        Me.DAT_LST_NANODE.TabIndex = 14
        Me.DAT_LST_NANODE.Text = "DAT_LST_NANODE"
        Me.TT.SetToolTip(Me.DAT_LST_NANODE, "Type A Value Or Select An Item From The List")
        '
        'DAT_LIFE
        '
        Me.DAT_LIFE.AcceptsReturn = True
        Me.DAT_LIFE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LIFE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_LIFE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LIFE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LIFE.Location = New System.Drawing.Point(520, 44)
        Me.DAT_LIFE.MaxLength = 0
        Me.DAT_LIFE.Multiline = True
        Me.DAT_LIFE.Name = "DAT_LIFE"
        Me.DAT_LIFE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LIFE.Size = New System.Drawing.Size(93, 22)
        Me.DAT_LIFE.TabIndex = 16
        Me.DAT_LIFE.Text = " "
        Me.TT.SetToolTip(Me.DAT_LIFE, "Type A Value")
        '
        'UNIT_LST_WTUS
        '
        Me.UNIT_LST_WTUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_WTUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_WTUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_WTUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_WTUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_WTUS.Location = New System.Drawing.Point(236, 44)
        Me.UNIT_LST_WTUS.Name = "UNIT_LST_WTUS"
        Me.UNIT_LST_WTUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_WTUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_WTUS.Sorted = True
        Me.UNIT_LST_WTUS.TabIndex = 6
        Me.TT.SetToolTip(Me.UNIT_LST_WTUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_DANODE
        '
        Me.DAT_DANODE.AcceptsReturn = True
        Me.DAT_DANODE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_DANODE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DANODE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DANODE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DANODE.Location = New System.Drawing.Point(140, 68)
        Me.DAT_DANODE.MaxLength = 0
        Me.DAT_DANODE.Multiline = True
        Me.DAT_DANODE.Name = "DAT_DANODE"
        Me.DAT_DANODE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DANODE.Size = New System.Drawing.Size(93, 22)
        Me.DAT_DANODE.TabIndex = 8
        Me.DAT_DANODE.Text = " "
        Me.TT.SetToolTip(Me.DAT_DANODE, "Type A Value")
        '
        'LST_TYPE
        '
        Me.LST_TYPE.BackColor = System.Drawing.SystemColors.Window
        Me.LST_TYPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_TYPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_TYPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_TYPE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_TYPE.Location = New System.Drawing.Point(140, 20)
        Me.LST_TYPE.Name = "LST_TYPE"
        Me.LST_TYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_TYPE.Size = New System.Drawing.Size(189, 22)
        Me.LST_TYPE.TabIndex = 2
        Me.TT.SetToolTip(Me.LST_TYPE, "Select An Item From The List Or Click '?' To Display A Selection Screen")
        '
        'DAT_WEIGHT
        '
        Me.DAT_WEIGHT.AcceptsReturn = True
        Me.DAT_WEIGHT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_WEIGHT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_WEIGHT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_WEIGHT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_WEIGHT.Location = New System.Drawing.Point(140, 44)
        Me.DAT_WEIGHT.MaxLength = 0
        Me.DAT_WEIGHT.Multiline = True
        Me.DAT_WEIGHT.Name = "DAT_WEIGHT"
        Me.DAT_WEIGHT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_WEIGHT.Size = New System.Drawing.Size(93, 22)
        Me.DAT_WEIGHT.TabIndex = 5
        Me.DAT_WEIGHT.Text = " "
        Me.TT.SetToolTip(Me.DAT_WEIGHT, "Type A Value")
        '
        'CALC_LBL_UFACT
        '
        Me.CALC_LBL_UFACT.AutoSize = True
        Me.CALC_LBL_UFACT.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_UFACT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_UFACT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_UFACT.ForeColor = System.Drawing.Color.Blue
        Me.CALC_LBL_UFACT.Location = New System.Drawing.Point(398, 72)
        Me.CALC_LBL_UFACT.Name = "CALC_LBL_UFACT"
        Me.CALC_LBL_UFACT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_UFACT.Size = New System.Drawing.Size(89, 14)
        Me.CALC_LBL_UFACT.TabIndex = 18
        Me.CALC_LBL_UFACT.Tag = "4"
        Me.CALC_LBL_UFACT.Text = "Utilization Factor:"
        Me.TT.SetToolTip(Me.CALC_LBL_UFACT, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_NANODE
        '
        Me.CALC_LBL_NANODE.AutoSize = True
        Me.CALC_LBL_NANODE.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_NANODE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_NANODE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_NANODE.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_NANODE.Location = New System.Drawing.Point(398, 24)
        Me.CALC_LBL_NANODE.Name = "CALC_LBL_NANODE"
        Me.CALC_LBL_NANODE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_NANODE.Size = New System.Drawing.Size(102, 14)
        Me.CALC_LBL_NANODE.TabIndex = 13
        Me.CALC_LBL_NANODE.Tag = "0"
        Me.CALC_LBL_NANODE.Text = "Number Of Anodes:"
        Me.TT.SetToolTip(Me.CALC_LBL_NANODE, "Click To Indicate As Calculated Item")
        '
        'UNIT_LST_IUS2
        '
        Me.UNIT_LST_IUS2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_IUS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_IUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_IUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_IUS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_IUS2.Location = New System.Drawing.Point(284, 20)
        Me.UNIT_LST_IUS2.Name = "UNIT_LST_IUS2"
        Me.UNIT_LST_IUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_IUS2.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_IUS2.Sorted = True
        Me.UNIT_LST_IUS2.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_IUS2, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_IREQ
        '
        Me.DAT_IREQ.AcceptsReturn = True
        Me.DAT_IREQ.BackColor = System.Drawing.Color.Yellow
        Me.DAT_IREQ.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_IREQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_IREQ.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_IREQ.Location = New System.Drawing.Point(188, 20)
        Me.DAT_IREQ.MaxLength = 0
        Me.DAT_IREQ.Multiline = True
        Me.DAT_IREQ.Name = "DAT_IREQ"
        Me.DAT_IREQ.ReadOnly = True
        Me.DAT_IREQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_IREQ.Size = New System.Drawing.Size(93, 22)
        Me.DAT_IREQ.TabIndex = 1
        Me.DAT_IREQ.TabStop = False
        Me.DAT_IREQ.Text = " "
        Me.TT.SetToolTip(Me.DAT_IREQ, "Calculated Value")
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(372, 416)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(178, 25)
        Me.CMD_HELP.TabIndex = 10
        Me.CMD_HELP.Text = "&Help"
        Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
        Me.CMD_HELP.UseVisualStyleBackColor = False
        '
        'LST_ORIENT
        '
        Me.LST_ORIENT.BackColor = System.Drawing.SystemColors.Window
        Me.LST_ORIENT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_ORIENT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_ORIENT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_ORIENT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_ORIENT.Location = New System.Drawing.Point(16, 20)
        Me.LST_ORIENT.Name = "LST_ORIENT"
        Me.LST_ORIENT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_ORIENT.Size = New System.Drawing.Size(693, 22)
        Me.LST_ORIENT.TabIndex = 0
        Me.TT.SetToolTip(Me.LST_ORIENT, "Select An Item From The List")
        '
        'CMD_CLEAR
        '
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(190, 416)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(178, 25)
        Me.CMD_CLEAR.TabIndex = 9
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 444)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(142, 25)
        Me.CMD_CANCEL.TabIndex = 12
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'DAT_LST_OD
        '
        Me.DAT_LST_OD.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_OD.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_OD.DropDownWidth = 115
        Me.DAT_LST_OD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_OD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_OD.Location = New System.Drawing.Point(140, 20)
        Me.DAT_LST_OD.Name = "DAT_LST_OD"
        Me.DAT_LST_OD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_OD.Size = New System.Drawing.Size(93, 22)
        Me.DAT_LST_OD.TabIndex = 2
        Me.DAT_LST_OD.Text = "DAT_LST_OD"
        Me.TT.SetToolTip(Me.DAT_LST_OD, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection " &
        "Screen")
        '
        'CMD_PIPE_INFO
        '
        Me.CMD_PIPE_INFO.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PIPE_INFO.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PIPE_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PIPE_INFO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PIPE_INFO.Location = New System.Drawing.Point(331, 20)
        Me.CMD_PIPE_INFO.Name = "CMD_PIPE_INFO"
        Me.CMD_PIPE_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PIPE_INFO.Size = New System.Drawing.Size(13, 20)
        Me.CMD_PIPE_INFO.TabIndex = 4
        Me.CMD_PIPE_INFO.Text = "i"
        Me.TT.SetToolTip(Me.CMD_PIPE_INFO, "Click To Display The Device Data")
        Me.CMD_PIPE_INFO.UseVisualStyleBackColor = False
        '
        'CMD_SEL_PIPE
        '
        Me.CMD_SEL_PIPE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_PIPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_PIPE.Location = New System.Drawing.Point(125, 20)
        Me.CMD_SEL_PIPE.Name = "CMD_SEL_PIPE"
        Me.CMD_SEL_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_PIPE.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_PIPE.TabIndex = 1
        Me.CMD_SEL_PIPE.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_PIPE, "Click To Display A Selection Screen")
        Me.CMD_SEL_PIPE.UseVisualStyleBackColor = False
        '
        'UNIT_LST_EUS1
        '
        Me.UNIT_LST_EUS1.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_EUS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_EUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_EUS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_EUS1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_EUS1.Location = New System.Drawing.Point(236, 44)
        Me.UNIT_LST_EUS1.Name = "UNIT_LST_EUS1"
        Me.UNIT_LST_EUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_EUS1.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_EUS1.TabIndex = 8
        Me.TT.SetToolTip(Me.UNIT_LST_EUS1, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_LUS1
        '
        Me.UNIT_LST_LUS1.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_LUS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_LUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_LUS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_LUS1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_LUS1.Location = New System.Drawing.Point(616, 20)
        Me.UNIT_LST_LUS1.Name = "UNIT_LST_LUS1"
        Me.UNIT_LST_LUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_LUS1.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_LUS1.Sorted = True
        Me.UNIT_LST_LUS1.TabIndex = 10
        Me.TT.SetToolTip(Me.UNIT_LST_LUS1, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_COAT
        '
        Me.DAT_COAT.AcceptsReturn = True
        Me.DAT_COAT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_COAT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_COAT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_COAT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_COAT.Location = New System.Drawing.Point(140, 44)
        Me.DAT_COAT.MaxLength = 0
        Me.DAT_COAT.Multiline = True
        Me.DAT_COAT.Name = "DAT_COAT"
        Me.DAT_COAT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_COAT.Size = New System.Drawing.Size(93, 22)
        Me.DAT_COAT.TabIndex = 7
        Me.DAT_COAT.Text = " "
        Me.TT.SetToolTip(Me.DAT_COAT, "Type A Value")
        '
        'DAT_LPIPE
        '
        Me.DAT_LPIPE.AcceptsReturn = True
        Me.DAT_LPIPE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LPIPE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_LPIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LPIPE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LPIPE.Location = New System.Drawing.Point(520, 20)
        Me.DAT_LPIPE.MaxLength = 0
        Me.DAT_LPIPE.Multiline = True
        Me.DAT_LPIPE.Name = "DAT_LPIPE"
        Me.DAT_LPIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LPIPE.Size = New System.Drawing.Size(93, 22)
        Me.DAT_LPIPE.TabIndex = 9
        Me.TT.SetToolTip(Me.DAT_LPIPE, "Type A Value")
        '
        'UNIT_LST_DUS1
        '
        Me.UNIT_LST_DUS1.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DUS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DUS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DUS1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DUS1.Location = New System.Drawing.Point(236, 20)
        Me.UNIT_LST_DUS1.Name = "UNIT_LST_DUS1"
        Me.UNIT_LST_DUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DUS1.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_DUS1.TabIndex = 3
        Me.TT.SetToolTip(Me.UNIT_LST_DUS1, "Dimensional Units - Select A Unit From The List")
        '
        'CALC_LBL_LPIPE
        '
        Me.CALC_LBL_LPIPE.AutoSize = True
        Me.CALC_LBL_LPIPE.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_LPIPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_LPIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_LPIPE.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_LPIPE.Location = New System.Drawing.Point(398, 24)
        Me.CALC_LBL_LPIPE.Name = "CALC_LBL_LPIPE"
        Me.CALC_LBL_LPIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_LPIPE.Size = New System.Drawing.Size(43, 14)
        Me.CALC_LBL_LPIPE.TabIndex = 5
        Me.CALC_LBL_LPIPE.Tag = "1"
        Me.CALC_LBL_LPIPE.Text = "Length:"
        Me.TT.SetToolTip(Me.CALC_LBL_LPIPE, "Click To Indicate As Calculated Item")
        '
        'CMD_NOTE
        '
        Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NOTE.Location = New System.Drawing.Point(554, 416)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(179, 25)
        Me.CMD_NOTE.TabIndex = 11
        Me.CMD_NOTE.Text = "No&tes"
        Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
        Me.CMD_NOTE.UseVisualStyleBackColor = False
        '
        'UNIT_LST_IUS1
        '
        Me.UNIT_LST_IUS1.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_IUS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_IUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_IUS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_IUS1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_IUS1.Location = New System.Drawing.Point(616, 20)
        Me.UNIT_LST_IUS1.Name = "UNIT_LST_IUS1"
        Me.UNIT_LST_IUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_IUS1.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_IUS1.Sorted = True
        Me.UNIT_LST_IUS1.TabIndex = 6
        Me.TT.SetToolTip(Me.UNIT_LST_IUS1, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_ISOIL
        '
        Me.DAT_ISOIL.AcceptsReturn = True
        Me.DAT_ISOIL.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_ISOIL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ISOIL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ISOIL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ISOIL.Location = New System.Drawing.Point(520, 20)
        Me.DAT_ISOIL.MaxLength = 0
        Me.DAT_ISOIL.Multiline = True
        Me.DAT_ISOIL.Name = "DAT_ISOIL"
        Me.DAT_ISOIL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ISOIL.Size = New System.Drawing.Size(93, 22)
        Me.DAT_ISOIL.TabIndex = 5
        Me.DAT_ISOIL.Text = " "
        Me.TT.SetToolTip(Me.DAT_ISOIL, "Type A Value")
        '
        'DAT_RSOIL
        '
        Me.DAT_RSOIL.AcceptsReturn = True
        Me.DAT_RSOIL.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_RSOIL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_RSOIL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_RSOIL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_RSOIL.Location = New System.Drawing.Point(140, 20)
        Me.DAT_RSOIL.MaxLength = 0
        Me.DAT_RSOIL.Multiline = True
        Me.DAT_RSOIL.Name = "DAT_RSOIL"
        Me.DAT_RSOIL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_RSOIL.Size = New System.Drawing.Size(93, 22)
        Me.DAT_RSOIL.TabIndex = 2
        Me.DAT_RSOIL.Text = " "
        Me.TT.SetToolTip(Me.DAT_RSOIL, "Type A Value Or Click '?' To Display A Selection Screen")
        '
        'UNIT_LST_RUS
        '
        Me.UNIT_LST_RUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_RUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_RUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_RUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_RUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_RUS.Location = New System.Drawing.Point(236, 20)
        Me.UNIT_LST_RUS.Name = "UNIT_LST_RUS"
        Me.UNIT_LST_RUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_RUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_RUS.Sorted = True
        Me.UNIT_LST_RUS.TabIndex = 3
        Me.TT.SetToolTip(Me.UNIT_LST_RUS, "Dimensional Units - Select A Unit From The List")
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(154, 444)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(142, 25)
        Me.CMD_OPEN.TabIndex = 13
        Me.CMD_OPEN.Text = "&Open"
        Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
        Me.CMD_OPEN.UseVisualStyleBackColor = False
        '
        'CMD_CLOSE
        '
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(592, 444)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(112, 25)
        Me.CMD_CLOSE.TabIndex = 16
        Me.CMD_CLOSE.Text = "&Close"
        Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        '
        'CMD_SAVE
        '
        Me.CMD_SAVE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SAVE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SAVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SAVE.Location = New System.Drawing.Point(300, 444)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(142, 25)
        Me.CMD_SAVE.TabIndex = 14
        Me.CMD_SAVE.Text = "&Save"
        Me.TT.SetToolTip(Me.CMD_SAVE, "Click To Save The Current Data")
        Me.CMD_SAVE.UseVisualStyleBackColor = False
        '
        'CMD_PRINT
        '
        Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PRINT.Location = New System.Drawing.Point(446, 444)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(142, 25)
        Me.CMD_PRINT.TabIndex = 15
        Me.CMD_PRINT.Text = "&Print"
        Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print The Current Data & Results")
        Me.CMD_PRINT.UseVisualStyleBackColor = False
        '
        'CMD_CALC
        '
        Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 416)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(178, 25)
        Me.CMD_CALC.TabIndex = 8
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        '
        'CALC_LBL_LIFE
        '
        Me.CALC_LBL_LIFE.AutoSize = True
        Me.CALC_LBL_LIFE.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_LIFE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_LIFE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_LIFE.ForeColor = System.Drawing.Color.Blue
        Me.CALC_LBL_LIFE.Location = New System.Drawing.Point(398, 48)
        Me.CALC_LBL_LIFE.Name = "CALC_LBL_LIFE"
        Me.CALC_LBL_LIFE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_LIFE.Size = New System.Drawing.Size(63, 14)
        Me.CALC_LBL_LIFE.TabIndex = 15
        Me.CALC_LBL_LIFE.Tag = "5"
        Me.CALC_LBL_LIFE.Text = "Anode Life:"
        Me.TT.SetToolTip(Me.CALC_LBL_LIFE, "Click To Indicate As Calculated Item")
        '
        'CMD_ANO_INFO
        '
        Me.CMD_ANO_INFO.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_ANO_INFO.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ANO_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ANO_INFO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ANO_INFO.Location = New System.Drawing.Point(331, 20)
        Me.CMD_ANO_INFO.Name = "CMD_ANO_INFO"
        Me.CMD_ANO_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ANO_INFO.Size = New System.Drawing.Size(13, 20)
        Me.CMD_ANO_INFO.TabIndex = 3
        Me.CMD_ANO_INFO.Text = "i"
        Me.TT.SetToolTip(Me.CMD_ANO_INFO, "Click To Display The Device Data")
        Me.CMD_ANO_INFO.UseVisualStyleBackColor = False
        '
        'DAT_IOUT
        '
        Me.DAT_IOUT.AcceptsReturn = True
        Me.DAT_IOUT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_IOUT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_IOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_IOUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_IOUT.Location = New System.Drawing.Point(520, 20)
        Me.DAT_IOUT.MaxLength = 0
        Me.DAT_IOUT.Multiline = True
        Me.DAT_IOUT.Name = "DAT_IOUT"
        Me.DAT_IOUT.ReadOnly = True
        Me.DAT_IOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_IOUT.Size = New System.Drawing.Size(93, 22)
        Me.DAT_IOUT.TabIndex = 4
        Me.DAT_IOUT.TabStop = False
        Me.DAT_IOUT.Text = " "
        Me.TT.SetToolTip(Me.DAT_IOUT, "Calculated Value")
        '
        'CMD_SEL_RSOIL
        '
        Me.CMD_SEL_RSOIL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_RSOIL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_RSOIL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_RSOIL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_RSOIL.Location = New System.Drawing.Point(125, 20)
        Me.CMD_SEL_RSOIL.Name = "CMD_SEL_RSOIL"
        Me.CMD_SEL_RSOIL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_RSOIL.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_RSOIL.TabIndex = 1
        Me.CMD_SEL_RSOIL.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_RSOIL, "Click To Display A Selection Screen")
        Me.CMD_SEL_RSOIL.UseVisualStyleBackColor = False
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(708, 444)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 17
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'LBL_SPACE
        '
        Me.LBL_SPACE.AutoSize = True
        Me.LBL_SPACE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SPACE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SPACE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SPACE.ForeColor = System.Drawing.Color.Black
        Me.LBL_SPACE.Location = New System.Drawing.Point(398, 96)
        Me.LBL_SPACE.Name = "LBL_SPACE"
        Me.LBL_SPACE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SPACE.Size = New System.Drawing.Size(49, 14)
        Me.LBL_SPACE.TabIndex = 21
        Me.LBL_SPACE.Text = "Spacing:"
        '
        'LBL_LANODE
        '
        Me.LBL_LANODE.AutoSize = True
        Me.LBL_LANODE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_LANODE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LANODE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_LANODE.ForeColor = System.Drawing.Color.Black
        Me.LBL_LANODE.Location = New System.Drawing.Point(16, 96)
        Me.LBL_LANODE.Name = "LBL_LANODE"
        Me.LBL_LANODE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LANODE.Size = New System.Drawing.Size(43, 14)
        Me.LBL_LANODE.TabIndex = 10
        Me.LBL_LANODE.Text = "Length:"
        '
        'LBL_DANODE
        '
        Me.LBL_DANODE.AutoSize = True
        Me.LBL_DANODE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DANODE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DANODE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DANODE.ForeColor = System.Drawing.Color.Black
        Me.LBL_DANODE.Location = New System.Drawing.Point(16, 72)
        Me.LBL_DANODE.Name = "LBL_DANODE"
        Me.LBL_DANODE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DANODE.Size = New System.Drawing.Size(52, 14)
        Me.LBL_DANODE.TabIndex = 7
        Me.LBL_DANODE.Text = "Diameter:"
        '
        'LBL_TYPE
        '
        Me.LBL_TYPE.AutoSize = True
        Me.LBL_TYPE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TYPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TYPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TYPE.ForeColor = System.Drawing.Color.Black
        Me.LBL_TYPE.Location = New System.Drawing.Point(16, 24)
        Me.LBL_TYPE.Name = "LBL_TYPE"
        Me.LBL_TYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TYPE.Size = New System.Drawing.Size(57, 14)
        Me.LBL_TYPE.TabIndex = 0
        Me.LBL_TYPE.Text = "Size/Type:"
        '
        'LBL_WT
        '
        Me.LBL_WT.AutoSize = True
        Me.LBL_WT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_WT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_WT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_WT.ForeColor = System.Drawing.Color.Black
        Me.LBL_WT.Location = New System.Drawing.Point(16, 48)
        Me.LBL_WT.Name = "LBL_WT"
        Me.LBL_WT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_WT.Size = New System.Drawing.Size(43, 14)
        Me.LBL_WT.TabIndex = 4
        Me.LBL_WT.Text = "Weight:"
        '
        'LBL_COAT
        '
        Me.LBL_COAT.AutoSize = True
        Me.LBL_COAT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_COAT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_COAT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COAT.ForeColor = System.Drawing.Color.Black
        Me.LBL_COAT.Location = New System.Drawing.Point(16, 48)
        Me.LBL_COAT.Name = "LBL_COAT"
        Me.LBL_COAT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_COAT.Size = New System.Drawing.Size(97, 14)
        Me.LBL_COAT.TabIndex = 6
        Me.LBL_COAT.Tag = "1"
        Me.LBL_COAT.Text = "Coating Efficiency:"
        '
        'LBL_ODPIPE
        '
        Me.LBL_ODPIPE.AutoSize = True
        Me.LBL_ODPIPE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ODPIPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ODPIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ODPIPE.ForeColor = System.Drawing.Color.Black
        Me.LBL_ODPIPE.Location = New System.Drawing.Point(16, 24)
        Me.LBL_ODPIPE.Name = "LBL_ODPIPE"
        Me.LBL_ODPIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ODPIPE.Size = New System.Drawing.Size(92, 14)
        Me.LBL_ODPIPE.TabIndex = 0
        Me.LBL_ODPIPE.Text = "Outside Diameter:"
        '
        'LBL_ISOIL
        '
        Me.LBL_ISOIL.AutoSize = True
        Me.LBL_ISOIL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ISOIL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ISOIL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ISOIL.ForeColor = System.Drawing.Color.Black
        Me.LBL_ISOIL.Location = New System.Drawing.Point(398, 24)
        Me.LBL_ISOIL.Name = "LBL_ISOIL"
        Me.LBL_ISOIL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ISOIL.Size = New System.Drawing.Size(109, 14)
        Me.LBL_ISOIL.TabIndex = 4
        Me.LBL_ISOIL.Text = "Current Requirement:"
        '
        'LBL_RSOIL
        '
        Me.LBL_RSOIL.AutoSize = True
        Me.LBL_RSOIL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_RSOIL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_RSOIL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_RSOIL.ForeColor = System.Drawing.Color.Black
        Me.LBL_RSOIL.Location = New System.Drawing.Point(16, 24)
        Me.LBL_RSOIL.Name = "LBL_RSOIL"
        Me.LBL_RSOIL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_RSOIL.Size = New System.Drawing.Size(59, 14)
        Me.LBL_RSOIL.TabIndex = 0
        Me.LBL_RSOIL.Text = "Resistivity:"
        '
        'FRM_ANODE
        '
        Me.FRM_ANODE.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_ANODE.Controls.Add(Me.CMD_ANO_INFO)
        Me.FRM_ANODE.Controls.Add(Me.CMD_SEL_ANODE)
        Me.FRM_ANODE.Controls.Add(Me.DAT_SPACE)
        Me.FRM_ANODE.Controls.Add(Me.UNIT_LST_LUS3)
        Me.FRM_ANODE.Controls.Add(Me.UNIT_LST_EUS2)
        Me.FRM_ANODE.Controls.Add(Me.UNIT_LST_TIMEUS)
        Me.FRM_ANODE.Controls.Add(Me.UNIT_LST_DUS2)
        Me.FRM_ANODE.Controls.Add(Me.UNIT_LST_LUS2)
        Me.FRM_ANODE.Controls.Add(Me.DAT_LANODE)
        Me.FRM_ANODE.Controls.Add(Me.DAT_UFACT)
        Me.FRM_ANODE.Controls.Add(Me.DAT_LST_NANODE)
        Me.FRM_ANODE.Controls.Add(Me.DAT_LIFE)
        Me.FRM_ANODE.Controls.Add(Me.UNIT_LST_WTUS)
        Me.FRM_ANODE.Controls.Add(Me.DAT_DANODE)
        Me.FRM_ANODE.Controls.Add(Me.LST_TYPE)
        Me.FRM_ANODE.Controls.Add(Me.DAT_WEIGHT)
        Me.FRM_ANODE.Controls.Add(Me.CALC_LBL_LIFE)
        Me.FRM_ANODE.Controls.Add(Me.CALC_LBL_UFACT)
        Me.FRM_ANODE.Controls.Add(Me.LBL_SPACE)
        Me.FRM_ANODE.Controls.Add(Me.CALC_LBL_NANODE)
        Me.FRM_ANODE.Controls.Add(Me.LBL_LANODE)
        Me.FRM_ANODE.Controls.Add(Me.LBL_DANODE)
        Me.FRM_ANODE.Controls.Add(Me.LBL_TYPE)
        Me.FRM_ANODE.Controls.Add(Me.LBL_WT)
        Me.FRM_ANODE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_ANODE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_ANODE.Location = New System.Drawing.Point(8, 152)
        Me.FRM_ANODE.Name = "FRM_ANODE"
        Me.FRM_ANODE.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_ANODE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_ANODE.Size = New System.Drawing.Size(725, 129)
        Me.FRM_ANODE.TabIndex = 2
        Me.FRM_ANODE.TabStop = False
        Me.FRM_ANODE.Tag = "0"
        Me.FRM_ANODE.Text = "Anode Data..."
        '
        'FRM_CALC
        '
        Me.FRM_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_CALC.Controls.Add(Me.UNITS_I)
        Me.FRM_CALC.Controls.Add(Me.DAT_IOUT)
        Me.FRM_CALC.Controls.Add(Me.Label1)
        Me.FRM_CALC.Controls.Add(Me.UNIT_LST_IUS2)
        Me.FRM_CALC.Controls.Add(Me.DAT_IREQ)
        Me.FRM_CALC.Controls.Add(Me.LBL_IREQ)
        Me.FRM_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_CALC.Location = New System.Drawing.Point(8, 352)
        Me.FRM_CALC.Name = "FRM_CALC"
        Me.FRM_CALC.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_CALC.Size = New System.Drawing.Size(725, 57)
        Me.FRM_CALC.TabIndex = 5
        Me.FRM_CALC.TabStop = False
        Me.FRM_CALC.Tag = "3"
        Me.FRM_CALC.Text = "Calculated Values..."
        '
        'UNITS_I
        '
        Me.UNITS_I.AutoSize = True
        Me.UNITS_I.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_I.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_I.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_I.ForeColor = System.Drawing.Color.Black
        Me.UNITS_I.Location = New System.Drawing.Point(620, 24)
        Me.UNITS_I.Name = "UNITS_I"
        Me.UNITS_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_I.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_I.TabIndex = 5
        Me.UNITS_I.Text = "Units"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(398, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(116, 14)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Anode Current Output:"
        '
        'LBL_IREQ
        '
        Me.LBL_IREQ.AutoSize = True
        Me.LBL_IREQ.BackColor = System.Drawing.Color.Transparent
        Me.LBL_IREQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_IREQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_IREQ.ForeColor = System.Drawing.Color.Black
        Me.LBL_IREQ.Location = New System.Drawing.Point(16, 24)
        Me.LBL_IREQ.Name = "LBL_IREQ"
        Me.LBL_IREQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_IREQ.Size = New System.Drawing.Size(166, 14)
        Me.LBL_IREQ.TabIndex = 0
        Me.LBL_IREQ.Text = "Current Required To Protect Pipe:"
        '
        'FRM_ORIENT
        '
        Me.FRM_ORIENT.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_ORIENT.Controls.Add(Me.LST_ORIENT)
        Me.FRM_ORIENT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_ORIENT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_ORIENT.Location = New System.Drawing.Point(8, 4)
        Me.FRM_ORIENT.Name = "FRM_ORIENT"
        Me.FRM_ORIENT.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_ORIENT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_ORIENT.Size = New System.Drawing.Size(725, 57)
        Me.FRM_ORIENT.TabIndex = 0
        Me.FRM_ORIENT.TabStop = False
        Me.FRM_ORIENT.Tag = "1"
        Me.FRM_ORIENT.Text = "Anode Orientation..."
        '
        'FRM_PIPE
        '
        Me.FRM_PIPE.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_PIPE.Controls.Add(Me.DAT_LST_OD)
        Me.FRM_PIPE.Controls.Add(Me.CMD_PIPE_INFO)
        Me.FRM_PIPE.Controls.Add(Me.CMD_SEL_PIPE)
        Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_EUS1)
        Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_LUS1)
        Me.FRM_PIPE.Controls.Add(Me.DAT_COAT)
        Me.FRM_PIPE.Controls.Add(Me.DAT_LPIPE)
        Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_DUS1)
        Me.FRM_PIPE.Controls.Add(Me.LBL_COAT)
        Me.FRM_PIPE.Controls.Add(Me.LBL_ODPIPE)
        Me.FRM_PIPE.Controls.Add(Me.CALC_LBL_LPIPE)
        Me.FRM_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_PIPE.Location = New System.Drawing.Point(8, 64)
        Me.FRM_PIPE.Name = "FRM_PIPE"
        Me.FRM_PIPE.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_PIPE.Size = New System.Drawing.Size(725, 81)
        Me.FRM_PIPE.TabIndex = 1
        Me.FRM_PIPE.TabStop = False
        Me.FRM_PIPE.Tag = "2"
        Me.FRM_PIPE.Text = "Pipe Data..."
        '
        'FRM_SOIL
        '
        Me.FRM_SOIL.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_SOIL.Controls.Add(Me.CMD_SEL_RSOIL)
        Me.FRM_SOIL.Controls.Add(Me.UNIT_LST_IUS1)
        Me.FRM_SOIL.Controls.Add(Me.DAT_ISOIL)
        Me.FRM_SOIL.Controls.Add(Me.DAT_RSOIL)
        Me.FRM_SOIL.Controls.Add(Me.UNIT_LST_RUS)
        Me.FRM_SOIL.Controls.Add(Me.LBL_ISOIL)
        Me.FRM_SOIL.Controls.Add(Me.LBL_RSOIL)
        Me.FRM_SOIL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_SOIL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_SOIL.Location = New System.Drawing.Point(8, 288)
        Me.FRM_SOIL.Name = "FRM_SOIL"
        Me.FRM_SOIL.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_SOIL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_SOIL.Size = New System.Drawing.Size(725, 57)
        Me.FRM_SOIL.TabIndex = 4
        Me.FRM_SOIL.TabStop = False
        Me.FRM_SOIL.Tag = "0"
        Me.FRM_SOIL.Text = "Soil Data..."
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
        'CalcAnode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(741, 486)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.FRM_ANODE)
        Me.Controls.Add(Me.FRM_CALC)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.FRM_ORIENT)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.FRM_PIPE)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.FRM_SOIL)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(6, 99)
        Me.MaximizeBox = False
        Me.Name = "CalcAnode"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Sacrificial Anodes..."
        Me.FRM_ANODE.ResumeLayout(False)
        Me.FRM_ANODE.PerformLayout()
        Me.FRM_CALC.ResumeLayout(False)
        Me.FRM_CALC.PerformLayout()
        Me.FRM_ORIENT.ResumeLayout(False)
        Me.FRM_PIPE.ResumeLayout(False)
        Me.FRM_PIPE.PerformLayout()
        Me.FRM_SOIL.ResumeLayout(False)
        Me.FRM_SOIL.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
