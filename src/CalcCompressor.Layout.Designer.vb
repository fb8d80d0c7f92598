Partial Class CalcCompressor
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcCompressor))
		Me.TT = New System.Windows.Forms.ToolTip(components)
		Me.CMD_BASE = New System.Windows.Forms.Button
		Me.CMD_HELP = New System.Windows.Forms.Button
		Me.CMD_CLEAR = New System.Windows.Forms.Button
		Me.CMD_CANCEL = New System.Windows.Forms.Button
		Me.CMD_NOTE = New System.Windows.Forms.Button
		Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox
		Me.DAT_Z = New System.Windows.Forms.TextBox
		Me.DAT_C3 = New System.Windows.Forms.TextBox
		Me.DAT_C2 = New System.Windows.Forms.TextBox
		Me.DAT_C1 = New System.Windows.Forms.TextBox
		Me.UNIT_LST_FUEL = New System.Windows.Forms.ComboBox
		Me.DAT_FR = New System.Windows.Forms.TextBox
		Me.UNIT_LST_EUS = New System.Windows.Forms.ComboBox
		Me.DAT_TIN = New System.Windows.Forms.TextBox
		Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox
		Me.DAT_Q = New System.Windows.Forms.TextBox
		Me.DAT_POUT = New System.Windows.Forms.TextBox
		Me.UNIT_LST_QUS = New System.Windows.Forms.ComboBox
		Me.DAT_POWER = New System.Windows.Forms.TextBox
		Me.DAT_E = New System.Windows.Forms.TextBox
		Me.UNIT_LST_POWER = New System.Windows.Forms.ComboBox
		Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox
		Me.DAT_PIN = New System.Windows.Forms.TextBox
		Me.CALC_LBL_E = New System.Windows.Forms.Label
		Me.CALC_LBL_PIN = New System.Windows.Forms.Label
		Me.CALC_LBL_Q = New System.Windows.Forms.Label
		Me.CALC_LBL_POUT = New System.Windows.Forms.Label
		Me.CALC_LBL_POWER = New System.Windows.Forms.Label
		Me.CMD_OPEN = New System.Windows.Forms.Button
		Me.DAT_TOUT = New System.Windows.Forms.TextBox
		Me.DAT_FUELC = New System.Windows.Forms.TextBox
		Me.DAT_COMPR = New System.Windows.Forms.TextBox
		Me.CMD_CALC = New System.Windows.Forms.Button
		Me.CMD_PRINT = New System.Windows.Forms.Button
		Me.CMD_SAVE = New System.Windows.Forms.Button
		Me.CMD_CLOSE = New System.Windows.Forms.Button
		Me.LST_METHOD = New System.Windows.Forms.ComboBox
		Me.CMD_CON_MEN = New System.Windows.Forms.Button
		Me.FRM_DATA = New System.Windows.Forms.GroupBox
		Me.UNITS_C1 = New System.Windows.Forms.Label
		Me.LBL_Z = New System.Windows.Forms.Label
		Me.LBL_C1 = New System.Windows.Forms.Label
		Me.LBL_C3 = New System.Windows.Forms.Label
		Me.LBL_C2 = New System.Windows.Forms.Label
		Me.LBL_FR = New System.Windows.Forms.Label
		Me.UNITS_POUT = New System.Windows.Forms.Label
		Me.LBL_TIN = New System.Windows.Forms.Label
		Me.FRM_CALC = New System.Windows.Forms.GroupBox
		Me.LBL_TOUT = New System.Windows.Forms.Label
		Me.LBL_COMPR = New System.Windows.Forms.Label
		Me.LBL_FUELC = New System.Windows.Forms.Label
		Me.FRM_METHOD = New System.Windows.Forms.GroupBox
		Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem
		Me.FRM_DATA.SuspendLayout()
		Me.FRM_CALC.SuspendLayout()
		Me.FRM_METHOD.SuspendLayout()
		Me.CON_MEN.SuspendLayout()
		Me.SuspendLayout()
		'
		'CMD_BASE
		'
		Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_BASE.Location = New System.Drawing.Point(131, 332)
		Me.CMD_BASE.Name = "CMD_BASE"
		Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_BASE.Size = New System.Drawing.Size(119, 25)
		Me.CMD_BASE.TabIndex = 3
		Me.CMD_BASE.Text = "&Base Conditions"
		Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
		Me.CMD_BASE.UseVisualStyleBackColor = False
		'
		'CMD_HELP
		'
		Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_HELP.Location = New System.Drawing.Point(377, 332)
		Me.CMD_HELP.Name = "CMD_HELP"
		Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_HELP.Size = New System.Drawing.Size(119, 25)
		Me.CMD_HELP.TabIndex = 5
		Me.CMD_HELP.Text = "&Help"
		Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
		Me.CMD_HELP.UseVisualStyleBackColor = False
		'
		'CMD_CLEAR
		'
		Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLEAR.Location = New System.Drawing.Point(254, 332)
		Me.CMD_CLEAR.Name = "CMD_CLEAR"
		Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLEAR.Size = New System.Drawing.Size(119, 25)
		Me.CMD_CLEAR.TabIndex = 4
		Me.CMD_CLEAR.Text = "Clea&r"
		Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
		Me.CMD_CLEAR.UseVisualStyleBackColor = False
		'
		'CMD_CANCEL
		'
		Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 360)
		Me.CMD_CANCEL.Name = "CMD_CANCEL"
		Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CANCEL.Size = New System.Drawing.Size(119, 25)
		Me.CMD_CANCEL.TabIndex = 7
		Me.CMD_CANCEL.Text = "Ca&ncel"
		Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
		Me.CMD_CANCEL.UseVisualStyleBackColor = False
		'
		'CMD_NOTE
		'
		Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_NOTE.Location = New System.Drawing.Point(500, 332)
		Me.CMD_NOTE.Name = "CMD_NOTE"
		Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_NOTE.Size = New System.Drawing.Size(121, 25)
		Me.CMD_NOTE.TabIndex = 6
		Me.CMD_NOTE.Text = "No&tes"
		Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
		Me.CMD_NOTE.UseVisualStyleBackColor = False
		'
		'UNIT_LST_ZUS
		'
		Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(220, 116)
		Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
		Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_ZUS.TabIndex = 17
		Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_Z
		'
		Me.DAT_Z.AcceptsReturn = True
		Me.DAT_Z.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_Z.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_Z.Location = New System.Drawing.Point(136, 116)
		Me.DAT_Z.MaxLength = 0
		Me.DAT_Z.Multiline = True
		Me.DAT_Z.Name = "DAT_Z"
		Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_Z.Size = New System.Drawing.Size(81, 22)
		Me.DAT_Z.TabIndex = 16
		Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
		'
		'DAT_C3
		'
		Me.DAT_C3.AcceptsReturn = True
		Me.DAT_C3.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_C3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_C3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_C3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_C3.Location = New System.Drawing.Point(432, 116)
		Me.DAT_C3.MaxLength = 0
		Me.DAT_C3.Multiline = True
		Me.DAT_C3.Name = "DAT_C3"
		Me.DAT_C3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_C3.Size = New System.Drawing.Size(73, 22)
		Me.DAT_C3.TabIndex = 33
		Me.TT.SetToolTip(Me.DAT_C3, "Type A Value")
		Me.DAT_C3.Visible = False
		'
		'DAT_C2
		'
		Me.DAT_C2.AcceptsReturn = True
		Me.DAT_C2.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_C2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_C2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_C2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_C2.Location = New System.Drawing.Point(432, 92)
		Me.DAT_C2.MaxLength = 0
		Me.DAT_C2.Multiline = True
		Me.DAT_C2.Name = "DAT_C2"
		Me.DAT_C2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_C2.Size = New System.Drawing.Size(73, 22)
		Me.DAT_C2.TabIndex = 31
		Me.TT.SetToolTip(Me.DAT_C2, "Type A Value")
		Me.DAT_C2.Visible = False
		'
		'DAT_C1
		'
		Me.DAT_C1.AcceptsReturn = True
		Me.DAT_C1.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_C1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_C1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_C1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_C1.Location = New System.Drawing.Point(432, 68)
		Me.DAT_C1.MaxLength = 0
		Me.DAT_C1.Multiline = True
		Me.DAT_C1.Name = "DAT_C1"
		Me.DAT_C1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_C1.Size = New System.Drawing.Size(73, 22)
		Me.DAT_C1.TabIndex = 28
		Me.TT.SetToolTip(Me.DAT_C1, "Type A Value")
		Me.DAT_C1.Visible = False
		'
		'UNIT_LST_FUEL
		'
		Me.UNIT_LST_FUEL.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_FUEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_FUEL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_FUEL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_FUEL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_FUEL.Location = New System.Drawing.Point(508, 44)
		Me.UNIT_LST_FUEL.Name = "UNIT_LST_FUEL"
		Me.UNIT_LST_FUEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_FUEL.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_FUEL.TabIndex = 26
		Me.TT.SetToolTip(Me.UNIT_LST_FUEL, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_FR
		'
		Me.DAT_FR.AcceptsReturn = True
		Me.DAT_FR.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_FR.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_FR.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_FR.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_FR.Location = New System.Drawing.Point(432, 44)
		Me.DAT_FR.MaxLength = 0
		Me.DAT_FR.Multiline = True
		Me.DAT_FR.Name = "DAT_FR"
		Me.DAT_FR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_FR.Size = New System.Drawing.Size(73, 22)
		Me.DAT_FR.TabIndex = 25
		Me.TT.SetToolTip(Me.DAT_FR, "Type A Value")
		'
		'UNIT_LST_EUS
		'
		Me.UNIT_LST_EUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_EUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_EUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_EUS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_EUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_EUS.Location = New System.Drawing.Point(220, 140)
		Me.UNIT_LST_EUS.Name = "UNIT_LST_EUS"
		Me.UNIT_LST_EUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_EUS.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_EUS.TabIndex = 20
		Me.TT.SetToolTip(Me.UNIT_LST_EUS, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_TIN
		'
		Me.DAT_TIN.AcceptsReturn = True
		Me.DAT_TIN.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_TIN.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_TIN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_TIN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_TIN.Location = New System.Drawing.Point(136, 92)
		Me.DAT_TIN.MaxLength = 0
		Me.DAT_TIN.Multiline = True
		Me.DAT_TIN.Name = "DAT_TIN"
		Me.DAT_TIN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_TIN.Size = New System.Drawing.Size(81, 22)
		Me.DAT_TIN.TabIndex = 13
		Me.TT.SetToolTip(Me.DAT_TIN, "Type A Value")
		'
		'UNIT_LST_PUS
		'
		Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_PUS.Location = New System.Drawing.Point(220, 44)
		Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
		Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_PUS.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_PUS.Sorted = True
		Me.UNIT_LST_PUS.TabIndex = 8
		Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_Q
		'
		Me.DAT_Q.AcceptsReturn = True
		Me.DAT_Q.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_Q.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_Q.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_Q.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_Q.Location = New System.Drawing.Point(136, 20)
		Me.DAT_Q.MaxLength = 0
		Me.DAT_Q.Multiline = True
		Me.DAT_Q.Name = "DAT_Q"
		Me.DAT_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_Q.Size = New System.Drawing.Size(81, 22)
		Me.DAT_Q.TabIndex = 4
		Me.DAT_Q.Text = " "
		Me.TT.SetToolTip(Me.DAT_Q, "Type A Value")
		'
		'DAT_POUT
		'
		Me.DAT_POUT.AcceptsReturn = True
		Me.DAT_POUT.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_POUT.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_POUT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_POUT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_POUT.Location = New System.Drawing.Point(136, 68)
		Me.DAT_POUT.MaxLength = 0
		Me.DAT_POUT.Multiline = True
		Me.DAT_POUT.Name = "DAT_POUT"
		Me.DAT_POUT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_POUT.Size = New System.Drawing.Size(81, 22)
		Me.DAT_POUT.TabIndex = 10
		Me.TT.SetToolTip(Me.DAT_POUT, "Type A Value")
		'
		'UNIT_LST_QUS
		'
		Me.UNIT_LST_QUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_QUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_QUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_QUS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_QUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_QUS.Location = New System.Drawing.Point(220, 20)
		Me.UNIT_LST_QUS.Name = "UNIT_LST_QUS"
		Me.UNIT_LST_QUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_QUS.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_QUS.TabIndex = 5
		Me.TT.SetToolTip(Me.UNIT_LST_QUS, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_POWER
		'
		Me.DAT_POWER.AcceptsReturn = True
		Me.DAT_POWER.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_POWER.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_POWER.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_POWER.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_POWER.Location = New System.Drawing.Point(432, 20)
		Me.DAT_POWER.MaxLength = 0
		Me.DAT_POWER.Multiline = True
		Me.DAT_POWER.Name = "DAT_POWER"
		Me.DAT_POWER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_POWER.Size = New System.Drawing.Size(73, 22)
		Me.DAT_POWER.TabIndex = 22
		Me.TT.SetToolTip(Me.DAT_POWER, "Type A Value")
		'
		'DAT_E
		'
		Me.DAT_E.AcceptsReturn = True
		Me.DAT_E.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_E.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_E.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_E.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_E.Location = New System.Drawing.Point(136, 140)
		Me.DAT_E.MaxLength = 0
		Me.DAT_E.Multiline = True
		Me.DAT_E.Name = "DAT_E"
		Me.DAT_E.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_E.Size = New System.Drawing.Size(81, 22)
		Me.DAT_E.TabIndex = 19
		Me.TT.SetToolTip(Me.DAT_E, "Type A Value")
		'
		'UNIT_LST_POWER
		'
		Me.UNIT_LST_POWER.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_POWER.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_POWER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_POWER.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_POWER.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_POWER.Location = New System.Drawing.Point(508, 20)
		Me.UNIT_LST_POWER.Name = "UNIT_LST_POWER"
		Me.UNIT_LST_POWER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_POWER.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_POWER.TabIndex = 23
		Me.TT.SetToolTip(Me.UNIT_LST_POWER, "Dimensional Units - Select A Unit From The List")
		'
		'UNIT_LST_TUS
		'
		Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_TUS.Location = New System.Drawing.Point(220, 92)
		Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
		Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_TUS.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_TUS.TabIndex = 14
		Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_PIN
		'
		Me.DAT_PIN.AcceptsReturn = True
		Me.DAT_PIN.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_PIN.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_PIN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_PIN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_PIN.Location = New System.Drawing.Point(136, 44)
		Me.DAT_PIN.MaxLength = 0
		Me.DAT_PIN.Multiline = True
		Me.DAT_PIN.Name = "DAT_PIN"
		Me.DAT_PIN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_PIN.Size = New System.Drawing.Size(81, 22)
		Me.DAT_PIN.TabIndex = 7
		Me.TT.SetToolTip(Me.DAT_PIN, "Type A Value")
		'
		'CALC_LBL_E
		'
		Me.CALC_LBL_E.AutoSize = True
		Me.CALC_LBL_E.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_E.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_E.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_E.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_E.Location = New System.Drawing.Point(16, 144)
		Me.CALC_LBL_E.Name = "CALC_LBL_E"
		Me.CALC_LBL_E.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_E.Size = New System.Drawing.Size(58, 14)
		Me.CALC_LBL_E.TabIndex = 18
		Me.CALC_LBL_E.Tag = "5"
		Me.CALC_LBL_E.Text = "Efficiency:"
		Me.TT.SetToolTip(Me.CALC_LBL_E, "Click To Indicate As Calculated Item")
		'
		'CALC_LBL_PIN
		'
		Me.CALC_LBL_PIN.AutoSize = True
		Me.CALC_LBL_PIN.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_PIN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_PIN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_PIN.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_PIN.Location = New System.Drawing.Point(16, 48)
		Me.CALC_LBL_PIN.Name = "CALC_LBL_PIN"
		Me.CALC_LBL_PIN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_PIN.Size = New System.Drawing.Size(93, 14)
		Me.CALC_LBL_PIN.TabIndex = 6
		Me.CALC_LBL_PIN.Tag = "1"
		Me.CALC_LBL_PIN.Text = "Suction Pressure:"
		Me.TT.SetToolTip(Me.CALC_LBL_PIN, "Click To Indicate As Calculated Item")
		'
		'CALC_LBL_Q
		'
		Me.CALC_LBL_Q.AutoSize = True
		Me.CALC_LBL_Q.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_Q.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_Q.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_Q.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_Q.Location = New System.Drawing.Point(16, 24)
		Me.CALC_LBL_Q.Name = "CALC_LBL_Q"
		Me.CALC_LBL_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_Q.Size = New System.Drawing.Size(59, 14)
		Me.CALC_LBL_Q.TabIndex = 3
		Me.CALC_LBL_Q.Tag = "0"
		Me.CALC_LBL_Q.Text = "Flow Rate:"
		Me.TT.SetToolTip(Me.CALC_LBL_Q, "Click To Indicate As Calculated Item")
		'
		'CALC_LBL_POUT
		'
		Me.CALC_LBL_POUT.AutoSize = True
		Me.CALC_LBL_POUT.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_POUT.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_POUT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_POUT.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_POUT.Location = New System.Drawing.Point(16, 72)
		Me.CALC_LBL_POUT.Name = "CALC_LBL_POUT"
		Me.CALC_LBL_POUT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_POUT.Size = New System.Drawing.Size(106, 14)
		Me.CALC_LBL_POUT.TabIndex = 9
		Me.CALC_LBL_POUT.Tag = "2"
		Me.CALC_LBL_POUT.Text = "Discharge Pressure:"
		Me.TT.SetToolTip(Me.CALC_LBL_POUT, "Click To Indicate As Calculated Item")
		'
		'CALC_LBL_POWER
		'
		Me.CALC_LBL_POWER.AutoSize = True
		Me.CALC_LBL_POWER.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_POWER.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_POWER.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_POWER.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_POWER.Location = New System.Drawing.Point(340, 24)
		Me.CALC_LBL_POWER.Name = "CALC_LBL_POWER"
		Me.CALC_LBL_POWER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_POWER.Size = New System.Drawing.Size(42, 14)
		Me.CALC_LBL_POWER.TabIndex = 21
		Me.CALC_LBL_POWER.Tag = "6"
		Me.CALC_LBL_POWER.Text = "Power:"
		Me.TT.SetToolTip(Me.CALC_LBL_POWER, "Click To Indicate As Calculated Item")
		'
		'CMD_OPEN
		'
		Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_OPEN.Location = New System.Drawing.Point(131, 360)
		Me.CMD_OPEN.Name = "CMD_OPEN"
		Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_OPEN.Size = New System.Drawing.Size(119, 25)
		Me.CMD_OPEN.TabIndex = 8
		Me.CMD_OPEN.Text = "&Open"
		Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
		Me.CMD_OPEN.UseVisualStyleBackColor = False
		'
		'DAT_TOUT
		'
		Me.DAT_TOUT.AcceptsReturn = True
		Me.DAT_TOUT.BackColor = System.Drawing.Color.Yellow
		Me.DAT_TOUT.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_TOUT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_TOUT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_TOUT.Location = New System.Drawing.Point(432, 20)
		Me.DAT_TOUT.MaxLength = 0
		Me.DAT_TOUT.Multiline = True
		Me.DAT_TOUT.Name = "DAT_TOUT"
		Me.DAT_TOUT.ReadOnly = True
		Me.DAT_TOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_TOUT.Size = New System.Drawing.Size(165, 22)
		Me.DAT_TOUT.TabIndex = 5
		Me.DAT_TOUT.TabStop = False
		Me.TT.SetToolTip(Me.DAT_TOUT, "Calculated Value")
		'
		'DAT_FUELC
		'
		Me.DAT_FUELC.AcceptsReturn = True
		Me.DAT_FUELC.BackColor = System.Drawing.Color.Yellow
		Me.DAT_FUELC.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_FUELC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_FUELC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_FUELC.Location = New System.Drawing.Point(136, 44)
		Me.DAT_FUELC.MaxLength = 0
		Me.DAT_FUELC.Multiline = True
		Me.DAT_FUELC.Name = "DAT_FUELC"
		Me.DAT_FUELC.ReadOnly = True
		Me.DAT_FUELC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_FUELC.Size = New System.Drawing.Size(161, 22)
		Me.DAT_FUELC.TabIndex = 3
		Me.DAT_FUELC.TabStop = False
		Me.TT.SetToolTip(Me.DAT_FUELC, "Calculated Value")
		'
		'DAT_COMPR
		'
		Me.DAT_COMPR.AcceptsReturn = True
		Me.DAT_COMPR.BackColor = System.Drawing.Color.Yellow
		Me.DAT_COMPR.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_COMPR.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_COMPR.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_COMPR.Location = New System.Drawing.Point(136, 20)
		Me.DAT_COMPR.MaxLength = 0
		Me.DAT_COMPR.Multiline = True
		Me.DAT_COMPR.Name = "DAT_COMPR"
		Me.DAT_COMPR.ReadOnly = True
		Me.DAT_COMPR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_COMPR.Size = New System.Drawing.Size(161, 22)
		Me.DAT_COMPR.TabIndex = 1
		Me.DAT_COMPR.TabStop = False
		Me.TT.SetToolTip(Me.DAT_COMPR, "Calculated Value")
		'
		'CMD_CALC
		'
		Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CALC.Location = New System.Drawing.Point(8, 332)
		Me.CMD_CALC.Name = "CMD_CALC"
		Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CALC.Size = New System.Drawing.Size(119, 25)
		Me.CMD_CALC.TabIndex = 2
		Me.CMD_CALC.Text = "Ca&lculate"
		Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
		Me.CMD_CALC.UseVisualStyleBackColor = False
		'
		'CMD_PRINT
		'
		Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_PRINT.Location = New System.Drawing.Point(377, 360)
		Me.CMD_PRINT.Name = "CMD_PRINT"
		Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_PRINT.Size = New System.Drawing.Size(119, 25)
		Me.CMD_PRINT.TabIndex = 10
		Me.CMD_PRINT.Text = "&Print"
		Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print The Current Data & Results")
		Me.CMD_PRINT.UseVisualStyleBackColor = False
		'
		'CMD_SAVE
		'
		Me.CMD_SAVE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SAVE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SAVE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_SAVE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SAVE.Location = New System.Drawing.Point(254, 360)
		Me.CMD_SAVE.Name = "CMD_SAVE"
		Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SAVE.Size = New System.Drawing.Size(119, 25)
		Me.CMD_SAVE.TabIndex = 9
		Me.CMD_SAVE.Text = "&Save"
		Me.TT.SetToolTip(Me.CMD_SAVE, "Click To Save The Current Data To A File")
		Me.CMD_SAVE.UseVisualStyleBackColor = False
		'
		'CMD_CLOSE
		'
		Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLOSE.Location = New System.Drawing.Point(500, 360)
		Me.CMD_CLOSE.Name = "CMD_CLOSE"
		Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLOSE.Size = New System.Drawing.Size(92, 25)
		Me.CMD_CLOSE.TabIndex = 11
		Me.CMD_CLOSE.Text = "&Close"
		Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
		Me.CMD_CLOSE.UseVisualStyleBackColor = False
		'
		'LST_METHOD
		'
		Me.LST_METHOD.BackColor = System.Drawing.SystemColors.Window
		Me.LST_METHOD.Cursor = System.Windows.Forms.Cursors.Default
		Me.LST_METHOD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.LST_METHOD.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LST_METHOD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LST_METHOD.Location = New System.Drawing.Point(16, 20)
		Me.LST_METHOD.Name = "LST_METHOD"
		Me.LST_METHOD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LST_METHOD.Size = New System.Drawing.Size(581, 22)
		Me.LST_METHOD.TabIndex = 3
		Me.TT.SetToolTip(Me.LST_METHOD, "Select An Item From The List")
		'
		'CMD_CON_MEN
		'
		Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
		Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CON_MEN.Location = New System.Drawing.Point(596, 360)
		Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
		Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
		Me.CMD_CON_MEN.TabIndex = 12
		Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
		Me.CMD_CON_MEN.UseVisualStyleBackColor = False
		'
		'FRM_DATA
		'
		Me.FRM_DATA.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_DATA.Controls.Add(Me.UNIT_LST_ZUS)
		Me.FRM_DATA.Controls.Add(Me.DAT_Z)
		Me.FRM_DATA.Controls.Add(Me.DAT_C3)
		Me.FRM_DATA.Controls.Add(Me.DAT_C2)
		Me.FRM_DATA.Controls.Add(Me.DAT_C1)
		Me.FRM_DATA.Controls.Add(Me.UNIT_LST_FUEL)
		Me.FRM_DATA.Controls.Add(Me.DAT_FR)
		Me.FRM_DATA.Controls.Add(Me.UNIT_LST_EUS)
		Me.FRM_DATA.Controls.Add(Me.DAT_TIN)
		Me.FRM_DATA.Controls.Add(Me.UNIT_LST_PUS)
		Me.FRM_DATA.Controls.Add(Me.DAT_Q)
		Me.FRM_DATA.Controls.Add(Me.DAT_POUT)
		Me.FRM_DATA.Controls.Add(Me.UNIT_LST_QUS)
		Me.FRM_DATA.Controls.Add(Me.DAT_POWER)
		Me.FRM_DATA.Controls.Add(Me.DAT_E)
		Me.FRM_DATA.Controls.Add(Me.UNIT_LST_POWER)
		Me.FRM_DATA.Controls.Add(Me.UNIT_LST_TUS)
		Me.FRM_DATA.Controls.Add(Me.DAT_PIN)
		Me.FRM_DATA.Controls.Add(Me.UNITS_C1)
		Me.FRM_DATA.Controls.Add(Me.LBL_Z)
		Me.FRM_DATA.Controls.Add(Me.LBL_C1)
		Me.FRM_DATA.Controls.Add(Me.LBL_C3)
		Me.FRM_DATA.Controls.Add(Me.LBL_C2)
		Me.FRM_DATA.Controls.Add(Me.LBL_FR)
		Me.FRM_DATA.Controls.Add(Me.CALC_LBL_E)
		Me.FRM_DATA.Controls.Add(Me.UNITS_POUT)
		Me.FRM_DATA.Controls.Add(Me.CALC_LBL_PIN)
		Me.FRM_DATA.Controls.Add(Me.CALC_LBL_Q)
		Me.FRM_DATA.Controls.Add(Me.CALC_LBL_POUT)
		Me.FRM_DATA.Controls.Add(Me.CALC_LBL_POWER)
		Me.FRM_DATA.Controls.Add(Me.LBL_TIN)
		Me.FRM_DATA.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_DATA.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_DATA.Location = New System.Drawing.Point(8, 64)
		Me.FRM_DATA.Name = "FRM_DATA"
		Me.FRM_DATA.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_DATA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_DATA.Size = New System.Drawing.Size(613, 177)
		Me.FRM_DATA.TabIndex = 0
		Me.FRM_DATA.TabStop = False
		Me.FRM_DATA.Text = "Operating Data..."
		'
		'UNITS_C1
		'
		Me.UNITS_C1.AutoSize = True
		Me.UNITS_C1.BackColor = System.Drawing.Color.Transparent
		Me.UNITS_C1.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNITS_C1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNITS_C1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITS_C1.Location = New System.Drawing.Point(512, 72)
		Me.UNITS_C1.Name = "UNITS_C1"
		Me.UNITS_C1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNITS_C1.Size = New System.Drawing.Size(30, 14)
		Me.UNITS_C1.TabIndex = 29
		Me.UNITS_C1.Text = "units"
		Me.UNITS_C1.Visible = False
		'
		'LBL_Z
		'
		Me.LBL_Z.AutoSize = True
		Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
		Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_Z.Location = New System.Drawing.Point(16, 120)
		Me.LBL_Z.Name = "LBL_Z"
		Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
		Me.LBL_Z.TabIndex = 15
		Me.LBL_Z.Text = "Elevation:"
		'
		'LBL_C1
		'
		Me.LBL_C1.AutoSize = True
		Me.LBL_C1.BackColor = System.Drawing.Color.Transparent
		Me.LBL_C1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_C1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_C1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_C1.Location = New System.Drawing.Point(340, 72)
		Me.LBL_C1.Name = "LBL_C1"
		Me.LBL_C1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_C1.Size = New System.Drawing.Size(62, 14)
		Me.LBL_C1.TabIndex = 27
		Me.LBL_C1.Text = "Constant 1:"
		Me.LBL_C1.Visible = False
		'
		'LBL_C3
		'
		Me.LBL_C3.AutoSize = True
		Me.LBL_C3.BackColor = System.Drawing.Color.Transparent
		Me.LBL_C3.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_C3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_C3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_C3.Location = New System.Drawing.Point(340, 120)
		Me.LBL_C3.Name = "LBL_C3"
		Me.LBL_C3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_C3.Size = New System.Drawing.Size(62, 14)
		Me.LBL_C3.TabIndex = 32
		Me.LBL_C3.Text = "Constant 3:"
		Me.LBL_C3.Visible = False
		'
		'LBL_C2
		'
		Me.LBL_C2.AutoSize = True
		Me.LBL_C2.BackColor = System.Drawing.Color.Transparent
		Me.LBL_C2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_C2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_C2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_C2.Location = New System.Drawing.Point(340, 96)
		Me.LBL_C2.Name = "LBL_C2"
		Me.LBL_C2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_C2.Size = New System.Drawing.Size(62, 14)
		Me.LBL_C2.TabIndex = 30
		Me.LBL_C2.Text = "Constant 2:"
		Me.LBL_C2.Visible = False
		'
		'LBL_FR
		'
		Me.LBL_FR.AutoSize = True
		Me.LBL_FR.BackColor = System.Drawing.Color.Transparent
		Me.LBL_FR.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_FR.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_FR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_FR.Location = New System.Drawing.Point(340, 48)
		Me.LBL_FR.Name = "LBL_FR"
		Me.LBL_FR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_FR.Size = New System.Drawing.Size(55, 14)
		Me.LBL_FR.TabIndex = 24
		Me.LBL_FR.Text = "Fuel Rate:"
		'
		'UNITS_POUT
		'
		Me.UNITS_POUT.AutoSize = True
		Me.UNITS_POUT.BackColor = System.Drawing.Color.Transparent
		Me.UNITS_POUT.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNITS_POUT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNITS_POUT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITS_POUT.Location = New System.Drawing.Point(224, 72)
		Me.UNITS_POUT.Name = "UNITS_POUT"
		Me.UNITS_POUT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNITS_POUT.Size = New System.Drawing.Size(30, 14)
		Me.UNITS_POUT.TabIndex = 11
		Me.UNITS_POUT.Text = "units"
		'
		'LBL_TIN
		'
		Me.LBL_TIN.AutoSize = True
		Me.LBL_TIN.BackColor = System.Drawing.Color.Transparent
		Me.LBL_TIN.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_TIN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_TIN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_TIN.Location = New System.Drawing.Point(16, 96)
		Me.LBL_TIN.Name = "LBL_TIN"
		Me.LBL_TIN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_TIN.Size = New System.Drawing.Size(92, 14)
		Me.LBL_TIN.TabIndex = 12
		Me.LBL_TIN.Text = "Inlet Temperature:"
		'
		'FRM_CALC
		'
		Me.FRM_CALC.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_CALC.Controls.Add(Me.DAT_TOUT)
		Me.FRM_CALC.Controls.Add(Me.DAT_FUELC)
		Me.FRM_CALC.Controls.Add(Me.DAT_COMPR)
		Me.FRM_CALC.Controls.Add(Me.LBL_TOUT)
		Me.FRM_CALC.Controls.Add(Me.LBL_COMPR)
		Me.FRM_CALC.Controls.Add(Me.LBL_FUELC)
		Me.FRM_CALC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_CALC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_CALC.Location = New System.Drawing.Point(8, 244)
		Me.FRM_CALC.Name = "FRM_CALC"
		Me.FRM_CALC.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_CALC.Size = New System.Drawing.Size(613, 81)
		Me.FRM_CALC.TabIndex = 1
		Me.FRM_CALC.TabStop = False
		Me.FRM_CALC.Text = "Calculated Values..."
		'
		'LBL_TOUT
		'
		Me.LBL_TOUT.AutoSize = True
		Me.LBL_TOUT.BackColor = System.Drawing.Color.Transparent
		Me.LBL_TOUT.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_TOUT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_TOUT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_TOUT.Location = New System.Drawing.Point(312, 24)
		Me.LBL_TOUT.Name = "LBL_TOUT"
		Me.LBL_TOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_TOUT.Size = New System.Drawing.Size(101, 14)
		Me.LBL_TOUT.TabIndex = 4
		Me.LBL_TOUT.Text = "Outlet Temperature:"
		'
		'LBL_COMPR
		'
		Me.LBL_COMPR.AutoSize = True
		Me.LBL_COMPR.BackColor = System.Drawing.Color.Transparent
		Me.LBL_COMPR.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_COMPR.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_COMPR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_COMPR.Location = New System.Drawing.Point(16, 24)
		Me.LBL_COMPR.Name = "LBL_COMPR"
		Me.LBL_COMPR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_COMPR.Size = New System.Drawing.Size(100, 14)
		Me.LBL_COMPR.TabIndex = 0
		Me.LBL_COMPR.Text = "Compression Ratio:"
		'
		'LBL_FUELC
		'
		Me.LBL_FUELC.AutoSize = True
		Me.LBL_FUELC.BackColor = System.Drawing.Color.Transparent
		Me.LBL_FUELC.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_FUELC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_FUELC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_FUELC.Location = New System.Drawing.Point(16, 48)
		Me.LBL_FUELC.Name = "LBL_FUELC"
		Me.LBL_FUELC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_FUELC.Size = New System.Drawing.Size(95, 14)
		Me.LBL_FUELC.TabIndex = 2
		Me.LBL_FUELC.Text = "Fuel Consumption:"
		'
		'FRM_METHOD
		'
		Me.FRM_METHOD.Controls.Add(Me.LST_METHOD)
		Me.FRM_METHOD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_METHOD.Location = New System.Drawing.Point(8, 4)
		Me.FRM_METHOD.Name = "FRM_METHOD"
		Me.FRM_METHOD.Size = New System.Drawing.Size(613, 57)
		Me.FRM_METHOD.TabIndex = 29
		Me.FRM_METHOD.TabStop = False
		Me.FRM_METHOD.Text = "Calculation Method..."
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
		'CalcCompressor
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(630, 403)
		Me.Controls.Add(Me.CMD_CON_MEN)
		Me.Controls.Add(Me.FRM_METHOD)
		Me.Controls.Add(Me.CMD_BASE)
		Me.Controls.Add(Me.CMD_HELP)
		Me.Controls.Add(Me.CMD_CLEAR)
		Me.Controls.Add(Me.CMD_CANCEL)
		Me.Controls.Add(Me.CMD_NOTE)
		Me.Controls.Add(Me.FRM_DATA)
		Me.Controls.Add(Me.CMD_OPEN)
		Me.Controls.Add(Me.FRM_CALC)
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
		Me.Name = "CalcCompressor"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Text = "Compressor Values..."
		Me.FRM_DATA.ResumeLayout(False)
		Me.FRM_DATA.PerformLayout()
		Me.FRM_CALC.ResumeLayout(False)
		Me.FRM_CALC.PerformLayout()
		Me.FRM_METHOD.ResumeLayout(False)
		Me.CON_MEN.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
