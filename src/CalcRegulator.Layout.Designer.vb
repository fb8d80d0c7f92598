Partial Class CalcRegulator
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcRegulator))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_BASE = New System.Windows.Forms.Button()
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.DAT_LST_DROOP = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_DROOP = New System.Windows.Forms.ComboBox()
        Me.DAT_PSET = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_PUS2 = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_PUS1 = New System.Windows.Forms.ComboBox()
        Me.DAT_Q = New System.Windows.Forms.TextBox()
        Me.DAT_POUT = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_QUS = New System.Windows.Forms.ComboBox()
        Me.DAT_Z = New System.Windows.Forms.TextBox()
        Me.DAT_TIN = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox()
        Me.DAT_PIN = New System.Windows.Forms.TextBox()
        Me.CALC_LBL_P = New System.Windows.Forms.Label()
        Me.CALC_LBL_PSET = New System.Windows.Forms.Label()
        Me.CALC_LBL_PIN = New System.Windows.Forms.Label()
        Me.CALC_LBL_Q = New System.Windows.Forms.Label()
        Me.CALC_LBL_POUT = New System.Windows.Forms.Label()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.DAT_NOISE = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_VELUS = New System.Windows.Forms.ComboBox()
        Me.DAT_VEL = New System.Windows.Forms.TextBox()
        Me.DAT_MODE = New System.Windows.Forms.TextBox()
        Me.DAT_RATIO = New System.Windows.Forms.TextBox()
        Me.DAT_DP = New System.Windows.Forms.TextBox()
        Me.DAT_TOUT = New System.Windows.Forms.TextBox()
        Me.CMD_REG_INFO = New System.Windows.Forms.Button()
        Me.OPT_NORMAL = New System.Windows.Forms.RadioButton()
        Me.OPT_FAIL = New System.Windows.Forms.RadioButton()
        Me.CMD_SEL_REG = New System.Windows.Forms.Button()
        Me.DAT_CGCALC = New System.Windows.Forms.TextBox()
        Me.DAT_CGRATE = New System.Windows.Forms.TextBox()
        Me.DAT_LST_ST = New System.Windows.Forms.ComboBox()
        Me.CALC_LBL_CG = New System.Windows.Forms.Label()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LN_2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LN_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.FRM_OP = New System.Windows.Forms.GroupBox()
        Me.LBL_DROOP = New System.Windows.Forms.Label()
        Me.UNITS_P = New System.Windows.Forms.Label()
        Me.LBL_Z = New System.Windows.Forms.Label()
        Me.LBL_TIN = New System.Windows.Forms.Label()
        Me.FRM_CALC = New System.Windows.Forms.GroupBox()
        Me.LBL_NOISE = New System.Windows.Forms.Label()
        Me.LBL_VEL = New System.Windows.Forms.Label()
        Me.LBL_MODE = New System.Windows.Forms.Label()
        Me.LBL_RATIO = New System.Windows.Forms.Label()
        Me.LBL_TOUT = New System.Windows.Forms.Label()
        Me.LBL_DP = New System.Windows.Forms.Label()
        Me.FRM_VALVE = New System.Windows.Forms.GroupBox()
        Me.LBL_TYPE = New System.Windows.Forms.Label()
        Me.LBL_ST = New System.Windows.Forms.Label()
        Me.LBL_VFRATE = New System.Windows.Forms.Label()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_CALC_TABLE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRM_OP.SuspendLayout()
        Me.FRM_CALC.SuspendLayout()
        Me.FRM_VALVE.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_BASE
        '
        Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BASE.Location = New System.Drawing.Point(127, 408)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(115, 25)
        Me.CMD_BASE.TabIndex = 4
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
        Me.CMD_HELP.Location = New System.Drawing.Point(365, 408)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(115, 25)
        Me.CMD_HELP.TabIndex = 6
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 436)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(115, 25)
        Me.CMD_CANCEL.TabIndex = 8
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
        Me.CMD_CLEAR.Location = New System.Drawing.Point(246, 408)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(115, 25)
        Me.CMD_CLEAR.TabIndex = 5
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
        Me.CMD_NOTE.Location = New System.Drawing.Point(484, 408)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(116, 25)
        Me.CMD_NOTE.TabIndex = 7
        Me.CMD_NOTE.Text = "No&tes"
        Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
        Me.CMD_NOTE.UseVisualStyleBackColor = False
        '
        'DAT_LST_DROOP
        '
        Me.DAT_LST_DROOP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_DROOP.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_DROOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_DROOP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_DROOP.Location = New System.Drawing.Point(120, 112)
        Me.DAT_LST_DROOP.Name = "DAT_LST_DROOP"
        Me.DAT_LST_DROOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_DROOP.Size = New System.Drawing.Size(73, 22)
        Me.DAT_LST_DROOP.TabIndex = 17
        Me.DAT_LST_DROOP.Text = "DAT_LST"
        Me.TT.SetToolTip(Me.DAT_LST_DROOP, "Type A Value Or Select An Item From The List")
        '
        'UNIT_LST_DROOP
        '
        Me.UNIT_LST_DROOP.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DROOP.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DROOP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DROOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DROOP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DROOP.Location = New System.Drawing.Point(196, 112)
        Me.UNIT_LST_DROOP.Name = "UNIT_LST_DROOP"
        Me.UNIT_LST_DROOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DROOP.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_DROOP.TabIndex = 18
        Me.TT.SetToolTip(Me.UNIT_LST_DROOP, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_PSET
        '
        Me.DAT_PSET.AcceptsReturn = True
        Me.DAT_PSET.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PSET.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PSET.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PSET.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PSET.Location = New System.Drawing.Point(120, 88)
        Me.DAT_PSET.MaxLength = 0
        Me.DAT_PSET.Multiline = True
        Me.DAT_PSET.Name = "DAT_PSET"
        Me.DAT_PSET.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PSET.Size = New System.Drawing.Size(73, 22)
        Me.DAT_PSET.TabIndex = 14
        Me.TT.SetToolTip(Me.DAT_PSET, "Type A Value")
        '
        'UNIT_LST_PUS2
        '
        Me.UNIT_LST_PUS2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS2.Location = New System.Drawing.Point(196, 88)
        Me.UNIT_LST_PUS2.Name = "UNIT_LST_PUS2"
        Me.UNIT_LST_PUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS2.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS2.Sorted = True
        Me.UNIT_LST_PUS2.TabIndex = 15
        Me.TT.SetToolTip(Me.UNIT_LST_PUS2, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_PUS1
        '
        Me.UNIT_LST_PUS1.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS1.Location = New System.Drawing.Point(196, 44)
        Me.UNIT_LST_PUS1.Name = "UNIT_LST_PUS1"
        Me.UNIT_LST_PUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS1.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS1.Sorted = True
        Me.UNIT_LST_PUS1.TabIndex = 5
        Me.TT.SetToolTip(Me.UNIT_LST_PUS1, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_Q
        '
        Me.DAT_Q.AcceptsReturn = True
        Me.DAT_Q.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Q.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q.Location = New System.Drawing.Point(120, 20)
        Me.DAT_Q.MaxLength = 0
        Me.DAT_Q.Multiline = True
        Me.DAT_Q.Name = "DAT_Q"
        Me.DAT_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q.Size = New System.Drawing.Size(73, 22)
        Me.DAT_Q.TabIndex = 1
        Me.DAT_Q.Text = " "
        Me.TT.SetToolTip(Me.DAT_Q, "Type A Value")
        '
        'DAT_POUT
        '
        Me.DAT_POUT.AcceptsReturn = True
        Me.DAT_POUT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_POUT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_POUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_POUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_POUT.Location = New System.Drawing.Point(408, 88)
        Me.DAT_POUT.MaxLength = 0
        Me.DAT_POUT.Multiline = True
        Me.DAT_POUT.Name = "DAT_POUT"
        Me.DAT_POUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_POUT.Size = New System.Drawing.Size(73, 22)
        Me.DAT_POUT.TabIndex = 20
        Me.TT.SetToolTip(Me.DAT_POUT, "Type A Value")
        '
        'UNIT_LST_QUS
        '
        Me.UNIT_LST_QUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_QUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_QUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_QUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_QUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_QUS.Location = New System.Drawing.Point(196, 20)
        Me.UNIT_LST_QUS.Name = "UNIT_LST_QUS"
        Me.UNIT_LST_QUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_QUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_QUS.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_QUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_Z
        '
        Me.DAT_Z.AcceptsReturn = True
        Me.DAT_Z.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z.Location = New System.Drawing.Point(408, 44)
        Me.DAT_Z.MaxLength = 0
        Me.DAT_Z.Multiline = True
        Me.DAT_Z.Name = "DAT_Z"
        Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z.Size = New System.Drawing.Size(73, 22)
        Me.DAT_Z.TabIndex = 10
        Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
        '
        'DAT_TIN
        '
        Me.DAT_TIN.AcceptsReturn = True
        Me.DAT_TIN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TIN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TIN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TIN.Location = New System.Drawing.Point(408, 20)
        Me.DAT_TIN.MaxLength = 0
        Me.DAT_TIN.Multiline = True
        Me.DAT_TIN.Name = "DAT_TIN"
        Me.DAT_TIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TIN.Size = New System.Drawing.Size(73, 22)
        Me.DAT_TIN.TabIndex = 7
        Me.TT.SetToolTip(Me.DAT_TIN, "Type A Value")
        '
        'UNIT_LST_ZUS
        '
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(484, 44)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_ZUS.TabIndex = 11
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_TUS
        '
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(484, 20)
        Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
        Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_TUS.TabIndex = 8
        Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_PIN
        '
        Me.DAT_PIN.AcceptsReturn = True
        Me.DAT_PIN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PIN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PIN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PIN.Location = New System.Drawing.Point(120, 44)
        Me.DAT_PIN.MaxLength = 0
        Me.DAT_PIN.Multiline = True
        Me.DAT_PIN.Name = "DAT_PIN"
        Me.DAT_PIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PIN.Size = New System.Drawing.Size(73, 22)
        Me.DAT_PIN.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_PIN, "Type A Value")
        '
        'CALC_LBL_P
        '
        Me.CALC_LBL_P.AutoSize = True
        Me.CALC_LBL_P.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_P.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_P.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_P.Location = New System.Drawing.Point(16, 72)
        Me.CALC_LBL_P.Name = "CALC_LBL_P"
        Me.CALC_LBL_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_P.Size = New System.Drawing.Size(91, 14)
        Me.CALC_LBL_P.TabIndex = 12
        Me.CALC_LBL_P.Tag = "0"
        Me.CALC_LBL_P.Text = "Outlet Pressure..."
        Me.TT.SetToolTip(Me.CALC_LBL_P, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_PSET
        '
        Me.CALC_LBL_PSET.AutoSize = True
        Me.CALC_LBL_PSET.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_PSET.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_PSET.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_PSET.ForeColor = System.Drawing.Color.Blue
        Me.CALC_LBL_PSET.Location = New System.Drawing.Point(24, 91)
        Me.CALC_LBL_PSET.Name = "CALC_LBL_PSET"
        Me.CALC_LBL_PSET.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_PSET.Size = New System.Drawing.Size(73, 14)
        Me.CALC_LBL_PSET.TabIndex = 13
        Me.CALC_LBL_PSET.Tag = "7"
        Me.CALC_LBL_PSET.Text = "Set Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_PSET, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_PIN
        '
        Me.CALC_LBL_PIN.AutoSize = True
        Me.CALC_LBL_PIN.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_PIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_PIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_PIN.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_PIN.Location = New System.Drawing.Point(16, 48)
        Me.CALC_LBL_PIN.Name = "CALC_LBL_PIN"
        Me.CALC_LBL_PIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_PIN.Size = New System.Drawing.Size(76, 14)
        Me.CALC_LBL_PIN.TabIndex = 3
        Me.CALC_LBL_PIN.Tag = "3"
        Me.CALC_LBL_PIN.Text = "Inlet Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_PIN, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_Q
        '
        Me.CALC_LBL_Q.AutoSize = True
        Me.CALC_LBL_Q.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_Q.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_Q.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_Q.Location = New System.Drawing.Point(16, 24)
        Me.CALC_LBL_Q.Name = "CALC_LBL_Q"
        Me.CALC_LBL_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_Q.Size = New System.Drawing.Size(59, 14)
        Me.CALC_LBL_Q.TabIndex = 0
        Me.CALC_LBL_Q.Tag = "2"
        Me.CALC_LBL_Q.Text = "Flow Rate:"
        Me.TT.SetToolTip(Me.CALC_LBL_Q, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_POUT
        '
        Me.CALC_LBL_POUT.AutoSize = True
        Me.CALC_LBL_POUT.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_POUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_POUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_POUT.ForeColor = System.Drawing.Color.Blue
        Me.CALC_LBL_POUT.Location = New System.Drawing.Point(300, 91)
        Me.CALC_LBL_POUT.Name = "CALC_LBL_POUT"
        Me.CALC_LBL_POUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_POUT.Size = New System.Drawing.Size(85, 14)
        Me.CALC_LBL_POUT.TabIndex = 19
        Me.CALC_LBL_POUT.Tag = "4"
        Me.CALC_LBL_POUT.Text = "Outlet Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_POUT, "Click To Indicate As Calculated Item")
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(127, 436)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(115, 25)
        Me.CMD_OPEN.TabIndex = 9
        Me.CMD_OPEN.Text = "&Open"
        Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
        Me.CMD_OPEN.UseVisualStyleBackColor = False
        '
        'DAT_NOISE
        '
        Me.DAT_NOISE.AcceptsReturn = True
        Me.DAT_NOISE.BackColor = System.Drawing.Color.Yellow
        Me.DAT_NOISE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_NOISE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_NOISE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_NOISE.Location = New System.Drawing.Point(400, 68)
        Me.DAT_NOISE.MaxLength = 0
        Me.DAT_NOISE.Multiline = True
        Me.DAT_NOISE.Name = "DAT_NOISE"
        Me.DAT_NOISE.ReadOnly = True
        Me.DAT_NOISE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_NOISE.Size = New System.Drawing.Size(173, 22)
        Me.DAT_NOISE.TabIndex = 13
        Me.DAT_NOISE.TabStop = False
        Me.TT.SetToolTip(Me.DAT_NOISE, "Calculated Value")
        Me.DAT_NOISE.Visible = False
        '
        'UNIT_LST_VELUS
        '
        Me.UNIT_LST_VELUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VELUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VELUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VELUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VELUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VELUS.Location = New System.Drawing.Point(484, 20)
        Me.UNIT_LST_VELUS.Name = "UNIT_LST_VELUS"
        Me.UNIT_LST_VELUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VELUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_VELUS.Sorted = True
        Me.UNIT_LST_VELUS.TabIndex = 9
        Me.TT.SetToolTip(Me.UNIT_LST_VELUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_VEL
        '
        Me.DAT_VEL.AcceptsReturn = True
        Me.DAT_VEL.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VEL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VEL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VEL.Location = New System.Drawing.Point(400, 20)
        Me.DAT_VEL.MaxLength = 0
        Me.DAT_VEL.Multiline = True
        Me.DAT_VEL.Name = "DAT_VEL"
        Me.DAT_VEL.ReadOnly = True
        Me.DAT_VEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VEL.Size = New System.Drawing.Size(81, 22)
        Me.DAT_VEL.TabIndex = 8
        Me.DAT_VEL.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VEL, "Calculated Value")
        '
        'DAT_MODE
        '
        Me.DAT_MODE.AcceptsReturn = True
        Me.DAT_MODE.BackColor = System.Drawing.Color.Yellow
        Me.DAT_MODE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MODE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MODE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MODE.Location = New System.Drawing.Point(400, 44)
        Me.DAT_MODE.MaxLength = 0
        Me.DAT_MODE.Multiline = True
        Me.DAT_MODE.Name = "DAT_MODE"
        Me.DAT_MODE.ReadOnly = True
        Me.DAT_MODE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MODE.Size = New System.Drawing.Size(173, 22)
        Me.DAT_MODE.TabIndex = 11
        Me.DAT_MODE.TabStop = False
        Me.TT.SetToolTip(Me.DAT_MODE, "Calculated Value")
        '
        'DAT_RATIO
        '
        Me.DAT_RATIO.AcceptsReturn = True
        Me.DAT_RATIO.BackColor = System.Drawing.Color.Yellow
        Me.DAT_RATIO.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_RATIO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_RATIO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_RATIO.Location = New System.Drawing.Point(136, 68)
        Me.DAT_RATIO.MaxLength = 0
        Me.DAT_RATIO.Multiline = True
        Me.DAT_RATIO.Name = "DAT_RATIO"
        Me.DAT_RATIO.ReadOnly = True
        Me.DAT_RATIO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_RATIO.Size = New System.Drawing.Size(153, 22)
        Me.DAT_RATIO.TabIndex = 6
        Me.DAT_RATIO.TabStop = False
        Me.TT.SetToolTip(Me.DAT_RATIO, "Calculated Value")
        '
        'DAT_DP
        '
        Me.DAT_DP.AcceptsReturn = True
        Me.DAT_DP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_DP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DP.Location = New System.Drawing.Point(136, 20)
        Me.DAT_DP.MaxLength = 0
        Me.DAT_DP.Multiline = True
        Me.DAT_DP.Name = "DAT_DP"
        Me.DAT_DP.ReadOnly = True
        Me.DAT_DP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DP.Size = New System.Drawing.Size(153, 22)
        Me.DAT_DP.TabIndex = 2
        Me.DAT_DP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_DP, "Calculated Value")
        '
        'DAT_TOUT
        '
        Me.DAT_TOUT.AcceptsReturn = True
        Me.DAT_TOUT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_TOUT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TOUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TOUT.Location = New System.Drawing.Point(136, 44)
        Me.DAT_TOUT.MaxLength = 0
        Me.DAT_TOUT.Multiline = True
        Me.DAT_TOUT.Name = "DAT_TOUT"
        Me.DAT_TOUT.ReadOnly = True
        Me.DAT_TOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TOUT.Size = New System.Drawing.Size(153, 22)
        Me.DAT_TOUT.TabIndex = 4
        Me.DAT_TOUT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_TOUT, "Calculated Value")
        '
        'CMD_REG_INFO
        '
        Me.CMD_REG_INFO.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_REG_INFO.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_REG_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_REG_INFO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_REG_INFO.Location = New System.Drawing.Point(275, 20)
        Me.CMD_REG_INFO.Name = "CMD_REG_INFO"
        Me.CMD_REG_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_REG_INFO.Size = New System.Drawing.Size(13, 20)
        Me.CMD_REG_INFO.TabIndex = 4
        Me.CMD_REG_INFO.Text = "i"
        Me.TT.SetToolTip(Me.CMD_REG_INFO, "Click To Display The Device Data")
        Me.CMD_REG_INFO.UseVisualStyleBackColor = False
        '
        'OPT_NORMAL
        '
        Me.OPT_NORMAL.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_NORMAL.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_NORMAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_NORMAL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_NORMAL.Location = New System.Drawing.Point(144, 66)
        Me.OPT_NORMAL.Name = "OPT_NORMAL"
        Me.OPT_NORMAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_NORMAL.Size = New System.Drawing.Size(150, 21)
        Me.OPT_NORMAL.TabIndex = 8
        Me.OPT_NORMAL.TabStop = True
        Me.OPT_NORMAL.Text = "Normal Controlling"
        Me.TT.SetToolTip(Me.OPT_NORMAL, "Select The Desired Option")
        Me.OPT_NORMAL.UseVisualStyleBackColor = False
        '
        'OPT_FAIL
        '
        Me.OPT_FAIL.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_FAIL.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_FAIL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_FAIL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_FAIL.Location = New System.Drawing.Point(300, 66)
        Me.OPT_FAIL.Name = "OPT_FAIL"
        Me.OPT_FAIL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_FAIL.Size = New System.Drawing.Size(169, 21)
        Me.OPT_FAIL.TabIndex = 9
        Me.OPT_FAIL.TabStop = True
        Me.OPT_FAIL.Text = "Failed Wide-Open"
        Me.TT.SetToolTip(Me.OPT_FAIL, "Select The Desired Option")
        Me.OPT_FAIL.UseVisualStyleBackColor = False
        '
        'CMD_SEL_REG
        '
        Me.CMD_SEL_REG.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_REG.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_REG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_REG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_REG.Location = New System.Drawing.Point(85, 20)
        Me.CMD_SEL_REG.Name = "CMD_SEL_REG"
        Me.CMD_SEL_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_REG.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_REG.TabIndex = 2
        Me.CMD_SEL_REG.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_REG, "Click To Display A Selection Screen")
        Me.CMD_SEL_REG.UseVisualStyleBackColor = False
        '
        'DAT_CGCALC
        '
        Me.DAT_CGCALC.AcceptsReturn = True
        Me.DAT_CGCALC.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_CGCALC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CGCALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CGCALC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CGCALC.Location = New System.Drawing.Point(144, 108)
        Me.DAT_CGCALC.MaxLength = 0
        Me.DAT_CGCALC.Multiline = True
        Me.DAT_CGCALC.Name = "DAT_CGCALC"
        Me.DAT_CGCALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CGCALC.Size = New System.Drawing.Size(117, 22)
        Me.DAT_CGCALC.TabIndex = 11
        Me.TT.SetToolTip(Me.DAT_CGCALC, "Type A Value Or Select A Size/Type To Automatically Enter")
        '
        'DAT_CGRATE
        '
        Me.DAT_CGRATE.AcceptsReturn = True
        Me.DAT_CGRATE.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CGRATE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CGRATE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CGRATE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CGRATE.Location = New System.Drawing.Point(420, 20)
        Me.DAT_CGRATE.MaxLength = 0
        Me.DAT_CGRATE.Multiline = True
        Me.DAT_CGRATE.Name = "DAT_CGRATE"
        Me.DAT_CGRATE.ReadOnly = True
        Me.DAT_CGRATE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CGRATE.Size = New System.Drawing.Size(153, 22)
        Me.DAT_CGRATE.TabIndex = 6
        Me.DAT_CGRATE.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CGRATE, "Calculated Value")
        '
        'DAT_LST_ST
        '
        Me.DAT_LST_ST.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_ST.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_ST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_ST.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_ST.Location = New System.Drawing.Point(100, 20)
        Me.DAT_LST_ST.Name = "DAT_LST_ST"
        Me.DAT_LST_ST.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_ST.Size = New System.Drawing.Size(174, 22)
        Me.DAT_LST_ST.TabIndex = 3
        Me.DAT_LST_ST.Text = "DAT_LST"
        Me.TT.SetToolTip(Me.DAT_LST_ST, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection " &
        "Screen")
        '
        'CALC_LBL_CG
        '
        Me.CALC_LBL_CG.AutoSize = True
        Me.CALC_LBL_CG.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_CG.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_CG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_CG.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_CG.Location = New System.Drawing.Point(16, 112)
        Me.CALC_LBL_CG.Name = "CALC_LBL_CG"
        Me.CALC_LBL_CG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_CG.Size = New System.Drawing.Size(117, 14)
        Me.CALC_LBL_CG.TabIndex = 10
        Me.CALC_LBL_CG.Tag = "1"
        Me.CALC_LBL_CG.Text = "Required Valve Factor:"
        Me.TT.SetToolTip(Me.CALC_LBL_CG, "Click To Indicate As Calculated Item")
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
        Me.CMD_CALC.Size = New System.Drawing.Size(115, 25)
        Me.CMD_CALC.TabIndex = 3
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(365, 436)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(115, 25)
        Me.CMD_PRINT.TabIndex = 11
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(246, 436)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(115, 25)
        Me.CMD_SAVE.TabIndex = 10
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(484, 436)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(88, 25)
        Me.CMD_CLOSE.TabIndex = 12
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
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(576, 436)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 13
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LN_2, Me.LN_1})
        Me.ShapeContainer2.Size = New System.Drawing.Size(593, 132)
        Me.ShapeContainer2.TabIndex = 0
        Me.ShapeContainer2.TabStop = False
        '
        'LN_2
        '
        Me.LN_2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_2.Enabled = False
        Me.LN_2.Name = "LN_2"
        Me.LN_2.X1 = 12
        Me.LN_2.X2 = 576
        Me.LN_2.Y1 = 79
        Me.LN_2.Y2 = 79
        '
        'LN_1
        '
        Me.LN_1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_1.Enabled = False
        Me.LN_1.Name = "LN_1"
        Me.LN_1.X1 = 12
        Me.LN_1.X2 = 576
        Me.LN_1.Y1 = 43
        Me.LN_1.Y2 = 43
        '
        'FRM_OP
        '
        Me.FRM_OP.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_OP.Controls.Add(Me.DAT_LST_DROOP)
        Me.FRM_OP.Controls.Add(Me.UNIT_LST_DROOP)
        Me.FRM_OP.Controls.Add(Me.DAT_PSET)
        Me.FRM_OP.Controls.Add(Me.UNIT_LST_PUS2)
        Me.FRM_OP.Controls.Add(Me.UNIT_LST_PUS1)
        Me.FRM_OP.Controls.Add(Me.DAT_Q)
        Me.FRM_OP.Controls.Add(Me.DAT_POUT)
        Me.FRM_OP.Controls.Add(Me.UNIT_LST_QUS)
        Me.FRM_OP.Controls.Add(Me.DAT_Z)
        Me.FRM_OP.Controls.Add(Me.DAT_TIN)
        Me.FRM_OP.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_OP.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_OP.Controls.Add(Me.DAT_PIN)
        Me.FRM_OP.Controls.Add(Me.CALC_LBL_P)
        Me.FRM_OP.Controls.Add(Me.LBL_DROOP)
        Me.FRM_OP.Controls.Add(Me.UNITS_P)
        Me.FRM_OP.Controls.Add(Me.CALC_LBL_PSET)
        Me.FRM_OP.Controls.Add(Me.CALC_LBL_PIN)
        Me.FRM_OP.Controls.Add(Me.CALC_LBL_Q)
        Me.FRM_OP.Controls.Add(Me.CALC_LBL_POUT)
        Me.FRM_OP.Controls.Add(Me.LBL_Z)
        Me.FRM_OP.Controls.Add(Me.LBL_TIN)
        Me.FRM_OP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_OP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_OP.Location = New System.Drawing.Point(8, 152)
        Me.FRM_OP.Name = "FRM_OP"
        Me.FRM_OP.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_OP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_OP.Size = New System.Drawing.Size(593, 149)
        Me.FRM_OP.TabIndex = 1
        Me.FRM_OP.TabStop = False
        Me.FRM_OP.Text = "Operating Data..."
        '
        'LBL_DROOP
        '
        Me.LBL_DROOP.AutoSize = True
        Me.LBL_DROOP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DROOP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DROOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DROOP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DROOP.Location = New System.Drawing.Point(24, 116)
        Me.LBL_DROOP.Name = "LBL_DROOP"
        Me.LBL_DROOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DROOP.Size = New System.Drawing.Size(84, 14)
        Me.LBL_DROOP.TabIndex = 16
        Me.LBL_DROOP.Text = "Set Point Droop:"
        '
        'UNITS_P
        '
        Me.UNITS_P.AutoSize = True
        Me.UNITS_P.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_P.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_P.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_P.Location = New System.Drawing.Point(488, 92)
        Me.UNITS_P.Name = "UNITS_P"
        Me.UNITS_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_P.Size = New System.Drawing.Size(30, 14)
        Me.UNITS_P.TabIndex = 21
        Me.UNITS_P.Text = "units"
        '
        'LBL_Z
        '
        Me.LBL_Z.AutoSize = True
        Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z.Location = New System.Drawing.Point(300, 48)
        Me.LBL_Z.Name = "LBL_Z"
        Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
        Me.LBL_Z.TabIndex = 9
        Me.LBL_Z.Text = "Elevation:"
        '
        'LBL_TIN
        '
        Me.LBL_TIN.AutoSize = True
        Me.LBL_TIN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TIN.Location = New System.Drawing.Point(300, 23)
        Me.LBL_TIN.Name = "LBL_TIN"
        Me.LBL_TIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TIN.Size = New System.Drawing.Size(92, 14)
        Me.LBL_TIN.TabIndex = 6
        Me.LBL_TIN.Text = "Inlet Temperature:"
        '
        'FRM_CALC
        '
        Me.FRM_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_CALC.Controls.Add(Me.DAT_NOISE)
        Me.FRM_CALC.Controls.Add(Me.UNIT_LST_VELUS)
        Me.FRM_CALC.Controls.Add(Me.DAT_VEL)
        Me.FRM_CALC.Controls.Add(Me.DAT_MODE)
        Me.FRM_CALC.Controls.Add(Me.DAT_RATIO)
        Me.FRM_CALC.Controls.Add(Me.DAT_DP)
        Me.FRM_CALC.Controls.Add(Me.DAT_TOUT)
        Me.FRM_CALC.Controls.Add(Me.LBL_NOISE)
        Me.FRM_CALC.Controls.Add(Me.LBL_VEL)
        Me.FRM_CALC.Controls.Add(Me.LBL_MODE)
        Me.FRM_CALC.Controls.Add(Me.LBL_RATIO)
        Me.FRM_CALC.Controls.Add(Me.LBL_TOUT)
        Me.FRM_CALC.Controls.Add(Me.LBL_DP)
        Me.FRM_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_CALC.Location = New System.Drawing.Point(8, 304)
        Me.FRM_CALC.Name = "FRM_CALC"
        Me.FRM_CALC.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_CALC.Size = New System.Drawing.Size(593, 101)
        Me.FRM_CALC.TabIndex = 2
        Me.FRM_CALC.TabStop = False
        Me.FRM_CALC.Text = "Calculated Values..."
        '
        'LBL_NOISE
        '
        Me.LBL_NOISE.AutoSize = True
        Me.LBL_NOISE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_NOISE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_NOISE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_NOISE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_NOISE.Location = New System.Drawing.Point(304, 72)
        Me.LBL_NOISE.Name = "LBL_NOISE"
        Me.LBL_NOISE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_NOISE.Size = New System.Drawing.Size(66, 14)
        Me.LBL_NOISE.TabIndex = 12
        Me.LBL_NOISE.Text = "Noise Level:"
        Me.LBL_NOISE.Visible = False
        '
        'LBL_VEL
        '
        Me.LBL_VEL.AutoSize = True
        Me.LBL_VEL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VEL.Location = New System.Drawing.Point(304, 24)
        Me.LBL_VEL.Name = "LBL_VEL"
        Me.LBL_VEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VEL.Size = New System.Drawing.Size(79, 14)
        Me.LBL_VEL.TabIndex = 7
        Me.LBL_VEL.Text = "Outlet Velocity:"
        '
        'LBL_MODE
        '
        Me.LBL_MODE.AutoSize = True
        Me.LBL_MODE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MODE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MODE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MODE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MODE.Location = New System.Drawing.Point(304, 48)
        Me.LBL_MODE.Name = "LBL_MODE"
        Me.LBL_MODE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MODE.Size = New System.Drawing.Size(63, 14)
        Me.LBL_MODE.TabIndex = 10
        Me.LBL_MODE.Text = "Flow Mode:"
        '
        'LBL_RATIO
        '
        Me.LBL_RATIO.AutoSize = True
        Me.LBL_RATIO.BackColor = System.Drawing.Color.Transparent
        Me.LBL_RATIO.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_RATIO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_RATIO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_RATIO.Location = New System.Drawing.Point(16, 72)
        Me.LBL_RATIO.Name = "LBL_RATIO"
        Me.LBL_RATIO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_RATIO.Size = New System.Drawing.Size(98, 14)
        Me.LBL_RATIO.TabIndex = 5
        Me.LBL_RATIO.Text = "Valve Factor Ratio:"
        '
        'LBL_TOUT
        '
        Me.LBL_TOUT.AutoSize = True
        Me.LBL_TOUT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TOUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TOUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TOUT.Location = New System.Drawing.Point(16, 48)
        Me.LBL_TOUT.Name = "LBL_TOUT"
        Me.LBL_TOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TOUT.Size = New System.Drawing.Size(101, 14)
        Me.LBL_TOUT.TabIndex = 3
        Me.LBL_TOUT.Text = "Outlet Temperature:"
        '
        'LBL_DP
        '
        Me.LBL_DP.AutoSize = True
        Me.LBL_DP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DP.Location = New System.Drawing.Point(16, 24)
        Me.LBL_DP.Name = "LBL_DP"
        Me.LBL_DP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DP.Size = New System.Drawing.Size(109, 14)
        Me.LBL_DP.TabIndex = 1
        Me.LBL_DP.Text = "Differential Pressure:"
        '
        'FRM_VALVE
        '
        Me.FRM_VALVE.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_VALVE.Controls.Add(Me.CMD_REG_INFO)
        Me.FRM_VALVE.Controls.Add(Me.OPT_NORMAL)
        Me.FRM_VALVE.Controls.Add(Me.OPT_FAIL)
        Me.FRM_VALVE.Controls.Add(Me.CMD_SEL_REG)
        Me.FRM_VALVE.Controls.Add(Me.DAT_CGCALC)
        Me.FRM_VALVE.Controls.Add(Me.DAT_CGRATE)
        Me.FRM_VALVE.Controls.Add(Me.DAT_LST_ST)
        Me.FRM_VALVE.Controls.Add(Me.LBL_TYPE)
        Me.FRM_VALVE.Controls.Add(Me.LBL_ST)
        Me.FRM_VALVE.Controls.Add(Me.CALC_LBL_CG)
        Me.FRM_VALVE.Controls.Add(Me.LBL_VFRATE)
        Me.FRM_VALVE.Controls.Add(Me.ShapeContainer2)
        Me.FRM_VALVE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_VALVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_VALVE.Location = New System.Drawing.Point(8, 4)
        Me.FRM_VALVE.Name = "FRM_VALVE"
        Me.FRM_VALVE.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_VALVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_VALVE.Size = New System.Drawing.Size(593, 145)
        Me.FRM_VALVE.TabIndex = 0
        Me.FRM_VALVE.TabStop = False
        Me.FRM_VALVE.Text = "Valve Data..."
        '
        'LBL_TYPE
        '
        Me.LBL_TYPE.AutoSize = True
        Me.LBL_TYPE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TYPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TYPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TYPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TYPE.Location = New System.Drawing.Point(16, 68)
        Me.LBL_TYPE.Name = "LBL_TYPE"
        Me.LBL_TYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TYPE.Size = New System.Drawing.Size(97, 14)
        Me.LBL_TYPE.TabIndex = 7
        Me.LBL_TYPE.Text = "Valve Factor Type:"
        '
        'LBL_ST
        '
        Me.LBL_ST.AutoSize = True
        Me.LBL_ST.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ST.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ST.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ST.Location = New System.Drawing.Point(16, 24)
        Me.LBL_ST.Name = "LBL_ST"
        Me.LBL_ST.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ST.Size = New System.Drawing.Size(57, 14)
        Me.LBL_ST.TabIndex = 1
        Me.LBL_ST.Text = "Size/Type:"
        '
        'LBL_VFRATE
        '
        Me.LBL_VFRATE.AutoSize = True
        Me.LBL_VFRATE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VFRATE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VFRATE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VFRATE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VFRATE.Location = New System.Drawing.Point(300, 24)
        Me.LBL_VFRATE.Name = "LBL_VFRATE"
        Me.LBL_VFRATE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VFRATE.Size = New System.Drawing.Size(102, 14)
        Me.LBL_VFRATE.TabIndex = 5
        Me.LBL_VFRATE.Text = "Rated Valve Factor:"
        '
        'CON_MEN
        '
        Me.CON_MEN.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_CALC_TABLE, Me.MENU_OPEN_DUP})
        Me.CON_MEN.Name = "CON_MEN"
        Me.CON_MEN.Size = New System.Drawing.Size(220, 48)
        '
        'MENU_CALC_TABLE
        '
        Me.MENU_CALC_TABLE.Enabled = False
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
        'CalcRegulator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(609, 477)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_BASE)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.FRM_OP)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.FRM_CALC)
        Me.Controls.Add(Me.FRM_VALVE)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(22, 72)
        Me.MaximizeBox = False
        Me.Name = "CalcRegulator"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Regulator Values..."
        Me.FRM_OP.ResumeLayout(False)
        Me.FRM_OP.PerformLayout()
        Me.FRM_CALC.ResumeLayout(False)
        Me.FRM_CALC.PerformLayout()
        Me.FRM_VALVE.ResumeLayout(False)
        Me.FRM_VALVE.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
