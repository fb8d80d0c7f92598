Partial Class CalcBlowDown
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcBlowDown))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_BASE = New System.Windows.Forms.Button()
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.UNIT_LST_VOLUS = New System.Windows.Forms.ComboBox()
        Me.DAT_VOLREM = New System.Windows.Forms.TextBox()
        Me.DAT_VOLOUT = New System.Windows.Forms.TextBox()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_SEL_PIPE3 = New System.Windows.Forms.Button()
        Me.CMD_PIPE_INFO3 = New System.Windows.Forms.Button()
        Me.CMD_SEL_PIPE2 = New System.Windows.Forms.Button()
        Me.CMD_PIPE_INFO2 = New System.Windows.Forms.Button()
        Me.CMD_SEL_PIPE = New System.Windows.Forms.Button()
        Me.CMD_PIPE_INFO = New System.Windows.Forms.Button()
        Me.UNIT_LST_DUS = New System.Windows.Forms.ComboBox()
        Me.CK_D3 = New System.Windows.Forms.CheckBox()
        Me.CK_D2 = New System.Windows.Forms.CheckBox()
        Me.DAT_LST_D3 = New System.Windows.Forms.ComboBox()
        Me.DAT_LST_CF3 = New System.Windows.Forms.ComboBox()
        Me.DAT_LST_D2 = New System.Windows.Forms.ComboBox()
        Me.DAT_LST_CF2 = New System.Windows.Forms.ComboBox()
        Me.DAT_LST_CHOKE = New System.Windows.Forms.ComboBox()
        Me.DAT_LST_DIN = New System.Windows.Forms.ComboBox()
        Me.CALC_LBL_CHOKE = New System.Windows.Forms.Label()
        Me.CALC_LBL_DIN = New System.Windows.Forms.Label()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox()
        Me.DAT_T = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
        Me.DAT_Z = New System.Windows.Forms.TextBox()
        Me.DAT_PF = New System.Windows.Forms.TextBox()
        Me.COMP_SEG = New System.Windows.Forms.ListBox()
        Me.CMD_ADD = New System.Windows.Forms.Button()
        Me.CMD_DEL = New System.Windows.Forms.Button()
        Me.CMD_INSERT = New System.Windows.Forms.Button()
        Me.CMD_CLRSEG = New System.Windows.Forms.Button()
        Me.DAT_PI = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
        Me.CALC_LBL_PF = New System.Windows.Forms.Label()
        Me.CALC_LBL_PI = New System.Windows.Forms.Label()
        Me.UNIT_LST_TIMEUS = New System.Windows.Forms.ComboBox()
        Me.DAT_TIME = New System.Windows.Forms.TextBox()
        Me.CALC_LBL_TIME = New System.Windows.Forms.Label()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.FRM_CALC = New System.Windows.Forms.GroupBox()
        Me.LBL_VOLREM = New System.Windows.Forms.Label()
        Me.LBL_VOLOUT = New System.Windows.Forms.Label()
        Me.FRM_STACK = New System.Windows.Forms.GroupBox()
        Me.LBL_CF3 = New System.Windows.Forms.Label()
        Me.UNITS_D3 = New System.Windows.Forms.Label()
        Me.LBL_CF2 = New System.Windows.Forms.Label()
        Me.UNITS_D2 = New System.Windows.Forms.Label()
        Me.LBL_Z = New System.Windows.Forms.Label()
        Me.LBL_T = New System.Windows.Forms.Label()
        Me.UNITS_PF = New System.Windows.Forms.Label()
        Me.FRM_TIME = New System.Windows.Forms.GroupBox()
        Me.FRM_SEGMENT = New System.Windows.Forms.GroupBox()
        Me.FRM_COND = New System.Windows.Forms.GroupBox()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRM_CALC.SuspendLayout()
        Me.FRM_STACK.SuspendLayout()
        Me.FRM_TIME.SuspendLayout()
        Me.FRM_SEGMENT.SuspendLayout()
        Me.FRM_COND.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_BASE
        '
        Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BASE.Location = New System.Drawing.Point(147, 408)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(135, 25)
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
        Me.CMD_HELP.Location = New System.Drawing.Point(425, 408)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(135, 25)
        Me.CMD_HELP.TabIndex = 7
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
        Me.CMD_CLEAR.Location = New System.Drawing.Point(286, 408)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(135, 25)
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 436)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(135, 25)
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
        Me.CMD_NOTE.Location = New System.Drawing.Point(564, 408)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(137, 25)
        Me.CMD_NOTE.TabIndex = 8
        Me.CMD_NOTE.Text = "No&tes"
        Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
        Me.CMD_NOTE.UseVisualStyleBackColor = False
        '
        'UNIT_LST_VOLUS
        '
        Me.UNIT_LST_VOLUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VOLUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VOLUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VOLUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VOLUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VOLUS.Location = New System.Drawing.Point(212, 20)
        Me.UNIT_LST_VOLUS.Name = "UNIT_LST_VOLUS"
        Me.UNIT_LST_VOLUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VOLUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_VOLUS.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_VOLUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_VOLREM
        '
        Me.DAT_VOLREM.AcceptsReturn = True
        Me.DAT_VOLREM.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VOLREM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VOLREM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VOLREM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VOLREM.Location = New System.Drawing.Point(492, 20)
        Me.DAT_VOLREM.MaxLength = 0
        Me.DAT_VOLREM.Multiline = True
        Me.DAT_VOLREM.Name = "DAT_VOLREM"
        Me.DAT_VOLREM.ReadOnly = True
        Me.DAT_VOLREM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VOLREM.Size = New System.Drawing.Size(185, 22)
        Me.DAT_VOLREM.TabIndex = 4
        Me.DAT_VOLREM.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VOLREM, "Calculated Value")
        '
        'DAT_VOLOUT
        '
        Me.DAT_VOLOUT.AcceptsReturn = True
        Me.DAT_VOLOUT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VOLOUT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VOLOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VOLOUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VOLOUT.Location = New System.Drawing.Point(116, 20)
        Me.DAT_VOLOUT.MaxLength = 0
        Me.DAT_VOLOUT.Multiline = True
        Me.DAT_VOLOUT.Name = "DAT_VOLOUT"
        Me.DAT_VOLOUT.ReadOnly = True
        Me.DAT_VOLOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VOLOUT.Size = New System.Drawing.Size(93, 22)
        Me.DAT_VOLOUT.TabIndex = 1
        Me.DAT_VOLOUT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VOLOUT, "Calculated Value")
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(147, 436)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(135, 25)
        Me.CMD_OPEN.TabIndex = 10
        Me.CMD_OPEN.Text = "&Open"
        Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
        Me.CMD_OPEN.UseVisualStyleBackColor = False
        '
        'CMD_SEL_PIPE3
        '
        Me.CMD_SEL_PIPE3.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_PIPE3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_PIPE3.Enabled = False
        Me.CMD_SEL_PIPE3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_PIPE3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_PIPE3.Location = New System.Drawing.Point(101, 68)
        Me.CMD_SEL_PIPE3.Name = "CMD_SEL_PIPE3"
        Me.CMD_SEL_PIPE3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_PIPE3.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_PIPE3.TabIndex = 15
        Me.CMD_SEL_PIPE3.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_PIPE3, "Click To Display A Selection Screen")
        Me.CMD_SEL_PIPE3.UseVisualStyleBackColor = False
        '
        'CMD_PIPE_INFO3
        '
        Me.CMD_PIPE_INFO3.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PIPE_INFO3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PIPE_INFO3.Enabled = False
        Me.CMD_PIPE_INFO3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PIPE_INFO3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PIPE_INFO3.Location = New System.Drawing.Point(384, 68)
        Me.CMD_PIPE_INFO3.Name = "CMD_PIPE_INFO3"
        Me.CMD_PIPE_INFO3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PIPE_INFO3.Size = New System.Drawing.Size(13, 20)
        Me.CMD_PIPE_INFO3.TabIndex = 18
        Me.CMD_PIPE_INFO3.Text = "i"
        Me.TT.SetToolTip(Me.CMD_PIPE_INFO3, "Click To Display The Device Data")
        Me.CMD_PIPE_INFO3.UseVisualStyleBackColor = False
        '
        'CMD_SEL_PIPE2
        '
        Me.CMD_SEL_PIPE2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_PIPE2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_PIPE2.Enabled = False
        Me.CMD_SEL_PIPE2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_PIPE2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_PIPE2.Location = New System.Drawing.Point(101, 44)
        Me.CMD_SEL_PIPE2.Name = "CMD_SEL_PIPE2"
        Me.CMD_SEL_PIPE2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_PIPE2.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_PIPE2.TabIndex = 8
        Me.CMD_SEL_PIPE2.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_PIPE2, "Click To Display A Selection Screen")
        Me.CMD_SEL_PIPE2.UseVisualStyleBackColor = False
        '
        'CMD_PIPE_INFO2
        '
        Me.CMD_PIPE_INFO2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PIPE_INFO2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PIPE_INFO2.Enabled = False
        Me.CMD_PIPE_INFO2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PIPE_INFO2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PIPE_INFO2.Location = New System.Drawing.Point(383, 44)
        Me.CMD_PIPE_INFO2.Name = "CMD_PIPE_INFO2"
        Me.CMD_PIPE_INFO2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PIPE_INFO2.Size = New System.Drawing.Size(13, 20)
        Me.CMD_PIPE_INFO2.TabIndex = 11
        Me.CMD_PIPE_INFO2.Text = "i"
        Me.TT.SetToolTip(Me.CMD_PIPE_INFO2, "Click To Display The Device Data")
        Me.CMD_PIPE_INFO2.UseVisualStyleBackColor = False
        '
        'CMD_SEL_PIPE
        '
        Me.CMD_SEL_PIPE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_PIPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_PIPE.Location = New System.Drawing.Point(101, 20)
        Me.CMD_SEL_PIPE.Name = "CMD_SEL_PIPE"
        Me.CMD_SEL_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_PIPE.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_PIPE.TabIndex = 1
        Me.CMD_SEL_PIPE.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_PIPE, "Click To Display A Selection Screen")
        Me.CMD_SEL_PIPE.UseVisualStyleBackColor = False
        '
        'CMD_PIPE_INFO
        '
        Me.CMD_PIPE_INFO.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PIPE_INFO.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PIPE_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PIPE_INFO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PIPE_INFO.Location = New System.Drawing.Point(383, 20)
        Me.CMD_PIPE_INFO.Name = "CMD_PIPE_INFO"
        Me.CMD_PIPE_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PIPE_INFO.Size = New System.Drawing.Size(13, 20)
        Me.CMD_PIPE_INFO.TabIndex = 4
        Me.CMD_PIPE_INFO.Text = "i"
        Me.TT.SetToolTip(Me.CMD_PIPE_INFO, "Click To Display The Device Data")
        Me.CMD_PIPE_INFO.UseVisualStyleBackColor = False
        '
        'UNIT_LST_DUS
        '
        Me.UNIT_LST_DUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DUS.Location = New System.Drawing.Point(288, 20)
        Me.UNIT_LST_DUS.Name = "UNIT_LST_DUS"
        Me.UNIT_LST_DUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_DUS.TabIndex = 3
        Me.TT.SetToolTip(Me.UNIT_LST_DUS, "Dimensional Units - Select A Unit From The List")
        '
        'CK_D3
        '
        Me.CK_D3.BackColor = System.Drawing.SystemColors.Control
        Me.CK_D3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_D3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_D3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_D3.Location = New System.Drawing.Point(16, 72)
        Me.CK_D3.Name = "CK_D3"
        Me.CK_D3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_D3.Size = New System.Drawing.Size(93, 17)
        Me.CK_D3.TabIndex = 14
        Me.CK_D3.Text = "Diameter:"
        Me.TT.SetToolTip(Me.CK_D3, "Select To Add A Third Stack")
        Me.CK_D3.UseVisualStyleBackColor = False
        '
        'CK_D2
        '
        Me.CK_D2.BackColor = System.Drawing.SystemColors.Control
        Me.CK_D2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_D2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_D2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_D2.Location = New System.Drawing.Point(16, 48)
        Me.CK_D2.Name = "CK_D2"
        Me.CK_D2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_D2.Size = New System.Drawing.Size(89, 17)
        Me.CK_D2.TabIndex = 7
        Me.CK_D2.Text = "Diameter:"
        Me.TT.SetToolTip(Me.CK_D2, "Select To Add A Second Stack")
        Me.CK_D2.UseVisualStyleBackColor = False
        '
        'DAT_LST_D3
        '
        Me.DAT_LST_D3.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_D3.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_D3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_D3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_D3.Location = New System.Drawing.Point(116, 68)
        Me.DAT_LST_D3.Name = "DAT_LST_D3"
        Me.DAT_LST_D3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_D3.Size = New System.Drawing.Size(169, 22)
        Me.DAT_LST_D3.TabIndex = 16
        Me.TT.SetToolTip(Me.DAT_LST_D3, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection S" &
        "creen")
        '
        'DAT_LST_CF3
        '
        Me.DAT_LST_CF3.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_CF3.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_CF3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_CF3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_CF3.Location = New System.Drawing.Point(492, 68)
        Me.DAT_LST_CF3.Name = "DAT_LST_CF3"
        Me.DAT_LST_CF3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_CF3.Size = New System.Drawing.Size(185, 22)
        Me.DAT_LST_CF3.TabIndex = 20
        Me.TT.SetToolTip(Me.DAT_LST_CF3, "Type A Value Or Select An Item From The List")
        '
        'DAT_LST_D2
        '
        Me.DAT_LST_D2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_D2.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_D2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_D2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_D2.Location = New System.Drawing.Point(116, 44)
        Me.DAT_LST_D2.Name = "DAT_LST_D2"
        Me.DAT_LST_D2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_D2.Size = New System.Drawing.Size(169, 22)
        Me.DAT_LST_D2.TabIndex = 9
        Me.TT.SetToolTip(Me.DAT_LST_D2, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection S" &
        "creen")
        '
        'DAT_LST_CF2
        '
        Me.DAT_LST_CF2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_CF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_CF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_CF2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_CF2.Location = New System.Drawing.Point(492, 44)
        Me.DAT_LST_CF2.Name = "DAT_LST_CF2"
        Me.DAT_LST_CF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_CF2.Size = New System.Drawing.Size(185, 22)
        Me.DAT_LST_CF2.TabIndex = 13
        Me.TT.SetToolTip(Me.DAT_LST_CF2, "Type A Value Or Select An Item From The List")
        '
        'DAT_LST_CHOKE
        '
        Me.DAT_LST_CHOKE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_CHOKE.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_CHOKE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_CHOKE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_CHOKE.Location = New System.Drawing.Point(492, 20)
        Me.DAT_LST_CHOKE.Name = "DAT_LST_CHOKE"
        Me.DAT_LST_CHOKE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_CHOKE.Size = New System.Drawing.Size(185, 22)
        Me.DAT_LST_CHOKE.TabIndex = 6
        Me.TT.SetToolTip(Me.DAT_LST_CHOKE, "Type A Value Or Select An Item From The List")
        '
        'DAT_LST_DIN
        '
        Me.DAT_LST_DIN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_DIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_DIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_DIN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_DIN.Location = New System.Drawing.Point(116, 20)
        Me.DAT_LST_DIN.Name = "DAT_LST_DIN"
        Me.DAT_LST_DIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_DIN.Size = New System.Drawing.Size(169, 22)
        Me.DAT_LST_DIN.TabIndex = 2
        Me.TT.SetToolTip(Me.DAT_LST_DIN, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection S" &
        "creen")
        '
        'CALC_LBL_CHOKE
        '
        Me.CALC_LBL_CHOKE.AutoSize = True
        Me.CALC_LBL_CHOKE.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_CHOKE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_CHOKE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_CHOKE.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_CHOKE.Location = New System.Drawing.Point(407, 24)
        Me.CALC_LBL_CHOKE.Name = "CALC_LBL_CHOKE"
        Me.CALC_LBL_CHOKE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_CHOKE.Size = New System.Drawing.Size(74, 14)
        Me.CALC_LBL_CHOKE.TabIndex = 5
        Me.CALC_LBL_CHOKE.Tag = "3"
        Me.CALC_LBL_CHOKE.Text = "Choke Factor:"
        Me.TT.SetToolTip(Me.CALC_LBL_CHOKE, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_DIN
        '
        Me.CALC_LBL_DIN.AutoSize = True
        Me.CALC_LBL_DIN.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_DIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_DIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_DIN.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_DIN.Location = New System.Drawing.Point(16, 24)
        Me.CALC_LBL_DIN.Name = "CALC_LBL_DIN"
        Me.CALC_LBL_DIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_DIN.Size = New System.Drawing.Size(52, 14)
        Me.CALC_LBL_DIN.TabIndex = 0
        Me.CALC_LBL_DIN.Tag = "2"
        Me.CALC_LBL_DIN.Text = "Diameter:"
        Me.TT.SetToolTip(Me.CALC_LBL_DIN, "Click To Indicate As Calculated Item")
        '
        'CMD_CLOSE
        '
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(564, 436)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(108, 25)
        Me.CMD_CLOSE.TabIndex = 13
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(286, 436)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(135, 25)
        Me.CMD_SAVE.TabIndex = 11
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(425, 436)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(135, 25)
        Me.CMD_PRINT.TabIndex = 12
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
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 408)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(135, 25)
        Me.CMD_CALC.TabIndex = 4
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        '
        'UNIT_LST_TUS
        '
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(216, 92)
        Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
        Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_TUS.TabIndex = 19
        Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_T
        '
        Me.DAT_T.AcceptsReturn = True
        Me.DAT_T.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_T.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T.Location = New System.Drawing.Point(108, 92)
        Me.DAT_T.MaxLength = 0
        Me.DAT_T.Multiline = True
        Me.DAT_T.Name = "DAT_T"
        Me.DAT_T.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T.Size = New System.Drawing.Size(106, 22)
        Me.DAT_T.TabIndex = 18
        Me.DAT_T.Text = " "
        Me.TT.SetToolTip(Me.DAT_T, "Type A Value")
        '
        'UNIT_LST_ZUS
        '
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(216, 68)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_ZUS.TabIndex = 16
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_Z
        '
        Me.DAT_Z.AcceptsReturn = True
        Me.DAT_Z.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z.Location = New System.Drawing.Point(108, 68)
        Me.DAT_Z.MaxLength = 0
        Me.DAT_Z.Multiline = True
        Me.DAT_Z.Name = "DAT_Z"
        Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z.Size = New System.Drawing.Size(106, 22)
        Me.DAT_Z.TabIndex = 15
        Me.DAT_Z.Text = " "
        Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
        '
        'DAT_PF
        '
        Me.DAT_PF.AcceptsReturn = True
        Me.DAT_PF.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PF.Location = New System.Drawing.Point(108, 44)
        Me.DAT_PF.MaxLength = 0
        Me.DAT_PF.Multiline = True
        Me.DAT_PF.Name = "DAT_PF"
        Me.DAT_PF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PF.Size = New System.Drawing.Size(106, 22)
        Me.DAT_PF.TabIndex = 12
        Me.DAT_PF.Text = " "
        Me.TT.SetToolTip(Me.DAT_PF, "Type A Value")
        '
        'COMP_SEG
        '
        Me.COMP_SEG.BackColor = System.Drawing.SystemColors.Window
        Me.COMP_SEG.Cursor = System.Windows.Forms.Cursors.Default
        Me.COMP_SEG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMP_SEG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.COMP_SEG.ItemHeight = 14
        Me.COMP_SEG.Location = New System.Drawing.Point(16, 20)
        Me.COMP_SEG.Name = "COMP_SEG"
        Me.COMP_SEG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.COMP_SEG.Size = New System.Drawing.Size(321, 74)
        Me.COMP_SEG.TabIndex = 2
        Me.TT.SetToolTip(Me.COMP_SEG, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        '
        'CMD_ADD
        '
        Me.CMD_ADD.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_ADD.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ADD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ADD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ADD.Location = New System.Drawing.Point(16, 101)
        Me.CMD_ADD.Name = "CMD_ADD"
        Me.CMD_ADD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ADD.Size = New System.Drawing.Size(159, 25)
        Me.CMD_ADD.TabIndex = 3
        Me.CMD_ADD.Text = "Add"
        Me.TT.SetToolTip(Me.CMD_ADD, "Click To Add An Item To The List")
        Me.CMD_ADD.UseVisualStyleBackColor = False
        '
        'CMD_DEL
        '
        Me.CMD_DEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_DEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_DEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_DEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_DEL.Location = New System.Drawing.Point(179, 101)
        Me.CMD_DEL.Name = "CMD_DEL"
        Me.CMD_DEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_DEL.Size = New System.Drawing.Size(158, 25)
        Me.CMD_DEL.TabIndex = 4
        Me.CMD_DEL.Text = "Delete"
        Me.TT.SetToolTip(Me.CMD_DEL, "Click To Delete The Selected Item From The List")
        Me.CMD_DEL.UseVisualStyleBackColor = False
        '
        'CMD_INSERT
        '
        Me.CMD_INSERT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INSERT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INSERT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INSERT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INSERT.Location = New System.Drawing.Point(16, 129)
        Me.CMD_INSERT.Name = "CMD_INSERT"
        Me.CMD_INSERT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INSERT.Size = New System.Drawing.Size(159, 25)
        Me.CMD_INSERT.TabIndex = 5
        Me.CMD_INSERT.Text = "Insert"
        Me.TT.SetToolTip(Me.CMD_INSERT, "Click To Insert An Item To The List")
        Me.CMD_INSERT.UseVisualStyleBackColor = False
        '
        'CMD_CLRSEG
        '
        Me.CMD_CLRSEG.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLRSEG.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLRSEG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLRSEG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLRSEG.Location = New System.Drawing.Point(179, 129)
        Me.CMD_CLRSEG.Name = "CMD_CLRSEG"
        Me.CMD_CLRSEG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLRSEG.Size = New System.Drawing.Size(158, 25)
        Me.CMD_CLRSEG.TabIndex = 6
        Me.CMD_CLRSEG.Text = "Clear"
        Me.TT.SetToolTip(Me.CMD_CLRSEG, "Click To Clear The List")
        Me.CMD_CLRSEG.UseVisualStyleBackColor = False
        '
        'DAT_PI
        '
        Me.DAT_PI.AcceptsReturn = True
        Me.DAT_PI.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PI.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PI.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PI.Location = New System.Drawing.Point(108, 20)
        Me.DAT_PI.MaxLength = 0
        Me.DAT_PI.Multiline = True
        Me.DAT_PI.Name = "DAT_PI"
        Me.DAT_PI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PI.Size = New System.Drawing.Size(106, 22)
        Me.DAT_PI.TabIndex = 9
        Me.DAT_PI.Text = " "
        Me.TT.SetToolTip(Me.DAT_PI, "Type A Value")
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(216, 20)
        Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
        Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_PUS.Sorted = True
        Me.UNIT_LST_PUS.TabIndex = 10
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
        '
        'CALC_LBL_PF
        '
        Me.CALC_LBL_PF.AutoSize = True
        Me.CALC_LBL_PF.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_PF.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_PF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_PF.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_PF.Location = New System.Drawing.Point(16, 48)
        Me.CALC_LBL_PF.Name = "CALC_LBL_PF"
        Me.CALC_LBL_PF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_PF.Size = New System.Drawing.Size(79, 14)
        Me.CALC_LBL_PF.TabIndex = 11
        Me.CALC_LBL_PF.Tag = "1"
        Me.CALC_LBL_PF.Text = "Final Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_PF, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_PI
        '
        Me.CALC_LBL_PI.AutoSize = True
        Me.CALC_LBL_PI.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_PI.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_PI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_PI.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_PI.Location = New System.Drawing.Point(16, 24)
        Me.CALC_LBL_PI.Name = "CALC_LBL_PI"
        Me.CALC_LBL_PI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_PI.Size = New System.Drawing.Size(80, 14)
        Me.CALC_LBL_PI.TabIndex = 8
        Me.CALC_LBL_PI.Tag = "0"
        Me.CALC_LBL_PI.Text = "Initial Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_PI, "Click To Indicate As Calculated Item")
        '
        'UNIT_LST_TIMEUS
        '
        Me.UNIT_LST_TIMEUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TIMEUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TIMEUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TIMEUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TIMEUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TIMEUS.Location = New System.Drawing.Point(384, 20)
        Me.UNIT_LST_TIMEUS.Name = "UNIT_LST_TIMEUS"
        Me.UNIT_LST_TIMEUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TIMEUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_TIMEUS.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_TIMEUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_TIME
        '
        Me.DAT_TIME.AcceptsReturn = True
        Me.DAT_TIME.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TIME.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TIME.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TIME.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TIME.Location = New System.Drawing.Point(288, 20)
        Me.DAT_TIME.MaxLength = 0
        Me.DAT_TIME.Multiline = True
        Me.DAT_TIME.Name = "DAT_TIME"
        Me.DAT_TIME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TIME.Size = New System.Drawing.Size(93, 22)
        Me.DAT_TIME.TabIndex = 1
        Me.TT.SetToolTip(Me.DAT_TIME, "Type A Value")
        '
        'CALC_LBL_TIME
        '
        Me.CALC_LBL_TIME.AutoSize = True
        Me.CALC_LBL_TIME.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_TIME.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_TIME.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_TIME.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_TIME.Location = New System.Drawing.Point(16, 24)
        Me.CALC_LBL_TIME.Name = "CALC_LBL_TIME"
        Me.CALC_LBL_TIME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_TIME.Size = New System.Drawing.Size(229, 14)
        Me.CALC_LBL_TIME.TabIndex = 0
        Me.CALC_LBL_TIME.Tag = "8"
        Me.CALC_LBL_TIME.Text = "Elapsed Time To Blowdown To Final Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_TIME, "Click To Indicate As Calculated Item")
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(676, 436)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 14
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'FRM_CALC
        '
        Me.FRM_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_CALC.Controls.Add(Me.UNIT_LST_VOLUS)
        Me.FRM_CALC.Controls.Add(Me.DAT_VOLREM)
        Me.FRM_CALC.Controls.Add(Me.DAT_VOLOUT)
        Me.FRM_CALC.Controls.Add(Me.LBL_VOLREM)
        Me.FRM_CALC.Controls.Add(Me.LBL_VOLOUT)
        Me.FRM_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_CALC.Location = New System.Drawing.Point(8, 344)
        Me.FRM_CALC.Name = "FRM_CALC"
        Me.FRM_CALC.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_CALC.Size = New System.Drawing.Size(693, 57)
        Me.FRM_CALC.TabIndex = 3
        Me.FRM_CALC.TabStop = False
        Me.FRM_CALC.Tag = "0"
        Me.FRM_CALC.Text = "Calculated Values..."
        '
        'LBL_VOLREM
        '
        Me.LBL_VOLREM.AutoSize = True
        Me.LBL_VOLREM.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VOLREM.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VOLREM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VOLREM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VOLREM.Location = New System.Drawing.Point(380, 24)
        Me.LBL_VOLREM.Name = "LBL_VOLREM"
        Me.LBL_VOLREM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VOLREM.Size = New System.Drawing.Size(97, 14)
        Me.LBL_VOLREM.TabIndex = 3
        Me.LBL_VOLREM.Text = "Remaining Volume:"
        '
        'LBL_VOLOUT
        '
        Me.LBL_VOLOUT.AutoSize = True
        Me.LBL_VOLOUT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VOLOUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VOLOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VOLOUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VOLOUT.Location = New System.Drawing.Point(16, 24)
        Me.LBL_VOLOUT.Name = "LBL_VOLOUT"
        Me.LBL_VOLOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VOLOUT.Size = New System.Drawing.Size(82, 14)
        Me.LBL_VOLOUT.TabIndex = 0
        Me.LBL_VOLOUT.Text = "Vented Volume:"
        '
        'FRM_STACK
        '
        Me.FRM_STACK.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_STACK.Controls.Add(Me.CMD_SEL_PIPE3)
        Me.FRM_STACK.Controls.Add(Me.CMD_PIPE_INFO3)
        Me.FRM_STACK.Controls.Add(Me.CMD_SEL_PIPE2)
        Me.FRM_STACK.Controls.Add(Me.CMD_PIPE_INFO2)
        Me.FRM_STACK.Controls.Add(Me.CMD_SEL_PIPE)
        Me.FRM_STACK.Controls.Add(Me.CMD_PIPE_INFO)
        Me.FRM_STACK.Controls.Add(Me.UNIT_LST_DUS)
        Me.FRM_STACK.Controls.Add(Me.CK_D3)
        Me.FRM_STACK.Controls.Add(Me.CK_D2)
        Me.FRM_STACK.Controls.Add(Me.DAT_LST_D3)
        Me.FRM_STACK.Controls.Add(Me.DAT_LST_CF3)
        Me.FRM_STACK.Controls.Add(Me.DAT_LST_D2)
        Me.FRM_STACK.Controls.Add(Me.DAT_LST_CF2)
        Me.FRM_STACK.Controls.Add(Me.DAT_LST_CHOKE)
        Me.FRM_STACK.Controls.Add(Me.DAT_LST_DIN)
        Me.FRM_STACK.Controls.Add(Me.LBL_CF3)
        Me.FRM_STACK.Controls.Add(Me.UNITS_D3)
        Me.FRM_STACK.Controls.Add(Me.LBL_CF2)
        Me.FRM_STACK.Controls.Add(Me.UNITS_D2)
        Me.FRM_STACK.Controls.Add(Me.CALC_LBL_CHOKE)
        Me.FRM_STACK.Controls.Add(Me.CALC_LBL_DIN)
        Me.FRM_STACK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_STACK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_STACK.Location = New System.Drawing.Point(8, 176)
        Me.FRM_STACK.Name = "FRM_STACK"
        Me.FRM_STACK.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_STACK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_STACK.Size = New System.Drawing.Size(693, 105)
        Me.FRM_STACK.TabIndex = 1
        Me.FRM_STACK.TabStop = False
        Me.FRM_STACK.Tag = "1"
        Me.FRM_STACK.Text = "Stack Data..."
        '
        'LBL_CF3
        '
        Me.LBL_CF3.AutoSize = True
        Me.LBL_CF3.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CF3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CF3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CF3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_CF3.Location = New System.Drawing.Point(407, 72)
        Me.LBL_CF3.Name = "LBL_CF3"
        Me.LBL_CF3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CF3.Size = New System.Drawing.Size(74, 14)
        Me.LBL_CF3.TabIndex = 19
        Me.LBL_CF3.Text = "Choke Factor:"
        '
        'UNITS_D3
        '
        Me.UNITS_D3.AutoSize = True
        Me.UNITS_D3.BackColor = System.Drawing.SystemColors.Control
        Me.UNITS_D3.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_D3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_D3.ForeColor = System.Drawing.Color.Black
        Me.UNITS_D3.Location = New System.Drawing.Point(292, 72)
        Me.UNITS_D3.Name = "UNITS_D3"
        Me.UNITS_D3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_D3.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_D3.TabIndex = 17
        Me.UNITS_D3.Text = "Units"
        '
        'LBL_CF2
        '
        Me.LBL_CF2.AutoSize = True
        Me.LBL_CF2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CF2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_CF2.Location = New System.Drawing.Point(408, 48)
        Me.LBL_CF2.Name = "LBL_CF2"
        Me.LBL_CF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CF2.Size = New System.Drawing.Size(74, 14)
        Me.LBL_CF2.TabIndex = 12
        Me.LBL_CF2.Text = "Choke Factor:"
        '
        'UNITS_D2
        '
        Me.UNITS_D2.AutoSize = True
        Me.UNITS_D2.BackColor = System.Drawing.SystemColors.Control
        Me.UNITS_D2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_D2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_D2.ForeColor = System.Drawing.Color.Black
        Me.UNITS_D2.Location = New System.Drawing.Point(292, 48)
        Me.UNITS_D2.Name = "UNITS_D2"
        Me.UNITS_D2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_D2.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_D2.TabIndex = 10
        Me.UNITS_D2.Text = "Units"
        '
        'LBL_Z
        '
        Me.LBL_Z.AutoSize = True
        Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_Z.Location = New System.Drawing.Point(16, 72)
        Me.LBL_Z.Name = "LBL_Z"
        Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
        Me.LBL_Z.TabIndex = 14
        Me.LBL_Z.Text = "Elevation:"
        '
        'LBL_T
        '
        Me.LBL_T.AutoSize = True
        Me.LBL_T.BackColor = System.Drawing.Color.Transparent
        Me.LBL_T.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_T.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_T.Location = New System.Drawing.Point(16, 96)
        Me.LBL_T.Name = "LBL_T"
        Me.LBL_T.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_T.Size = New System.Drawing.Size(70, 14)
        Me.LBL_T.TabIndex = 17
        Me.LBL_T.Text = "Temperature:"
        '
        'UNITS_PF
        '
        Me.UNITS_PF.AutoSize = True
        Me.UNITS_PF.BackColor = System.Drawing.SystemColors.Control
        Me.UNITS_PF.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_PF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_PF.ForeColor = System.Drawing.Color.Black
        Me.UNITS_PF.Location = New System.Drawing.Point(220, 48)
        Me.UNITS_PF.Name = "UNITS_PF"
        Me.UNITS_PF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_PF.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_PF.TabIndex = 13
        Me.UNITS_PF.Text = "Units"
        '
        'FRM_TIME
        '
        Me.FRM_TIME.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_TIME.Controls.Add(Me.UNIT_LST_TIMEUS)
        Me.FRM_TIME.Controls.Add(Me.DAT_TIME)
        Me.FRM_TIME.Controls.Add(Me.CALC_LBL_TIME)
        Me.FRM_TIME.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_TIME.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_TIME.Location = New System.Drawing.Point(8, 284)
        Me.FRM_TIME.Name = "FRM_TIME"
        Me.FRM_TIME.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_TIME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_TIME.Size = New System.Drawing.Size(693, 57)
        Me.FRM_TIME.TabIndex = 2
        Me.FRM_TIME.TabStop = False
        Me.FRM_TIME.Tag = "4"
        Me.FRM_TIME.Text = "Time..."
        '
        'FRM_SEGMENT
        '
        Me.FRM_SEGMENT.Controls.Add(Me.COMP_SEG)
        Me.FRM_SEGMENT.Controls.Add(Me.CMD_ADD)
        Me.FRM_SEGMENT.Controls.Add(Me.CMD_DEL)
        Me.FRM_SEGMENT.Controls.Add(Me.CMD_INSERT)
        Me.FRM_SEGMENT.Controls.Add(Me.CMD_CLRSEG)
        Me.FRM_SEGMENT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_SEGMENT.Location = New System.Drawing.Point(8, 4)
        Me.FRM_SEGMENT.Name = "FRM_SEGMENT"
        Me.FRM_SEGMENT.Size = New System.Drawing.Size(353, 169)
        Me.FRM_SEGMENT.TabIndex = 40
        Me.FRM_SEGMENT.TabStop = False
        Me.FRM_SEGMENT.Text = "Pipe Segments..."
        '
        'FRM_COND
        '
        Me.FRM_COND.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_COND.Controls.Add(Me.DAT_T)
        Me.FRM_COND.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_COND.Controls.Add(Me.DAT_Z)
        Me.FRM_COND.Controls.Add(Me.DAT_PF)
        Me.FRM_COND.Controls.Add(Me.DAT_PI)
        Me.FRM_COND.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_COND.Controls.Add(Me.LBL_Z)
        Me.FRM_COND.Controls.Add(Me.LBL_T)
        Me.FRM_COND.Controls.Add(Me.UNITS_PF)
        Me.FRM_COND.Controls.Add(Me.CALC_LBL_PF)
        Me.FRM_COND.Controls.Add(Me.CALC_LBL_PI)
        Me.FRM_COND.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_COND.Location = New System.Drawing.Point(368, 4)
        Me.FRM_COND.Name = "FRM_COND"
        Me.FRM_COND.Size = New System.Drawing.Size(333, 169)
        Me.FRM_COND.TabIndex = 41
        Me.FRM_COND.TabStop = False
        Me.FRM_COND.Text = "Conditions..."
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
        'CalcBlowDown
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(710, 479)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.FRM_COND)
        Me.Controls.Add(Me.FRM_SEGMENT)
        Me.Controls.Add(Me.CMD_BASE)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.FRM_CALC)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.FRM_STACK)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Controls.Add(Me.FRM_TIME)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(6, 100)
        Me.MaximizeBox = False
        Me.Name = "CalcBlowDown"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Blowdown Time..."
        Me.FRM_CALC.ResumeLayout(False)
        Me.FRM_CALC.PerformLayout()
        Me.FRM_STACK.ResumeLayout(False)
        Me.FRM_STACK.PerformLayout()
        Me.FRM_TIME.ResumeLayout(False)
        Me.FRM_TIME.PerformLayout()
        Me.FRM_SEGMENT.ResumeLayout(False)
        Me.FRM_COND.ResumeLayout(False)
        Me.FRM_COND.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
