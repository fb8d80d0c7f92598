Partial Class CalcBendStress
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcBendStress))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.UNIT_LST_MAXUS = New System.Windows.Forms.ComboBox()
        Me.DAT_PIPEWT = New System.Windows.Forms.TextBox()
        Me.DAT_MAXS = New System.Windows.Forms.TextBox()
        Me.DAT_MAXMOM = New System.Windows.Forms.TextBox()
        Me.DAT_MAXDEF = New System.Windows.Forms.TextBox()
        Me.DAT_MB = New System.Windows.Forms.TextBox()
        Me.DAT_RB = New System.Windows.Forms.TextBox()
        Me.DAT_MA = New System.Windows.Forms.TextBox()
        Me.DAT_RA = New System.Windows.Forms.TextBox()
        Me.DAT_LST_ENDB = New System.Windows.Forms.ComboBox()
        Me.DAT_LST_ENDA = New System.Windows.Forms.ComboBox()
        Me.DAT_LOC = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_WTLUS = New System.Windows.Forms.ComboBox()
        Me.DAT_PTLD = New System.Windows.Forms.TextBox()
        Me.DAT_LOAD = New System.Windows.Forms.TextBox()
        Me.CALC_LBL_PTLD = New System.Windows.Forms.Label()
        Me.CALC_LBL_LOAD = New System.Windows.Forms.Label()
        Me.CMD_SEL_MOD = New System.Windows.Forms.Button()
        Me.CMD_SEL_SMYS = New System.Windows.Forms.Button()
        Me.DAT_SMYS = New System.Windows.Forms.TextBox()
        Me.DAT_MOD = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_MUS = New System.Windows.Forms.ComboBox()
        Me.DAT_PSMYS = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_SUS = New System.Windows.Forms.ComboBox()
        Me.DAT_BSTRESS = New System.Windows.Forms.TextBox()
        Me.CALC_LBL_PSMYS = New System.Windows.Forms.Label()
        Me.CALC_LBL_BSTRESS = New System.Windows.Forms.Label()
        Me.CALC_LBL_SMYS = New System.Windows.Forms.Label()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.CMD_PIPE_INFO = New System.Windows.Forms.Button()
        Me.CMD_SEL_PIPE = New System.Windows.Forms.Button()
        Me.CMD_SEL_DEN = New System.Windows.Forms.Button()
        Me.DAT_DEN = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_DENUS = New System.Windows.Forms.ComboBox()
        Me.DAT_THICK = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_DUS = New System.Windows.Forms.ComboBox()
        Me.DAT_LST_OD = New System.Windows.Forms.ComboBox()
        Me.DAT_L = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_LUS = New System.Windows.Forms.ComboBox()
        Me.CALC_LBL_L = New System.Windows.Forms.Label()
        Me.LST_CONTENT = New System.Windows.Forms.ComboBox()
        Me.DAT_CONTWT = New System.Windows.Forms.TextBox()
        Me.FRM_5 = New System.Windows.Forms.GroupBox()
        Me.LBL_CONTWT = New System.Windows.Forms.Label()
        Me.LBL_PIPEWT = New System.Windows.Forms.Label()
        Me.LBL_MAXS = New System.Windows.Forms.Label()
        Me.LBL_MAXMOM = New System.Windows.Forms.Label()
        Me.LBL_MAXDEF = New System.Windows.Forms.Label()
        Me.FRM_3 = New System.Windows.Forms.GroupBox()
        Me.UNITS_MOM = New System.Windows.Forms.Label()
        Me.LBL_SUP = New System.Windows.Forms.Label()
        Me.UNITS_REACT = New System.Windows.Forms.Label()
        Me.LBL_ENDA = New System.Windows.Forms.Label()
        Me.LBL_ENDB = New System.Windows.Forms.Label()
        Me.FRM_2 = New System.Windows.Forms.GroupBox()
        Me.LBL_CONTENT = New System.Windows.Forms.Label()
        Me.UNITS_LOC = New System.Windows.Forms.Label()
        Me.LBL_LOC = New System.Windows.Forms.Label()
        Me.UNITS_PTLD = New System.Windows.Forms.Label()
        Me.FRM_4 = New System.Windows.Forms.GroupBox()
        Me.LBL_MOD = New System.Windows.Forms.Label()
        Me.UNITS_BSTRESS = New System.Windows.Forms.Label()
        Me.FRM_1 = New System.Windows.Forms.GroupBox()
        Me.LBL_DEN = New System.Windows.Forms.Label()
        Me.LBL_OD = New System.Windows.Forms.Label()
        Me.LBL_THICK = New System.Windows.Forms.Label()
        Me.UNITS_THICK = New System.Windows.Forms.Label()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRM_5.SuspendLayout()
        Me.FRM_3.SuspendLayout()
        Me.FRM_2.SuspendLayout()
        Me.FRM_4.SuspendLayout()
        Me.FRM_1.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(374, 424)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(179, 25)
        Me.CMD_HELP.TabIndex = 26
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
        Me.CMD_CLEAR.Location = New System.Drawing.Point(191, 424)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(179, 25)
        Me.CMD_CLEAR.TabIndex = 25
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 452)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(143, 25)
        Me.CMD_CANCEL.TabIndex = 28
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
        Me.CMD_NOTE.Location = New System.Drawing.Point(557, 424)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(180, 25)
        Me.CMD_NOTE.TabIndex = 27
        Me.CMD_NOTE.Text = "No&tes"
        Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
        Me.CMD_NOTE.UseVisualStyleBackColor = False
        '
        'UNIT_LST_MAXUS
        '
        Me.UNIT_LST_MAXUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_MAXUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_MAXUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_MAXUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_MAXUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_MAXUS.Location = New System.Drawing.Point(261, 20)
        Me.UNIT_LST_MAXUS.Name = "UNIT_LST_MAXUS"
        Me.UNIT_LST_MAXUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_MAXUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_MAXUS.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_MAXUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_PIPEWT
        '
        Me.DAT_PIPEWT.AcceptsReturn = True
        Me.DAT_PIPEWT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PIPEWT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PIPEWT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PIPEWT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PIPEWT.Location = New System.Drawing.Point(500, 20)
        Me.DAT_PIPEWT.MaxLength = 0
        Me.DAT_PIPEWT.Multiline = True
        Me.DAT_PIPEWT.Name = "DAT_PIPEWT"
        Me.DAT_PIPEWT.ReadOnly = True
        Me.DAT_PIPEWT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PIPEWT.Size = New System.Drawing.Size(209, 22)
        Me.DAT_PIPEWT.TabIndex = 8
        Me.DAT_PIPEWT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_PIPEWT, "Calculated Value")
        '
        'DAT_MAXS
        '
        Me.DAT_MAXS.AcceptsReturn = True
        Me.DAT_MAXS.BackColor = System.Drawing.Color.Yellow
        Me.DAT_MAXS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAXS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAXS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAXS.Location = New System.Drawing.Point(145, 68)
        Me.DAT_MAXS.MaxLength = 0
        Me.DAT_MAXS.Multiline = True
        Me.DAT_MAXS.Name = "DAT_MAXS"
        Me.DAT_MAXS.ReadOnly = True
        Me.DAT_MAXS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAXS.Size = New System.Drawing.Size(209, 22)
        Me.DAT_MAXS.TabIndex = 6
        Me.DAT_MAXS.TabStop = False
        Me.TT.SetToolTip(Me.DAT_MAXS, "Calculated Value")
        '
        'DAT_MAXMOM
        '
        Me.DAT_MAXMOM.AcceptsReturn = True
        Me.DAT_MAXMOM.BackColor = System.Drawing.Color.Yellow
        Me.DAT_MAXMOM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAXMOM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAXMOM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAXMOM.Location = New System.Drawing.Point(145, 44)
        Me.DAT_MAXMOM.MaxLength = 0
        Me.DAT_MAXMOM.Multiline = True
        Me.DAT_MAXMOM.Name = "DAT_MAXMOM"
        Me.DAT_MAXMOM.ReadOnly = True
        Me.DAT_MAXMOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAXMOM.Size = New System.Drawing.Size(209, 22)
        Me.DAT_MAXMOM.TabIndex = 4
        Me.DAT_MAXMOM.TabStop = False
        Me.TT.SetToolTip(Me.DAT_MAXMOM, "Calculated Value")
        '
        'DAT_MAXDEF
        '
        Me.DAT_MAXDEF.AcceptsReturn = True
        Me.DAT_MAXDEF.BackColor = System.Drawing.Color.Yellow
        Me.DAT_MAXDEF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAXDEF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAXDEF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAXDEF.Location = New System.Drawing.Point(145, 20)
        Me.DAT_MAXDEF.MaxLength = 0
        Me.DAT_MAXDEF.Multiline = True
        Me.DAT_MAXDEF.Name = "DAT_MAXDEF"
        Me.DAT_MAXDEF.ReadOnly = True
        Me.DAT_MAXDEF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAXDEF.Size = New System.Drawing.Size(113, 22)
        Me.DAT_MAXDEF.TabIndex = 1
        Me.DAT_MAXDEF.TabStop = False
        Me.TT.SetToolTip(Me.DAT_MAXDEF, "Calculated Value")
        '
        'DAT_MB
        '
        Me.DAT_MB.AcceptsReturn = True
        Me.DAT_MB.BackColor = System.Drawing.Color.Yellow
        Me.DAT_MB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MB.Location = New System.Drawing.Point(540, 56)
        Me.DAT_MB.MaxLength = 0
        Me.DAT_MB.Multiline = True
        Me.DAT_MB.Name = "DAT_MB"
        Me.DAT_MB.ReadOnly = True
        Me.DAT_MB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MB.Size = New System.Drawing.Size(173, 22)
        Me.DAT_MB.TabIndex = 10
        Me.DAT_MB.TabStop = False
        Me.TT.SetToolTip(Me.DAT_MB, "Calculated Value")
        '
        'DAT_RB
        '
        Me.DAT_RB.AcceptsReturn = True
        Me.DAT_RB.BackColor = System.Drawing.Color.Yellow
        Me.DAT_RB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_RB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_RB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_RB.Location = New System.Drawing.Point(356, 56)
        Me.DAT_RB.MaxLength = 0
        Me.DAT_RB.Multiline = True
        Me.DAT_RB.Name = "DAT_RB"
        Me.DAT_RB.ReadOnly = True
        Me.DAT_RB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_RB.Size = New System.Drawing.Size(173, 22)
        Me.DAT_RB.TabIndex = 9
        Me.DAT_RB.TabStop = False
        Me.TT.SetToolTip(Me.DAT_RB, "Calculated Value")
        '
        'DAT_MA
        '
        Me.DAT_MA.AcceptsReturn = True
        Me.DAT_MA.BackColor = System.Drawing.Color.Yellow
        Me.DAT_MA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MA.Location = New System.Drawing.Point(540, 32)
        Me.DAT_MA.MaxLength = 0
        Me.DAT_MA.Multiline = True
        Me.DAT_MA.Name = "DAT_MA"
        Me.DAT_MA.ReadOnly = True
        Me.DAT_MA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MA.Size = New System.Drawing.Size(173, 22)
        Me.DAT_MA.TabIndex = 6
        Me.DAT_MA.TabStop = False
        Me.TT.SetToolTip(Me.DAT_MA, "Calculated Value")
        '
        'DAT_RA
        '
        Me.DAT_RA.AcceptsReturn = True
        Me.DAT_RA.BackColor = System.Drawing.Color.Yellow
        Me.DAT_RA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_RA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_RA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_RA.Location = New System.Drawing.Point(356, 32)
        Me.DAT_RA.MaxLength = 0
        Me.DAT_RA.Multiline = True
        Me.DAT_RA.Name = "DAT_RA"
        Me.DAT_RA.ReadOnly = True
        Me.DAT_RA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_RA.Size = New System.Drawing.Size(173, 22)
        Me.DAT_RA.TabIndex = 5
        Me.DAT_RA.TabStop = False
        Me.TT.SetToolTip(Me.DAT_RA, "Calculated Value")
        '
        'DAT_LST_ENDB
        '
        Me.DAT_LST_ENDB.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_ENDB.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_ENDB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DAT_LST_ENDB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_ENDB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_ENDB.Location = New System.Drawing.Point(36, 56)
        Me.DAT_LST_ENDB.Name = "DAT_LST_ENDB"
        Me.DAT_LST_ENDB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_ENDB.Size = New System.Drawing.Size(289, 22)
        Me.DAT_LST_ENDB.TabIndex = 8
        Me.TT.SetToolTip(Me.DAT_LST_ENDB, "Select An Item From The List")
        '
        'DAT_LST_ENDA
        '
        Me.DAT_LST_ENDA.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_ENDA.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_ENDA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DAT_LST_ENDA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_ENDA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_ENDA.Location = New System.Drawing.Point(36, 32)
        Me.DAT_LST_ENDA.Name = "DAT_LST_ENDA"
        Me.DAT_LST_ENDA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_ENDA.Size = New System.Drawing.Size(289, 22)
        Me.DAT_LST_ENDA.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_LST_ENDA, "Select An Item From The List")
        '
        'DAT_LOC
        '
        Me.DAT_LOC.AcceptsReturn = True
        Me.DAT_LOC.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LOC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_LOC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LOC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LOC.Location = New System.Drawing.Point(100, 68)
        Me.DAT_LOC.MaxLength = 0
        Me.DAT_LOC.Multiline = True
        Me.DAT_LOC.Name = "DAT_LOC"
        Me.DAT_LOC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LOC.Size = New System.Drawing.Size(73, 22)
        Me.DAT_LOC.TabIndex = 7
        Me.TT.SetToolTip(Me.DAT_LOC, "Type A Value")
        '
        'UNIT_LST_WTLUS
        '
        Me.UNIT_LST_WTLUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_WTLUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_WTLUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_WTLUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_WTLUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_WTLUS.Location = New System.Drawing.Point(176, 20)
        Me.UNIT_LST_WTLUS.Name = "UNIT_LST_WTLUS"
        Me.UNIT_LST_WTLUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_WTLUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_WTLUS.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_WTLUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_PTLD
        '
        Me.DAT_PTLD.AcceptsReturn = True
        Me.DAT_PTLD.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PTLD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PTLD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PTLD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PTLD.Location = New System.Drawing.Point(100, 44)
        Me.DAT_PTLD.MaxLength = 0
        Me.DAT_PTLD.Multiline = True
        Me.DAT_PTLD.Name = "DAT_PTLD"
        Me.DAT_PTLD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PTLD.Size = New System.Drawing.Size(73, 22)
        Me.DAT_PTLD.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_PTLD, "Type A Value")
        '
        'DAT_LOAD
        '
        Me.DAT_LOAD.AcceptsReturn = True
        Me.DAT_LOAD.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LOAD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_LOAD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LOAD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LOAD.Location = New System.Drawing.Point(100, 20)
        Me.DAT_LOAD.MaxLength = 0
        Me.DAT_LOAD.Multiline = True
        Me.DAT_LOAD.Name = "DAT_LOAD"
        Me.DAT_LOAD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LOAD.Size = New System.Drawing.Size(73, 22)
        Me.DAT_LOAD.TabIndex = 1
        Me.DAT_LOAD.Text = " "
        Me.TT.SetToolTip(Me.DAT_LOAD, "Type A Value")
        '
        'CALC_LBL_PTLD
        '
        Me.CALC_LBL_PTLD.AutoSize = True
        Me.CALC_LBL_PTLD.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_PTLD.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_PTLD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_PTLD.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_PTLD.Location = New System.Drawing.Point(16, 48)
        Me.CALC_LBL_PTLD.Name = "CALC_LBL_PTLD"
        Me.CALC_LBL_PTLD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_PTLD.Size = New System.Drawing.Size(60, 14)
        Me.CALC_LBL_PTLD.TabIndex = 3
        Me.CALC_LBL_PTLD.Tag = "4"
        Me.CALC_LBL_PTLD.Text = "Point Load:"
        Me.TT.SetToolTip(Me.CALC_LBL_PTLD, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_LOAD
        '
        Me.CALC_LBL_LOAD.AutoSize = True
        Me.CALC_LBL_LOAD.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_LOAD.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_LOAD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_LOAD.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_LOAD.Location = New System.Drawing.Point(16, 24)
        Me.CALC_LBL_LOAD.Name = "CALC_LBL_LOAD"
        Me.CALC_LBL_LOAD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_LOAD.Size = New System.Drawing.Size(74, 14)
        Me.CALC_LBL_LOAD.TabIndex = 0
        Me.CALC_LBL_LOAD.Tag = "3"
        Me.CALC_LBL_LOAD.Text = "Uniform Load:"
        Me.TT.SetToolTip(Me.CALC_LBL_LOAD, "Click To Indicate As Calculated Item")
        '
        'CMD_SEL_MOD
        '
        Me.CMD_SEL_MOD.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_MOD.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_MOD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_MOD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_MOD.Location = New System.Drawing.Point(205, 20)
        Me.CMD_SEL_MOD.Name = "CMD_SEL_MOD"
        Me.CMD_SEL_MOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_MOD.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_MOD.TabIndex = 1
        Me.CMD_SEL_MOD.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_MOD, "Click To Display A Selection Screen")
        Me.CMD_SEL_MOD.UseVisualStyleBackColor = False
        '
        'CMD_SEL_SMYS
        '
        Me.CMD_SEL_SMYS.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_SMYS.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_SMYS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_SMYS.Location = New System.Drawing.Point(205, 44)
        Me.CMD_SEL_SMYS.Name = "CMD_SEL_SMYS"
        Me.CMD_SEL_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_SMYS.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_SMYS.TabIndex = 5
        Me.CMD_SEL_SMYS.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_SMYS, "Click To Display A Selection Screen")
        Me.CMD_SEL_SMYS.UseVisualStyleBackColor = False
        '
        'DAT_SMYS
        '
        Me.DAT_SMYS.AcceptsReturn = True
        Me.DAT_SMYS.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_SMYS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SMYS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SMYS.Location = New System.Drawing.Point(220, 44)
        Me.DAT_SMYS.MaxLength = 0
        Me.DAT_SMYS.Multiline = True
        Me.DAT_SMYS.Name = "DAT_SMYS"
        Me.DAT_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SMYS.Size = New System.Drawing.Size(93, 22)
        Me.DAT_SMYS.TabIndex = 6
        Me.DAT_SMYS.Text = " "
        Me.TT.SetToolTip(Me.DAT_SMYS, "Type A Value Or Click '?' To Display A Selection Screen")
        '
        'DAT_MOD
        '
        Me.DAT_MOD.AcceptsReturn = True
        Me.DAT_MOD.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_MOD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MOD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MOD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MOD.Location = New System.Drawing.Point(220, 20)
        Me.DAT_MOD.MaxLength = 0
        Me.DAT_MOD.Multiline = True
        Me.DAT_MOD.Name = "DAT_MOD"
        Me.DAT_MOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MOD.Size = New System.Drawing.Size(93, 22)
        Me.DAT_MOD.TabIndex = 2
        Me.DAT_MOD.Text = " "
        Me.TT.SetToolTip(Me.DAT_MOD, "Type A Value Or Click '?' To Display A Selection Screen")
        '
        'UNIT_LST_MUS
        '
        Me.UNIT_LST_MUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_MUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_MUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_MUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_MUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_MUS.Location = New System.Drawing.Point(316, 20)
        Me.UNIT_LST_MUS.Name = "UNIT_LST_MUS"
        Me.UNIT_LST_MUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_MUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_MUS.Sorted = True
        Me.UNIT_LST_MUS.TabIndex = 3
        Me.TT.SetToolTip(Me.UNIT_LST_MUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_PSMYS
        '
        Me.DAT_PSMYS.AcceptsReturn = True
        Me.DAT_PSMYS.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PSMYS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PSMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PSMYS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PSMYS.Location = New System.Drawing.Point(556, 44)
        Me.DAT_PSMYS.MaxLength = 0
        Me.DAT_PSMYS.Multiline = True
        Me.DAT_PSMYS.Name = "DAT_PSMYS"
        Me.DAT_PSMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PSMYS.Size = New System.Drawing.Size(73, 22)
        Me.DAT_PSMYS.TabIndex = 12
        Me.DAT_PSMYS.Text = " "
        Me.TT.SetToolTip(Me.DAT_PSMYS, "Type A Value")
        '
        'UNIT_LST_SUS
        '
        Me.UNIT_LST_SUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_SUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_SUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_SUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_SUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_SUS.Location = New System.Drawing.Point(316, 44)
        Me.UNIT_LST_SUS.Name = "UNIT_LST_SUS"
        Me.UNIT_LST_SUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_SUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_SUS.TabIndex = 7
        Me.TT.SetToolTip(Me.UNIT_LST_SUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_BSTRESS
        '
        Me.DAT_BSTRESS.AcceptsReturn = True
        Me.DAT_BSTRESS.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_BSTRESS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_BSTRESS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_BSTRESS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_BSTRESS.Location = New System.Drawing.Point(556, 20)
        Me.DAT_BSTRESS.MaxLength = 0
        Me.DAT_BSTRESS.Multiline = True
        Me.DAT_BSTRESS.Name = "DAT_BSTRESS"
        Me.DAT_BSTRESS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_BSTRESS.Size = New System.Drawing.Size(73, 22)
        Me.DAT_BSTRESS.TabIndex = 9
        Me.DAT_BSTRESS.Text = " "
        Me.TT.SetToolTip(Me.DAT_BSTRESS, "Type A Value")
        '
        'CALC_LBL_PSMYS
        '
        Me.CALC_LBL_PSMYS.AutoSize = True
        Me.CALC_LBL_PSMYS.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_PSMYS.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_PSMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_PSMYS.ForeColor = System.Drawing.Color.Blue
        Me.CALC_LBL_PSMYS.Location = New System.Drawing.Point(460, 48)
        Me.CALC_LBL_PSMYS.Name = "CALC_LBL_PSMYS"
        Me.CALC_LBL_PSMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_PSMYS.Size = New System.Drawing.Size(80, 14)
        Me.CALC_LBL_PSMYS.TabIndex = 11
        Me.CALC_LBL_PSMYS.Tag = "11"
        Me.CALC_LBL_PSMYS.Text = "Percent SMYS:"
        Me.TT.SetToolTip(Me.CALC_LBL_PSMYS, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_BSTRESS
        '
        Me.CALC_LBL_BSTRESS.AutoSize = True
        Me.CALC_LBL_BSTRESS.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_BSTRESS.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_BSTRESS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_BSTRESS.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_BSTRESS.Location = New System.Drawing.Point(460, 24)
        Me.CALC_LBL_BSTRESS.Name = "CALC_LBL_BSTRESS"
        Me.CALC_LBL_BSTRESS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_BSTRESS.Size = New System.Drawing.Size(84, 14)
        Me.CALC_LBL_BSTRESS.TabIndex = 8
        Me.CALC_LBL_BSTRESS.Tag = "10"
        Me.CALC_LBL_BSTRESS.Text = "Bending Stress:"
        Me.TT.SetToolTip(Me.CALC_LBL_BSTRESS, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_SMYS
        '
        Me.CALC_LBL_SMYS.AutoSize = True
        Me.CALC_LBL_SMYS.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_SMYS.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_SMYS.ForeColor = System.Drawing.Color.Blue
        Me.CALC_LBL_SMYS.Location = New System.Drawing.Point(16, 48)
        Me.CALC_LBL_SMYS.Name = "CALC_LBL_SMYS"
        Me.CALC_LBL_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_SMYS.Size = New System.Drawing.Size(169, 14)
        Me.CALC_LBL_SMYS.TabIndex = 4
        Me.CALC_LBL_SMYS.Tag = "9"
        Me.CALC_LBL_SMYS.Text = "Specified Minimum Yield Strength:"
        Me.TT.SetToolTip(Me.CALC_LBL_SMYS, "Click To Indicate As Calculated Item")
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(155, 452)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(143, 25)
        Me.CMD_OPEN.TabIndex = 29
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(596, 452)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(112, 25)
        Me.CMD_CLOSE.TabIndex = 32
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(302, 452)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(143, 25)
        Me.CMD_SAVE.TabIndex = 30
        Me.CMD_SAVE.Text = "&Save"
        Me.TT.SetToolTip(Me.CMD_SAVE, "Click To Save The Current Data To A File")
        Me.CMD_SAVE.UseVisualStyleBackColor = False
        '
        'CMD_PRINT
        '
        Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PRINT.Location = New System.Drawing.Point(449, 452)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(143, 25)
        Me.CMD_PRINT.TabIndex = 31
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
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 424)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(179, 25)
        Me.CMD_CALC.TabIndex = 24
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        '
        'CMD_PIPE_INFO
        '
        Me.CMD_PIPE_INFO.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PIPE_INFO.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PIPE_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PIPE_INFO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PIPE_INFO.Location = New System.Drawing.Point(411, 20)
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
        'CMD_SEL_DEN
        '
        Me.CMD_SEL_DEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_DEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_DEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_DEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_DEN.Location = New System.Drawing.Point(125, 92)
        Me.CMD_SEL_DEN.Name = "CMD_SEL_DEN"
        Me.CMD_SEL_DEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_DEN.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_DEN.TabIndex = 12
        Me.CMD_SEL_DEN.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_DEN, "Click To Display A Selection Screen")
        Me.CMD_SEL_DEN.UseVisualStyleBackColor = False
        '
        'DAT_DEN
        '
        Me.DAT_DEN.AcceptsReturn = True
        Me.DAT_DEN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_DEN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DEN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DEN.Location = New System.Drawing.Point(140, 92)
        Me.DAT_DEN.MaxLength = 0
        Me.DAT_DEN.Multiline = True
        Me.DAT_DEN.Name = "DAT_DEN"
        Me.DAT_DEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DEN.Size = New System.Drawing.Size(174, 22)
        Me.DAT_DEN.TabIndex = 13
        Me.DAT_DEN.Text = " "
        Me.TT.SetToolTip(Me.DAT_DEN, "Type A Value Or Click '?' To Display A Selection Screen")
        '
        'UNIT_LST_DENUS
        '
        Me.UNIT_LST_DENUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DENUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DENUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DENUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DENUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DENUS.Location = New System.Drawing.Point(316, 92)
        Me.UNIT_LST_DENUS.Name = "UNIT_LST_DENUS"
        Me.UNIT_LST_DENUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DENUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_DENUS.TabIndex = 14
        Me.TT.SetToolTip(Me.UNIT_LST_DENUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_THICK
        '
        Me.DAT_THICK.AcceptsReturn = True
        Me.DAT_THICK.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_THICK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_THICK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_THICK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_THICK.Location = New System.Drawing.Point(140, 44)
        Me.DAT_THICK.MaxLength = 0
        Me.DAT_THICK.Multiline = True
        Me.DAT_THICK.Name = "DAT_THICK"
        Me.DAT_THICK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_THICK.Size = New System.Drawing.Size(174, 22)
        Me.DAT_THICK.TabIndex = 6
        Me.TT.SetToolTip(Me.DAT_THICK, "Type A Value")
        '
        'UNIT_LST_DUS
        '
        Me.UNIT_LST_DUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DUS.Location = New System.Drawing.Point(316, 20)
        Me.UNIT_LST_DUS.Name = "UNIT_LST_DUS"
        Me.UNIT_LST_DUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_DUS.TabIndex = 3
        Me.TT.SetToolTip(Me.UNIT_LST_DUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_LST_OD
        '
        Me.DAT_LST_OD.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_OD.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_OD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_OD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_OD.Location = New System.Drawing.Point(140, 20)
        Me.DAT_LST_OD.Name = "DAT_LST_OD"
        Me.DAT_LST_OD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_OD.Size = New System.Drawing.Size(174, 22)
        Me.DAT_LST_OD.TabIndex = 2
        Me.TT.SetToolTip(Me.DAT_LST_OD, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection S" &
        "creen")
        '
        'DAT_L
        '
        Me.DAT_L.AcceptsReturn = True
        Me.DAT_L.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_L.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_L.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_L.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_L.Location = New System.Drawing.Point(140, 68)
        Me.DAT_L.MaxLength = 0
        Me.DAT_L.Multiline = True
        Me.DAT_L.Name = "DAT_L"
        Me.DAT_L.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_L.Size = New System.Drawing.Size(174, 22)
        Me.DAT_L.TabIndex = 9
        Me.TT.SetToolTip(Me.DAT_L, "Type A Value")
        '
        'UNIT_LST_LUS
        '
        Me.UNIT_LST_LUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_LUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_LUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_LUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_LUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_LUS.Location = New System.Drawing.Point(316, 68)
        Me.UNIT_LST_LUS.Name = "UNIT_LST_LUS"
        Me.UNIT_LST_LUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_LUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_LUS.TabIndex = 10
        Me.TT.SetToolTip(Me.UNIT_LST_LUS, "Dimensional Units - Select A Unit From The List")
        '
        'CALC_LBL_L
        '
        Me.CALC_LBL_L.AutoSize = True
        Me.CALC_LBL_L.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_L.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_L.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_L.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_L.Location = New System.Drawing.Point(16, 72)
        Me.CALC_LBL_L.Name = "CALC_LBL_L"
        Me.CALC_LBL_L.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_L.Size = New System.Drawing.Size(71, 14)
        Me.CALC_LBL_L.TabIndex = 8
        Me.CALC_LBL_L.Tag = "2"
        Me.CALC_LBL_L.Text = "Span Length:"
        Me.TT.SetToolTip(Me.CALC_LBL_L, "Click To Indicate As Calculated Item")
        '
        'LST_CONTENT
        '
        Me.LST_CONTENT.BackColor = System.Drawing.SystemColors.Window
        Me.LST_CONTENT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_CONTENT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_CONTENT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_CONTENT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_CONTENT.Location = New System.Drawing.Point(100, 92)
        Me.LST_CONTENT.Name = "LST_CONTENT"
        Me.LST_CONTENT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_CONTENT.Size = New System.Drawing.Size(169, 22)
        Me.LST_CONTENT.TabIndex = 10
        Me.TT.SetToolTip(Me.LST_CONTENT, "Select An Item From The List")
        '
        'DAT_CONTWT
        '
        Me.DAT_CONTWT.AcceptsReturn = True
        Me.DAT_CONTWT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CONTWT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CONTWT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CONTWT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CONTWT.Location = New System.Drawing.Point(500, 44)
        Me.DAT_CONTWT.MaxLength = 0
        Me.DAT_CONTWT.Multiline = True
        Me.DAT_CONTWT.Name = "DAT_CONTWT"
        Me.DAT_CONTWT.ReadOnly = True
        Me.DAT_CONTWT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CONTWT.Size = New System.Drawing.Size(209, 22)
        Me.DAT_CONTWT.TabIndex = 9
        Me.DAT_CONTWT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CONTWT, "Calculated Value")
        '
        'FRM_5
        '
        Me.FRM_5.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_5.Controls.Add(Me.LBL_CONTWT)
        Me.FRM_5.Controls.Add(Me.DAT_CONTWT)
        Me.FRM_5.Controls.Add(Me.UNIT_LST_MAXUS)
        Me.FRM_5.Controls.Add(Me.DAT_PIPEWT)
        Me.FRM_5.Controls.Add(Me.DAT_MAXS)
        Me.FRM_5.Controls.Add(Me.DAT_MAXMOM)
        Me.FRM_5.Controls.Add(Me.DAT_MAXDEF)
        Me.FRM_5.Controls.Add(Me.LBL_PIPEWT)
        Me.FRM_5.Controls.Add(Me.LBL_MAXS)
        Me.FRM_5.Controls.Add(Me.LBL_MAXMOM)
        Me.FRM_5.Controls.Add(Me.LBL_MAXDEF)
        Me.FRM_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_5.Location = New System.Drawing.Point(8, 312)
        Me.FRM_5.Name = "FRM_5"
        Me.FRM_5.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_5.Size = New System.Drawing.Size(729, 105)
        Me.FRM_5.TabIndex = 4
        Me.FRM_5.TabStop = False
        Me.FRM_5.Tag = "5"
        Me.FRM_5.Text = "Calculated Values..."
        '
        'LBL_CONTWT
        '
        Me.LBL_CONTWT.AutoSize = True
        Me.LBL_CONTWT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CONTWT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CONTWT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CONTWT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CONTWT.Location = New System.Drawing.Point(388, 48)
        Me.LBL_CONTWT.Name = "LBL_CONTWT"
        Me.LBL_CONTWT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CONTWT.Size = New System.Drawing.Size(89, 14)
        Me.LBL_CONTWT.TabIndex = 10
        Me.LBL_CONTWT.Text = "Contents Weight:"
        '
        'LBL_PIPEWT
        '
        Me.LBL_PIPEWT.AutoSize = True
        Me.LBL_PIPEWT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PIPEWT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PIPEWT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PIPEWT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PIPEWT.Location = New System.Drawing.Point(388, 24)
        Me.LBL_PIPEWT.Name = "LBL_PIPEWT"
        Me.LBL_PIPEWT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PIPEWT.Size = New System.Drawing.Size(66, 14)
        Me.LBL_PIPEWT.TabIndex = 7
        Me.LBL_PIPEWT.Text = "Pipe Weight:"
        '
        'LBL_MAXS
        '
        Me.LBL_MAXS.AutoSize = True
        Me.LBL_MAXS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAXS.Location = New System.Drawing.Point(16, 72)
        Me.LBL_MAXS.Name = "LBL_MAXS"
        Me.LBL_MAXS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXS.Size = New System.Drawing.Size(121, 14)
        Me.LBL_MAXS.TabIndex = 5
        Me.LBL_MAXS.Text = "Maximum Shear Stress:"
        '
        'LBL_MAXMOM
        '
        Me.LBL_MAXMOM.AutoSize = True
        Me.LBL_MAXMOM.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXMOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXMOM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXMOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAXMOM.Location = New System.Drawing.Point(16, 48)
        Me.LBL_MAXMOM.Name = "LBL_MAXMOM"
        Me.LBL_MAXMOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXMOM.Size = New System.Drawing.Size(94, 14)
        Me.LBL_MAXMOM.TabIndex = 3
        Me.LBL_MAXMOM.Text = "Maximum Moment:"
        '
        'LBL_MAXDEF
        '
        Me.LBL_MAXDEF.AutoSize = True
        Me.LBL_MAXDEF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXDEF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXDEF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXDEF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAXDEF.Location = New System.Drawing.Point(16, 24)
        Me.LBL_MAXDEF.Name = "LBL_MAXDEF"
        Me.LBL_MAXDEF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXDEF.Size = New System.Drawing.Size(105, 14)
        Me.LBL_MAXDEF.TabIndex = 0
        Me.LBL_MAXDEF.Text = "Maximum Deflection:"
        '
        'FRM_3
        '
        Me.FRM_3.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_3.Controls.Add(Me.DAT_MB)
        Me.FRM_3.Controls.Add(Me.DAT_RB)
        Me.FRM_3.Controls.Add(Me.DAT_MA)
        Me.FRM_3.Controls.Add(Me.DAT_RA)
        Me.FRM_3.Controls.Add(Me.DAT_LST_ENDB)
        Me.FRM_3.Controls.Add(Me.DAT_LST_ENDA)
        Me.FRM_3.Controls.Add(Me.UNITS_MOM)
        Me.FRM_3.Controls.Add(Me.LBL_SUP)
        Me.FRM_3.Controls.Add(Me.UNITS_REACT)
        Me.FRM_3.Controls.Add(Me.LBL_ENDA)
        Me.FRM_3.Controls.Add(Me.LBL_ENDB)
        Me.FRM_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_3.Location = New System.Drawing.Point(8, 132)
        Me.FRM_3.Name = "FRM_3"
        Me.FRM_3.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_3.Size = New System.Drawing.Size(729, 93)
        Me.FRM_3.TabIndex = 2
        Me.FRM_3.TabStop = False
        Me.FRM_3.Tag = "3"
        Me.FRM_3.Text = "End Conditions..."
        '
        'UNITS_MOM
        '
        Me.UNITS_MOM.AutoSize = True
        Me.UNITS_MOM.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_MOM.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_MOM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_MOM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_MOM.Location = New System.Drawing.Point(540, 16)
        Me.UNITS_MOM.Name = "UNITS_MOM"
        Me.UNITS_MOM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_MOM.Size = New System.Drawing.Size(53, 14)
        Me.UNITS_MOM.TabIndex = 2
        Me.UNITS_MOM.Text = "Moment..."
        '
        'LBL_SUP
        '
        Me.LBL_SUP.AutoSize = True
        Me.LBL_SUP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SUP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SUP.Location = New System.Drawing.Point(16, 16)
        Me.LBL_SUP.Name = "LBL_SUP"
        Me.LBL_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SUP.Size = New System.Drawing.Size(81, 14)
        Me.LBL_SUP.TabIndex = 0
        Me.LBL_SUP.Text = "Support Style..."
        '
        'UNITS_REACT
        '
        Me.UNITS_REACT.AutoSize = True
        Me.UNITS_REACT.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_REACT.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_REACT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_REACT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_REACT.Location = New System.Drawing.Point(356, 16)
        Me.UNITS_REACT.Name = "UNITS_REACT"
        Me.UNITS_REACT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_REACT.Size = New System.Drawing.Size(58, 14)
        Me.UNITS_REACT.TabIndex = 1
        Me.UNITS_REACT.Text = "Reaction..."
        '
        'LBL_ENDA
        '
        Me.LBL_ENDA.AutoSize = True
        Me.LBL_ENDA.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ENDA.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ENDA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ENDA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ENDA.Location = New System.Drawing.Point(20, 36)
        Me.LBL_ENDA.Name = "LBL_ENDA"
        Me.LBL_ENDA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ENDA.Size = New System.Drawing.Size(18, 14)
        Me.LBL_ENDA.TabIndex = 3
        Me.LBL_ENDA.Text = "A:"
        '
        'LBL_ENDB
        '
        Me.LBL_ENDB.AutoSize = True
        Me.LBL_ENDB.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ENDB.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ENDB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ENDB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ENDB.Location = New System.Drawing.Point(20, 60)
        Me.LBL_ENDB.Name = "LBL_ENDB"
        Me.LBL_ENDB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ENDB.Size = New System.Drawing.Size(17, 14)
        Me.LBL_ENDB.TabIndex = 7
        Me.LBL_ENDB.Text = "B:"
        '
        'FRM_2
        '
        Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_2.Controls.Add(Me.LBL_CONTENT)
        Me.FRM_2.Controls.Add(Me.LST_CONTENT)
        Me.FRM_2.Controls.Add(Me.DAT_LOC)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_WTLUS)
        Me.FRM_2.Controls.Add(Me.DAT_PTLD)
        Me.FRM_2.Controls.Add(Me.DAT_LOAD)
        Me.FRM_2.Controls.Add(Me.UNITS_LOC)
        Me.FRM_2.Controls.Add(Me.LBL_LOC)
        Me.FRM_2.Controls.Add(Me.CALC_LBL_PTLD)
        Me.FRM_2.Controls.Add(Me.CALC_LBL_LOAD)
        Me.FRM_2.Controls.Add(Me.UNITS_PTLD)
        Me.FRM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_2.Location = New System.Drawing.Point(452, 4)
        Me.FRM_2.Name = "FRM_2"
        Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_2.Size = New System.Drawing.Size(285, 125)
        Me.FRM_2.TabIndex = 1
        Me.FRM_2.TabStop = False
        Me.FRM_2.Tag = "1"
        Me.FRM_2.Text = "Loading Data..."
        '
        'LBL_CONTENT
        '
        Me.LBL_CONTENT.AutoSize = True
        Me.LBL_CONTENT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CONTENT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CONTENT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CONTENT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CONTENT.Location = New System.Drawing.Point(16, 96)
        Me.LBL_CONTENT.Name = "LBL_CONTENT"
        Me.LBL_CONTENT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CONTENT.Size = New System.Drawing.Size(53, 14)
        Me.LBL_CONTENT.TabIndex = 9
        Me.LBL_CONTENT.Text = "Contents:"
        '
        'UNITS_LOC
        '
        Me.UNITS_LOC.AutoSize = True
        Me.UNITS_LOC.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_LOC.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_LOC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_LOC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_LOC.Location = New System.Drawing.Point(180, 72)
        Me.UNITS_LOC.Name = "UNITS_LOC"
        Me.UNITS_LOC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_LOC.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_LOC.TabIndex = 8
        Me.UNITS_LOC.Text = "Units"
        '
        'LBL_LOC
        '
        Me.LBL_LOC.AutoSize = True
        Me.LBL_LOC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_LOC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LOC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_LOC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_LOC.Location = New System.Drawing.Point(16, 72)
        Me.LBL_LOC.Name = "LBL_LOC"
        Me.LBL_LOC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LOC.Size = New System.Drawing.Size(51, 14)
        Me.LBL_LOC.TabIndex = 6
        Me.LBL_LOC.Text = "Location:"
        '
        'UNITS_PTLD
        '
        Me.UNITS_PTLD.AutoSize = True
        Me.UNITS_PTLD.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_PTLD.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_PTLD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_PTLD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_PTLD.Location = New System.Drawing.Point(180, 48)
        Me.UNITS_PTLD.Name = "UNITS_PTLD"
        Me.UNITS_PTLD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_PTLD.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_PTLD.TabIndex = 5
        Me.UNITS_PTLD.Text = "Units"
        '
        'FRM_4
        '
        Me.FRM_4.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_4.Controls.Add(Me.CMD_SEL_MOD)
        Me.FRM_4.Controls.Add(Me.CMD_SEL_SMYS)
        Me.FRM_4.Controls.Add(Me.DAT_SMYS)
        Me.FRM_4.Controls.Add(Me.DAT_MOD)
        Me.FRM_4.Controls.Add(Me.UNIT_LST_MUS)
        Me.FRM_4.Controls.Add(Me.DAT_PSMYS)
        Me.FRM_4.Controls.Add(Me.UNIT_LST_SUS)
        Me.FRM_4.Controls.Add(Me.DAT_BSTRESS)
        Me.FRM_4.Controls.Add(Me.LBL_MOD)
        Me.FRM_4.Controls.Add(Me.UNITS_BSTRESS)
        Me.FRM_4.Controls.Add(Me.CALC_LBL_PSMYS)
        Me.FRM_4.Controls.Add(Me.CALC_LBL_BSTRESS)
        Me.FRM_4.Controls.Add(Me.CALC_LBL_SMYS)
        Me.FRM_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_4.Location = New System.Drawing.Point(8, 228)
        Me.FRM_4.Name = "FRM_4"
        Me.FRM_4.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_4.Size = New System.Drawing.Size(729, 81)
        Me.FRM_4.TabIndex = 3
        Me.FRM_4.TabStop = False
        Me.FRM_4.Tag = "0"
        Me.FRM_4.Text = "Pipe Stress..."
        '
        'LBL_MOD
        '
        Me.LBL_MOD.AutoSize = True
        Me.LBL_MOD.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MOD.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MOD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MOD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MOD.Location = New System.Drawing.Point(16, 24)
        Me.LBL_MOD.Name = "LBL_MOD"
        Me.LBL_MOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MOD.Size = New System.Drawing.Size(110, 14)
        Me.LBL_MOD.TabIndex = 0
        Me.LBL_MOD.Text = "Modulus Of Elasticity:"
        '
        'UNITS_BSTRESS
        '
        Me.UNITS_BSTRESS.AutoSize = True
        Me.UNITS_BSTRESS.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_BSTRESS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_BSTRESS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_BSTRESS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_BSTRESS.Location = New System.Drawing.Point(636, 24)
        Me.UNITS_BSTRESS.Name = "UNITS_BSTRESS"
        Me.UNITS_BSTRESS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_BSTRESS.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_BSTRESS.TabIndex = 10
        Me.UNITS_BSTRESS.Text = "Units"
        '
        'FRM_1
        '
        Me.FRM_1.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_1.Controls.Add(Me.CMD_PIPE_INFO)
        Me.FRM_1.Controls.Add(Me.CMD_SEL_PIPE)
        Me.FRM_1.Controls.Add(Me.CMD_SEL_DEN)
        Me.FRM_1.Controls.Add(Me.DAT_DEN)
        Me.FRM_1.Controls.Add(Me.UNIT_LST_DENUS)
        Me.FRM_1.Controls.Add(Me.DAT_THICK)
        Me.FRM_1.Controls.Add(Me.UNIT_LST_DUS)
        Me.FRM_1.Controls.Add(Me.DAT_LST_OD)
        Me.FRM_1.Controls.Add(Me.DAT_L)
        Me.FRM_1.Controls.Add(Me.UNIT_LST_LUS)
        Me.FRM_1.Controls.Add(Me.LBL_DEN)
        Me.FRM_1.Controls.Add(Me.LBL_OD)
        Me.FRM_1.Controls.Add(Me.LBL_THICK)
        Me.FRM_1.Controls.Add(Me.UNITS_THICK)
        Me.FRM_1.Controls.Add(Me.CALC_LBL_L)
        Me.FRM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_1.Location = New System.Drawing.Point(8, 4)
        Me.FRM_1.Name = "FRM_1"
        Me.FRM_1.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_1.Size = New System.Drawing.Size(437, 125)
        Me.FRM_1.TabIndex = 0
        Me.FRM_1.TabStop = False
        Me.FRM_1.Tag = "2"
        Me.FRM_1.Text = "Pipe Data..."
        '
        'LBL_DEN
        '
        Me.LBL_DEN.AutoSize = True
        Me.LBL_DEN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DEN.Location = New System.Drawing.Point(16, 96)
        Me.LBL_DEN.Name = "LBL_DEN"
        Me.LBL_DEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DEN.Size = New System.Drawing.Size(86, 14)
        Me.LBL_DEN.TabIndex = 11
        Me.LBL_DEN.Text = "Material Density:"
        '
        'LBL_OD
        '
        Me.LBL_OD.AutoSize = True
        Me.LBL_OD.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OD.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OD.Location = New System.Drawing.Point(16, 24)
        Me.LBL_OD.Name = "LBL_OD"
        Me.LBL_OD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OD.Size = New System.Drawing.Size(92, 14)
        Me.LBL_OD.TabIndex = 0
        Me.LBL_OD.Text = "Outside Diameter:"
        '
        'LBL_THICK
        '
        Me.LBL_THICK.AutoSize = True
        Me.LBL_THICK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_THICK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_THICK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_THICK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_THICK.Location = New System.Drawing.Point(16, 48)
        Me.LBL_THICK.Name = "LBL_THICK"
        Me.LBL_THICK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_THICK.Size = New System.Drawing.Size(82, 14)
        Me.LBL_THICK.TabIndex = 5
        Me.LBL_THICK.Text = "Wall Thickness:"
        '
        'UNITS_THICK
        '
        Me.UNITS_THICK.AutoSize = True
        Me.UNITS_THICK.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_THICK.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_THICK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_THICK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_THICK.Location = New System.Drawing.Point(320, 48)
        Me.UNITS_THICK.Name = "UNITS_THICK"
        Me.UNITS_THICK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_THICK.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_THICK.TabIndex = 7
        Me.UNITS_THICK.Text = "Units"
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(712, 452)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 33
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
        'CalcBendStress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(746, 496)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.FRM_5)
        Me.Controls.Add(Me.FRM_3)
        Me.Controls.Add(Me.FRM_2)
        Me.Controls.Add(Me.FRM_4)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Controls.Add(Me.FRM_1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(6, 99)
        Me.MaximizeBox = False
        Me.Name = "CalcBendStress"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Bending Stress For Spans..."
        Me.FRM_5.ResumeLayout(False)
        Me.FRM_5.PerformLayout()
        Me.FRM_3.ResumeLayout(False)
        Me.FRM_3.PerformLayout()
        Me.FRM_2.ResumeLayout(False)
        Me.FRM_2.PerformLayout()
        Me.FRM_4.ResumeLayout(False)
        Me.FRM_4.PerformLayout()
        Me.FRM_1.ResumeLayout(False)
        Me.FRM_1.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
