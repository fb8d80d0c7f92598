Partial Class CalcThermal
	Inherits System.Windows.Forms.Form

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcThermal))
		Me.TT = New System.Windows.Forms.ToolTip(Me.components)
		Me.CMD_HELP = New System.Windows.Forms.Button()
		Me.CMD_CANCEL = New System.Windows.Forms.Button()
		Me.CMD_CLEAR = New System.Windows.Forms.Button()
		Me.CMD_NOTE = New System.Windows.Forms.Button()
		Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox()
		Me.DAT_TMIN = New System.Windows.Forms.TextBox()
		Me.DAT_TI = New System.Windows.Forms.TextBox()
		Me.LBL_TMIN = New System.Windows.Forms.Label()
		Me.CALC_LBL_TI = New System.Windows.Forms.Label()
		Me.CMD_SEL_MOE = New System.Windows.Forms.Button()
		Me.CMD_SEL_SMYS = New System.Windows.Forms.Button()
		Me.DAT_MOE = New System.Windows.Forms.TextBox()
		Me.DAT_SMYS = New System.Windows.Forms.TextBox()
		Me.UNIT_LST_SUS2 = New System.Windows.Forms.ComboBox()
		Me.DAT_PSMYS = New System.Windows.Forms.TextBox()
		Me.UNIT_LST_SUS1 = New System.Windows.Forms.ComboBox()
		Me.CALC_LBL_PSMYS = New System.Windows.Forms.Label()
		Me.CALC_LBL_SMYS = New System.Windows.Forms.Label()
		Me.CMD_OPEN = New System.Windows.Forms.Button()
		Me.CMD_CLOSE = New System.Windows.Forms.Button()
		Me.CMD_SAVE = New System.Windows.Forms.Button()
		Me.CMD_PRINT = New System.Windows.Forms.Button()
		Me.CMD_CALC = New System.Windows.Forms.Button()
		Me.CMD_SEL_XC = New System.Windows.Forms.Button()
		Me.DAT_XCOEFF = New System.Windows.Forms.TextBox()
		Me.UNIT_LST_LUS2 = New System.Windows.Forms.ComboBox()
		Me.DAT_DLMIN = New System.Windows.Forms.TextBox()
		Me.UNIT_LST_XUS = New System.Windows.Forms.ComboBox()
		Me.DAT_OL = New System.Windows.Forms.TextBox()
		Me.UNIT_LST_LUS1 = New System.Windows.Forms.ComboBox()
		Me.CALC_LBL_OL = New System.Windows.Forms.Label()
		Me.DAT_TMAX = New System.Windows.Forms.TextBox()
		Me.DAT_DLMAX = New System.Windows.Forms.TextBox()
		Me.DAT_DLMINCALC = New System.Windows.Forms.TextBox()
		Me.DAT_STRESSMAX = New System.Windows.Forms.TextBox()
		Me.DAT_STRESSMIN = New System.Windows.Forms.TextBox()
		Me.CALC_LBL_DL = New System.Windows.Forms.Label()
		Me.CALC_LBL_TCK = New System.Windows.Forms.Label()
		Me.OPT_MINTEMP = New System.Windows.Forms.RadioButton()
		Me.OPT_MAXTEMP = New System.Windows.Forms.RadioButton()
		Me.DAT_DLMAXCALC = New System.Windows.Forms.TextBox()
		Me.LBL_DLMIN = New System.Windows.Forms.Label()
		Me.LBL_TMAX = New System.Windows.Forms.Label()
		Me.LBL_DLMAX = New System.Windows.Forms.Label()
		Me.FRM_TEMP = New System.Windows.Forms.GroupBox()
		Me.UNITS_TMAX = New System.Windows.Forms.Label()
		Me.UNITS_TMIN = New System.Windows.Forms.Label()
		Me.FRM_STRESS = New System.Windows.Forms.GroupBox()
		Me.LBL_MOE = New System.Windows.Forms.Label()
		Me.FRM_PIPE = New System.Windows.Forms.GroupBox()
		Me.UNITS_L = New System.Windows.Forms.Label()
		Me.LBL_XCOEFF = New System.Windows.Forms.Label()
		Me.LBL_DLCALC = New System.Windows.Forms.Label()
		Me.LBL_STRESSMAX = New System.Windows.Forms.Label()
		Me.LBL_STRESSMIN = New System.Windows.Forms.Label()
		Me.FRM_CALCULATEDVALUES = New System.Windows.Forms.GroupBox()
		Me.LBL_DLMINCALC = New System.Windows.Forms.Label()
		Me.LBL_DLMAXCALC = New System.Windows.Forms.Label()
		Me.CMD_CON_MEN = New System.Windows.Forms.Button()
		Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
		Me.FRM_TEMP.SuspendLayout()
		Me.FRM_STRESS.SuspendLayout()
		Me.FRM_PIPE.SuspendLayout()
		Me.FRM_CALCULATEDVALUES.SuspendLayout()
		Me.CON_MEN.SuspendLayout()
		Me.SuspendLayout()
		'
		'CMD_HELP
		'
		Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_HELP.Location = New System.Drawing.Point(326, 378)
		Me.CMD_HELP.Name = "CMD_HELP"
		Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_HELP.Size = New System.Drawing.Size(155, 25)
		Me.CMD_HELP.TabIndex = 23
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
		Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 406)
		Me.CMD_CANCEL.Name = "CMD_CANCEL"
		Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CANCEL.Size = New System.Drawing.Size(123, 25)
		Me.CMD_CANCEL.TabIndex = 25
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
		Me.CMD_CLEAR.Location = New System.Drawing.Point(167, 378)
		Me.CMD_CLEAR.Name = "CMD_CLEAR"
		Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLEAR.Size = New System.Drawing.Size(155, 25)
		Me.CMD_CLEAR.TabIndex = 22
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
		Me.CMD_NOTE.Location = New System.Drawing.Point(485, 378)
		Me.CMD_NOTE.Name = "CMD_NOTE"
		Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_NOTE.Size = New System.Drawing.Size(154, 25)
		Me.CMD_NOTE.TabIndex = 24
		Me.CMD_NOTE.Text = "No&tes"
		Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
		Me.CMD_NOTE.UseVisualStyleBackColor = False
		'
		'UNIT_LST_TUS
		'
		Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_TUS.Location = New System.Drawing.Point(260, 20)
		Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
		Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_TUS.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_TUS.TabIndex = 10
		Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_TMIN
		'
		Me.DAT_TMIN.AcceptsReturn = True
		Me.DAT_TMIN.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_TMIN.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_TMIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_TMIN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_TMIN.Location = New System.Drawing.Point(184, 44)
		Me.DAT_TMIN.MaxLength = 0
		Me.DAT_TMIN.Multiline = True
		Me.DAT_TMIN.Name = "DAT_TMIN"
		Me.DAT_TMIN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_TMIN.Size = New System.Drawing.Size(73, 22)
		Me.DAT_TMIN.TabIndex = 11
		Me.TT.SetToolTip(Me.DAT_TMIN, "Type A Value")
		'
		'DAT_TI
		'
		Me.DAT_TI.AcceptsReturn = True
		Me.DAT_TI.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_TI.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_TI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_TI.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_TI.Location = New System.Drawing.Point(184, 20)
		Me.DAT_TI.MaxLength = 0
		Me.DAT_TI.Multiline = True
		Me.DAT_TI.Name = "DAT_TI"
		Me.DAT_TI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_TI.Size = New System.Drawing.Size(73, 22)
		Me.DAT_TI.TabIndex = 9
		Me.DAT_TI.Text = " "
		Me.TT.SetToolTip(Me.DAT_TI, "Type A Value")
		'
		'LBL_TMIN
		'
		Me.LBL_TMIN.BackColor = System.Drawing.Color.Transparent
		Me.LBL_TMIN.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_TMIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_TMIN.ForeColor = System.Drawing.Color.Black
		Me.LBL_TMIN.Location = New System.Drawing.Point(130, 48)
		Me.LBL_TMIN.Name = "LBL_TMIN"
		Me.LBL_TMIN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_TMIN.Size = New System.Drawing.Size(60, 14)
		Me.LBL_TMIN.TabIndex = 3
		Me.LBL_TMIN.Tag = ""
		Me.LBL_TMIN.Text = "Minimum:"
		Me.TT.SetToolTip(Me.LBL_TMIN, "Click To Indicate As Calculated Item")
		'
		'CALC_LBL_TI
		'
		Me.CALC_LBL_TI.AutoSize = True
		Me.CALC_LBL_TI.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_TI.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_TI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_TI.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_TI.Location = New System.Drawing.Point(16, 24)
		Me.CALC_LBL_TI.Name = "CALC_LBL_TI"
		Me.CALC_LBL_TI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_TI.Size = New System.Drawing.Size(100, 14)
		Me.CALC_LBL_TI.TabIndex = 0
		Me.CALC_LBL_TI.Tag = "3"
		Me.CALC_LBL_TI.Text = "Install Temperature:"
		Me.TT.SetToolTip(Me.CALC_LBL_TI, "Click To Indicate As Calculated Item")
		'
		'CMD_SEL_MOE
		'
		Me.CMD_SEL_MOE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SEL_MOE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SEL_MOE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_SEL_MOE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SEL_MOE.Location = New System.Drawing.Point(192, 44)
		Me.CMD_SEL_MOE.Name = "CMD_SEL_MOE"
		Me.CMD_SEL_MOE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SEL_MOE.Size = New System.Drawing.Size(13, 20)
		Me.CMD_SEL_MOE.TabIndex = 16
		Me.CMD_SEL_MOE.Text = "?"
		Me.TT.SetToolTip(Me.CMD_SEL_MOE, "Click To Display A Selection Screen")
		Me.CMD_SEL_MOE.UseVisualStyleBackColor = False
		'
		'CMD_SEL_SMYS
		'
		Me.CMD_SEL_SMYS.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SEL_SMYS.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SEL_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_SEL_SMYS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SEL_SMYS.Location = New System.Drawing.Point(192, 20)
		Me.CMD_SEL_SMYS.Name = "CMD_SEL_SMYS"
		Me.CMD_SEL_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SEL_SMYS.Size = New System.Drawing.Size(13, 20)
		Me.CMD_SEL_SMYS.TabIndex = 13
		Me.CMD_SEL_SMYS.Text = "?"
		Me.TT.SetToolTip(Me.CMD_SEL_SMYS, "Click To Display A Selection Screen")
		Me.CMD_SEL_SMYS.UseVisualStyleBackColor = False
		'
		'DAT_MOE
		'
		Me.DAT_MOE.AcceptsReturn = True
		Me.DAT_MOE.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_MOE.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_MOE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_MOE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_MOE.Location = New System.Drawing.Point(207, 44)
		Me.DAT_MOE.MaxLength = 0
		Me.DAT_MOE.Multiline = True
		Me.DAT_MOE.Name = "DAT_MOE"
		Me.DAT_MOE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_MOE.Size = New System.Drawing.Size(93, 22)
		Me.DAT_MOE.TabIndex = 17
		Me.DAT_MOE.Text = " "
		Me.TT.SetToolTip(Me.DAT_MOE, "Type A Value Or Click '?' To Display A Selection Screen")
		'
		'DAT_SMYS
		'
		Me.DAT_SMYS.AcceptsReturn = True
		Me.DAT_SMYS.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_SMYS.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_SMYS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_SMYS.Location = New System.Drawing.Point(207, 20)
		Me.DAT_SMYS.MaxLength = 0
		Me.DAT_SMYS.Multiline = True
		Me.DAT_SMYS.Name = "DAT_SMYS"
		Me.DAT_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_SMYS.Size = New System.Drawing.Size(93, 22)
		Me.DAT_SMYS.TabIndex = 14
		Me.DAT_SMYS.Text = " "
		Me.TT.SetToolTip(Me.DAT_SMYS, "Type A Value Or Click '?' To Display A Selection Screen")
		'
		'UNIT_LST_SUS2
		'
		Me.UNIT_LST_SUS2.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_SUS2.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_SUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_SUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_SUS2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_SUS2.Location = New System.Drawing.Point(303, 44)
		Me.UNIT_LST_SUS2.Name = "UNIT_LST_SUS2"
		Me.UNIT_LST_SUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_SUS2.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_SUS2.TabIndex = 17
		Me.TT.SetToolTip(Me.UNIT_LST_SUS2, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_PSMYS
		'
		Me.DAT_PSMYS.AcceptsReturn = True
		Me.DAT_PSMYS.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_PSMYS.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_PSMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_PSMYS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_PSMYS.Location = New System.Drawing.Point(528, 20)
		Me.DAT_PSMYS.MaxLength = 0
		Me.DAT_PSMYS.Multiline = True
		Me.DAT_PSMYS.Name = "DAT_PSMYS"
		Me.DAT_PSMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_PSMYS.Size = New System.Drawing.Size(73, 22)
		Me.DAT_PSMYS.TabIndex = 18
		Me.DAT_PSMYS.Text = " "
		Me.TT.SetToolTip(Me.DAT_PSMYS, "Type A Value")
		'
		'UNIT_LST_SUS1
		'
		Me.UNIT_LST_SUS1.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_SUS1.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_SUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_SUS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_SUS1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_SUS1.Location = New System.Drawing.Point(303, 20)
		Me.UNIT_LST_SUS1.Name = "UNIT_LST_SUS1"
		Me.UNIT_LST_SUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_SUS1.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_SUS1.Sorted = True
		Me.UNIT_LST_SUS1.TabIndex = 15
		Me.TT.SetToolTip(Me.UNIT_LST_SUS1, "Dimensional Units - Select A Unit From The List")
		'
		'CALC_LBL_PSMYS
		'
		Me.CALC_LBL_PSMYS.AutoSize = True
		Me.CALC_LBL_PSMYS.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_PSMYS.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_PSMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_PSMYS.ForeColor = System.Drawing.Color.Blue
		Me.CALC_LBL_PSMYS.Location = New System.Drawing.Point(445, 24)
		Me.CALC_LBL_PSMYS.Name = "CALC_LBL_PSMYS"
		Me.CALC_LBL_PSMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_PSMYS.Size = New System.Drawing.Size(80, 14)
		Me.CALC_LBL_PSMYS.TabIndex = 8
		Me.CALC_LBL_PSMYS.Tag = "6"
		Me.CALC_LBL_PSMYS.Text = "Percent SMYS:"
		Me.TT.SetToolTip(Me.CALC_LBL_PSMYS, "Click To Indicate As Calculated Item")
		'
		'CALC_LBL_SMYS
		'
		Me.CALC_LBL_SMYS.AutoSize = True
		Me.CALC_LBL_SMYS.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_SMYS.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_SMYS.ForeColor = System.Drawing.Color.Blue
		Me.CALC_LBL_SMYS.Location = New System.Drawing.Point(16, 24)
		Me.CALC_LBL_SMYS.Name = "CALC_LBL_SMYS"
		Me.CALC_LBL_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_SMYS.Size = New System.Drawing.Size(169, 14)
		Me.CALC_LBL_SMYS.TabIndex = 0
		Me.CALC_LBL_SMYS.Tag = "5"
		Me.CALC_LBL_SMYS.Text = "Specified Minimum Yield Strength:"
		Me.TT.SetToolTip(Me.CALC_LBL_SMYS, "Click To Indicate As Calculated Item")
		'
		'CMD_OPEN
		'
		Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_OPEN.Location = New System.Drawing.Point(135, 406)
		Me.CMD_OPEN.Name = "CMD_OPEN"
		Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_OPEN.Size = New System.Drawing.Size(123, 25)
		Me.CMD_OPEN.TabIndex = 26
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
		Me.CMD_CLOSE.Location = New System.Drawing.Point(516, 406)
		Me.CMD_CLOSE.Name = "CMD_CLOSE"
		Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLOSE.Size = New System.Drawing.Size(93, 25)
		Me.CMD_CLOSE.TabIndex = 29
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
		Me.CMD_SAVE.Location = New System.Drawing.Point(262, 406)
		Me.CMD_SAVE.Name = "CMD_SAVE"
		Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SAVE.Size = New System.Drawing.Size(123, 25)
		Me.CMD_SAVE.TabIndex = 27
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
		Me.CMD_PRINT.Location = New System.Drawing.Point(389, 406)
		Me.CMD_PRINT.Name = "CMD_PRINT"
		Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_PRINT.Size = New System.Drawing.Size(123, 25)
		Me.CMD_PRINT.TabIndex = 28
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
		Me.CMD_CALC.Location = New System.Drawing.Point(8, 378)
		Me.CMD_CALC.Name = "CMD_CALC"
		Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CALC.Size = New System.Drawing.Size(155, 25)
		Me.CMD_CALC.TabIndex = 21
		Me.CMD_CALC.Text = "Ca&lculate"
		Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
		Me.CMD_CALC.UseVisualStyleBackColor = False
		'
		'CMD_SEL_XC
		'
		Me.CMD_SEL_XC.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SEL_XC.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SEL_XC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_SEL_XC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SEL_XC.Location = New System.Drawing.Point(430, 20)
		Me.CMD_SEL_XC.Name = "CMD_SEL_XC"
		Me.CMD_SEL_XC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SEL_XC.Size = New System.Drawing.Size(13, 20)
		Me.CMD_SEL_XC.TabIndex = 5
		Me.CMD_SEL_XC.Text = "?"
		Me.TT.SetToolTip(Me.CMD_SEL_XC, "Click To Display A Selection Screen")
		Me.CMD_SEL_XC.UseVisualStyleBackColor = False
		'
		'DAT_XCOEFF
		'
		Me.DAT_XCOEFF.AcceptsReturn = True
		Me.DAT_XCOEFF.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_XCOEFF.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_XCOEFF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_XCOEFF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_XCOEFF.Location = New System.Drawing.Point(445, 20)
		Me.DAT_XCOEFF.MaxLength = 0
		Me.DAT_XCOEFF.Multiline = True
		Me.DAT_XCOEFF.Name = "DAT_XCOEFF"
		Me.DAT_XCOEFF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_XCOEFF.Size = New System.Drawing.Size(73, 22)
		Me.DAT_XCOEFF.TabIndex = 6
		Me.TT.SetToolTip(Me.DAT_XCOEFF, "Type A Value Or Click '?' To Display A Selection Screen")
		'
		'UNIT_LST_LUS2
		'
		Me.UNIT_LST_LUS2.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_LUS2.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_LUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_LUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_LUS2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_LUS2.Location = New System.Drawing.Point(260, 44)
		Me.UNIT_LST_LUS2.Name = "UNIT_LST_LUS2"
		Me.UNIT_LST_LUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_LUS2.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_LUS2.TabIndex = 4
		Me.TT.SetToolTip(Me.UNIT_LST_LUS2, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_DLMIN
		'
		Me.DAT_DLMIN.AcceptsReturn = True
		Me.DAT_DLMIN.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_DLMIN.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_DLMIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_DLMIN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_DLMIN.Location = New System.Drawing.Point(184, 44)
		Me.DAT_DLMIN.MaxLength = 0
		Me.DAT_DLMIN.Multiline = True
		Me.DAT_DLMIN.Name = "DAT_DLMIN"
		Me.DAT_DLMIN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_DLMIN.Size = New System.Drawing.Size(73, 22)
		Me.DAT_DLMIN.TabIndex = 3
		Me.TT.SetToolTip(Me.DAT_DLMIN, "Type A Value")
		'
		'UNIT_LST_XUS
		'
		Me.UNIT_LST_XUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_XUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_XUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_XUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_XUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_XUS.Location = New System.Drawing.Point(521, 20)
		Me.UNIT_LST_XUS.Name = "UNIT_LST_XUS"
		Me.UNIT_LST_XUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_XUS.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_XUS.TabIndex = 7
		Me.TT.SetToolTip(Me.UNIT_LST_XUS, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_OL
		'
		Me.DAT_OL.AcceptsReturn = True
		Me.DAT_OL.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_OL.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_OL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_OL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_OL.Location = New System.Drawing.Point(184, 20)
		Me.DAT_OL.MaxLength = 0
		Me.DAT_OL.Multiline = True
		Me.DAT_OL.Name = "DAT_OL"
		Me.DAT_OL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_OL.Size = New System.Drawing.Size(73, 22)
		Me.DAT_OL.TabIndex = 1
		Me.DAT_OL.Tag = ""
		Me.TT.SetToolTip(Me.DAT_OL, "Type A Value")
		'
		'UNIT_LST_LUS1
		'
		Me.UNIT_LST_LUS1.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_LUS1.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_LUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_LUS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_LUS1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_LUS1.Location = New System.Drawing.Point(260, 20)
		Me.UNIT_LST_LUS1.Name = "UNIT_LST_LUS1"
		Me.UNIT_LST_LUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_LUS1.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_LUS1.TabIndex = 2
		Me.TT.SetToolTip(Me.UNIT_LST_LUS1, "Dimensional Units - Select A Unit From The List")
		'
		'CALC_LBL_OL
		'
		Me.CALC_LBL_OL.AutoSize = True
		Me.CALC_LBL_OL.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_OL.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_OL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_OL.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_OL.Location = New System.Drawing.Point(16, 24)
		Me.CALC_LBL_OL.Name = "CALC_LBL_OL"
		Me.CALC_LBL_OL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_OL.Size = New System.Drawing.Size(82, 14)
		Me.CALC_LBL_OL.TabIndex = 0
		Me.CALC_LBL_OL.Tag = "0"
		Me.CALC_LBL_OL.Text = "Original Length:"
		Me.TT.SetToolTip(Me.CALC_LBL_OL, "Click To Indicate As Calculated Item")
		'
		'DAT_TMAX
		'
		Me.DAT_TMAX.AcceptsReturn = True
		Me.DAT_TMAX.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_TMAX.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_TMAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_TMAX.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_TMAX.Location = New System.Drawing.Point(445, 44)
		Me.DAT_TMAX.MaxLength = 0
		Me.DAT_TMAX.Multiline = True
		Me.DAT_TMAX.Name = "DAT_TMAX"
		Me.DAT_TMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_TMAX.Size = New System.Drawing.Size(73, 22)
		Me.DAT_TMAX.TabIndex = 12
		Me.TT.SetToolTip(Me.DAT_TMAX, "Type A Value")
		'
		'DAT_DLMAX
		'
		Me.DAT_DLMAX.AcceptsReturn = True
		Me.DAT_DLMAX.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_DLMAX.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_DLMAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_DLMAX.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_DLMAX.Location = New System.Drawing.Point(445, 44)
		Me.DAT_DLMAX.MaxLength = 0
		Me.DAT_DLMAX.Multiline = True
		Me.DAT_DLMAX.Name = "DAT_DLMAX"
		Me.DAT_DLMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_DLMAX.Size = New System.Drawing.Size(73, 22)
		Me.DAT_DLMAX.TabIndex = 8
		Me.TT.SetToolTip(Me.DAT_DLMAX, "Type A Value")
		'
		'DAT_DLMINCALC
		'
		Me.DAT_DLMINCALC.AcceptsReturn = True
		Me.DAT_DLMINCALC.BackColor = System.Drawing.Color.Yellow
		Me.DAT_DLMINCALC.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_DLMINCALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_DLMINCALC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_DLMINCALC.Location = New System.Drawing.Point(188, 20)
		Me.DAT_DLMINCALC.MaxLength = 0
		Me.DAT_DLMINCALC.Multiline = True
		Me.DAT_DLMINCALC.Name = "DAT_DLMINCALC"
		Me.DAT_DLMINCALC.ReadOnly = True
		Me.DAT_DLMINCALC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_DLMINCALC.Size = New System.Drawing.Size(140, 22)
		Me.DAT_DLMINCALC.TabIndex = 13
		Me.DAT_DLMINCALC.TabStop = False
		Me.DAT_DLMINCALC.Text = " "
		Me.TT.SetToolTip(Me.DAT_DLMINCALC, "Calculated Value")
		'
		'DAT_STRESSMAX
		'
		Me.DAT_STRESSMAX.AcceptsReturn = True
		Me.DAT_STRESSMAX.BackColor = System.Drawing.Color.Yellow
		Me.DAT_STRESSMAX.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_STRESSMAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_STRESSMAX.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_STRESSMAX.Location = New System.Drawing.Point(188, 68)
		Me.DAT_STRESSMAX.MaxLength = 0
		Me.DAT_STRESSMAX.Multiline = True
		Me.DAT_STRESSMAX.Name = "DAT_STRESSMAX"
		Me.DAT_STRESSMAX.ReadOnly = True
		Me.DAT_STRESSMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_STRESSMAX.Size = New System.Drawing.Size(140, 22)
		Me.DAT_STRESSMAX.TabIndex = 15
		Me.DAT_STRESSMAX.TabStop = False
		Me.DAT_STRESSMAX.Text = " "
		Me.TT.SetToolTip(Me.DAT_STRESSMAX, "Calculated Value")
		'
		'DAT_STRESSMIN
		'
		Me.DAT_STRESSMIN.AcceptsReturn = True
		Me.DAT_STRESSMIN.BackColor = System.Drawing.Color.Yellow
		Me.DAT_STRESSMIN.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_STRESSMIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_STRESSMIN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_STRESSMIN.Location = New System.Drawing.Point(188, 44)
		Me.DAT_STRESSMIN.MaxLength = 0
		Me.DAT_STRESSMIN.Multiline = True
		Me.DAT_STRESSMIN.Name = "DAT_STRESSMIN"
		Me.DAT_STRESSMIN.ReadOnly = True
		Me.DAT_STRESSMIN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_STRESSMIN.Size = New System.Drawing.Size(140, 22)
		Me.DAT_STRESSMIN.TabIndex = 17
		Me.DAT_STRESSMIN.TabStop = False
		Me.DAT_STRESSMIN.Text = " "
		Me.TT.SetToolTip(Me.DAT_STRESSMIN, "Calculated Value")
		'
		'CALC_LBL_DL
		'
		Me.CALC_LBL_DL.AutoSize = True
		Me.CALC_LBL_DL.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_DL.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_DL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_DL.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_DL.Location = New System.Drawing.Point(16, 48)
		Me.CALC_LBL_DL.Name = "CALC_LBL_DL"
		Me.CALC_LBL_DL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_DL.Size = New System.Drawing.Size(94, 14)
		Me.CALC_LBL_DL.TabIndex = 16
		Me.CALC_LBL_DL.Tag = "1"
		Me.CALC_LBL_DL.Text = "Change In Length:"
		Me.TT.SetToolTip(Me.CALC_LBL_DL, "Click To Indicate As Calculated Item")
		'
		'CALC_LBL_TCK
		'
		Me.CALC_LBL_TCK.AutoSize = True
		Me.CALC_LBL_TCK.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_TCK.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_TCK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_TCK.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_TCK.Location = New System.Drawing.Point(16, 48)
		Me.CALC_LBL_TCK.Name = "CALC_LBL_TCK"
		Me.CALC_LBL_TCK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_TCK.Size = New System.Drawing.Size(103, 14)
		Me.CALC_LBL_TCK.TabIndex = 17
		Me.CALC_LBL_TCK.Tag = "4"
		Me.CALC_LBL_TCK.Text = "Check Temperature:"
		Me.TT.SetToolTip(Me.CALC_LBL_TCK, "Click To Indicate As Calculated Item")
		'
		'OPT_MINTEMP
		'
		Me.OPT_MINTEMP.BackColor = System.Drawing.SystemColors.Control
		Me.OPT_MINTEMP.Cursor = System.Windows.Forms.Cursors.Default
		Me.OPT_MINTEMP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OPT_MINTEMP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OPT_MINTEMP.Location = New System.Drawing.Point(358, 48)
		Me.OPT_MINTEMP.Name = "OPT_MINTEMP"
		Me.OPT_MINTEMP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OPT_MINTEMP.Size = New System.Drawing.Size(133, 17)
		Me.OPT_MINTEMP.TabIndex = 20
		Me.OPT_MINTEMP.TabStop = True
		Me.OPT_MINTEMP.Text = "Apply This Value"
		Me.TT.SetToolTip(Me.OPT_MINTEMP, "Select The Desired Option")
		Me.OPT_MINTEMP.UseVisualStyleBackColor = False
		Me.OPT_MINTEMP.Visible = False
		'
		'OPT_MAXTEMP
		'
		Me.OPT_MAXTEMP.BackColor = System.Drawing.SystemColors.Control
		Me.OPT_MAXTEMP.Checked = True
		Me.OPT_MAXTEMP.Cursor = System.Windows.Forms.Cursors.Default
		Me.OPT_MAXTEMP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OPT_MAXTEMP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OPT_MAXTEMP.Location = New System.Drawing.Point(358, 72)
		Me.OPT_MAXTEMP.Name = "OPT_MAXTEMP"
		Me.OPT_MAXTEMP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OPT_MAXTEMP.Size = New System.Drawing.Size(133, 17)
		Me.OPT_MAXTEMP.TabIndex = 19
		Me.OPT_MAXTEMP.TabStop = True
		Me.OPT_MAXTEMP.Text = "Apply This Value"
		Me.TT.SetToolTip(Me.OPT_MAXTEMP, "Select The Desired Option")
		Me.OPT_MAXTEMP.UseVisualStyleBackColor = False
		Me.OPT_MAXTEMP.Visible = False
		'
		'DAT_DLMAXCALC
		'
		Me.DAT_DLMAXCALC.AcceptsReturn = True
		Me.DAT_DLMAXCALC.BackColor = System.Drawing.Color.Yellow
		Me.DAT_DLMAXCALC.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_DLMAXCALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_DLMAXCALC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_DLMAXCALC.Location = New System.Drawing.Point(465, 20)
		Me.DAT_DLMAXCALC.MaxLength = 0
		Me.DAT_DLMAXCALC.Multiline = True
		Me.DAT_DLMAXCALC.Name = "DAT_DLMAXCALC"
		Me.DAT_DLMAXCALC.ReadOnly = True
		Me.DAT_DLMAXCALC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_DLMAXCALC.Size = New System.Drawing.Size(140, 22)
		Me.DAT_DLMAXCALC.TabIndex = 21
		Me.DAT_DLMAXCALC.TabStop = False
		Me.DAT_DLMAXCALC.Text = " "
		Me.TT.SetToolTip(Me.DAT_DLMAXCALC, "Calculated Value")
		'
		'LBL_DLMIN
		'
		Me.LBL_DLMIN.BackColor = System.Drawing.Color.Transparent
		Me.LBL_DLMIN.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_DLMIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_DLMIN.ForeColor = System.Drawing.Color.Black
		Me.LBL_DLMIN.Location = New System.Drawing.Point(113, 48)
		Me.LBL_DLMIN.Name = "LBL_DLMIN"
		Me.LBL_DLMIN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_DLMIN.Size = New System.Drawing.Size(80, 14)
		Me.LBL_DLMIN.TabIndex = 3
		Me.LBL_DLMIN.Tag = ""
		Me.LBL_DLMIN.Text = "At Min Temp:"
		'
		'LBL_TMAX
		'
		Me.LBL_TMAX.AutoSize = True
		Me.LBL_TMAX.BackColor = System.Drawing.Color.Transparent
		Me.LBL_TMAX.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_TMAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_TMAX.ForeColor = System.Drawing.Color.Black
		Me.LBL_TMAX.Location = New System.Drawing.Point(386, 48)
		Me.LBL_TMAX.Name = "LBL_TMAX"
		Me.LBL_TMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_TMAX.Size = New System.Drawing.Size(54, 14)
		Me.LBL_TMAX.TabIndex = 6
		Me.LBL_TMAX.Tag = ""
		Me.LBL_TMAX.Text = "Maximum:"
		Me.LBL_TMAX.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'LBL_DLMAX
		'
		Me.LBL_DLMAX.AutoSize = True
		Me.LBL_DLMAX.BackColor = System.Drawing.Color.Transparent
		Me.LBL_DLMAX.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_DLMAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_DLMAX.ForeColor = System.Drawing.Color.Black
		Me.LBL_DLMAX.Location = New System.Drawing.Point(368, 48)
		Me.LBL_DLMAX.Name = "LBL_DLMAX"
		Me.LBL_DLMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_DLMAX.Size = New System.Drawing.Size(72, 14)
		Me.LBL_DLMAX.TabIndex = 13
		Me.LBL_DLMAX.Tag = "1"
		Me.LBL_DLMAX.Text = "At Max Temp:"
		Me.LBL_DLMAX.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'FRM_TEMP
		'
		Me.FRM_TEMP.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_TEMP.Controls.Add(Me.CALC_LBL_TCK)
		Me.FRM_TEMP.Controls.Add(Me.UNITS_TMAX)
		Me.FRM_TEMP.Controls.Add(Me.DAT_TMAX)
		Me.FRM_TEMP.Controls.Add(Me.LBL_TMAX)
		Me.FRM_TEMP.Controls.Add(Me.UNIT_LST_TUS)
		Me.FRM_TEMP.Controls.Add(Me.DAT_TMIN)
		Me.FRM_TEMP.Controls.Add(Me.DAT_TI)
		Me.FRM_TEMP.Controls.Add(Me.LBL_TMIN)
		Me.FRM_TEMP.Controls.Add(Me.CALC_LBL_TI)
		Me.FRM_TEMP.Controls.Add(Me.UNITS_TMIN)
		Me.FRM_TEMP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_TEMP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_TEMP.Location = New System.Drawing.Point(8, 93)
		Me.FRM_TEMP.Name = "FRM_TEMP"
		Me.FRM_TEMP.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_TEMP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_TEMP.Size = New System.Drawing.Size(630, 86)
		Me.FRM_TEMP.TabIndex = 1
		Me.FRM_TEMP.TabStop = False
		Me.FRM_TEMP.Text = "Temperature Data..."
		'
		'UNITS_TMAX
		'
		Me.UNITS_TMAX.AutoSize = True
		Me.UNITS_TMAX.BackColor = System.Drawing.Color.Transparent
		Me.UNITS_TMAX.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNITS_TMAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNITS_TMAX.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITS_TMAX.Location = New System.Drawing.Point(525, 48)
		Me.UNITS_TMAX.Name = "UNITS_TMAX"
		Me.UNITS_TMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNITS_TMAX.Size = New System.Drawing.Size(31, 14)
		Me.UNITS_TMAX.TabIndex = 8
		Me.UNITS_TMAX.Text = "Units"
		'
		'UNITS_TMIN
		'
		Me.UNITS_TMIN.AutoSize = True
		Me.UNITS_TMIN.BackColor = System.Drawing.Color.Transparent
		Me.UNITS_TMIN.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNITS_TMIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNITS_TMIN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITS_TMIN.Location = New System.Drawing.Point(264, 48)
		Me.UNITS_TMIN.Name = "UNITS_TMIN"
		Me.UNITS_TMIN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNITS_TMIN.Size = New System.Drawing.Size(31, 14)
		Me.UNITS_TMIN.TabIndex = 5
		Me.UNITS_TMIN.Text = "Units"
		'
		'FRM_STRESS
		'
		Me.FRM_STRESS.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_STRESS.Controls.Add(Me.CMD_SEL_MOE)
		Me.FRM_STRESS.Controls.Add(Me.CMD_SEL_SMYS)
		Me.FRM_STRESS.Controls.Add(Me.DAT_MOE)
		Me.FRM_STRESS.Controls.Add(Me.DAT_SMYS)
		Me.FRM_STRESS.Controls.Add(Me.UNIT_LST_SUS2)
		Me.FRM_STRESS.Controls.Add(Me.DAT_PSMYS)
		Me.FRM_STRESS.Controls.Add(Me.UNIT_LST_SUS1)
		Me.FRM_STRESS.Controls.Add(Me.LBL_MOE)
		Me.FRM_STRESS.Controls.Add(Me.CALC_LBL_PSMYS)
		Me.FRM_STRESS.Controls.Add(Me.CALC_LBL_SMYS)
		Me.FRM_STRESS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_STRESS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_STRESS.Location = New System.Drawing.Point(8, 181)
		Me.FRM_STRESS.Name = "FRM_STRESS"
		Me.FRM_STRESS.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_STRESS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_STRESS.Size = New System.Drawing.Size(630, 86)
		Me.FRM_STRESS.TabIndex = 2
		Me.FRM_STRESS.TabStop = False
		Me.FRM_STRESS.Text = "Pipe Stress..."
		'
		'LBL_MOE
		'
		Me.LBL_MOE.AutoSize = True
		Me.LBL_MOE.BackColor = System.Drawing.Color.Transparent
		Me.LBL_MOE.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_MOE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_MOE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_MOE.Location = New System.Drawing.Point(16, 48)
		Me.LBL_MOE.Name = "LBL_MOE"
		Me.LBL_MOE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_MOE.Size = New System.Drawing.Size(110, 14)
		Me.LBL_MOE.TabIndex = 4
		Me.LBL_MOE.Text = "Modulus Of Elasticity:"
		Me.LBL_MOE.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'FRM_PIPE
		'
		Me.FRM_PIPE.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_PIPE.Controls.Add(Me.CALC_LBL_DL)
		Me.FRM_PIPE.Controls.Add(Me.UNITS_L)
		Me.FRM_PIPE.Controls.Add(Me.DAT_DLMAX)
		Me.FRM_PIPE.Controls.Add(Me.LBL_DLMAX)
		Me.FRM_PIPE.Controls.Add(Me.CMD_SEL_XC)
		Me.FRM_PIPE.Controls.Add(Me.DAT_XCOEFF)
		Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_LUS2)
		Me.FRM_PIPE.Controls.Add(Me.DAT_DLMIN)
		Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_XUS)
		Me.FRM_PIPE.Controls.Add(Me.DAT_OL)
		Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_LUS1)
		Me.FRM_PIPE.Controls.Add(Me.LBL_DLMIN)
		Me.FRM_PIPE.Controls.Add(Me.CALC_LBL_OL)
		Me.FRM_PIPE.Controls.Add(Me.LBL_XCOEFF)
		Me.FRM_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_PIPE.Location = New System.Drawing.Point(8, 4)
		Me.FRM_PIPE.Name = "FRM_PIPE"
		Me.FRM_PIPE.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_PIPE.Size = New System.Drawing.Size(630, 86)
		Me.FRM_PIPE.TabIndex = 0
		Me.FRM_PIPE.TabStop = False
		Me.FRM_PIPE.Text = "Pipe Data..."
		'
		'UNITS_L
		'
		Me.UNITS_L.AutoSize = True
		Me.UNITS_L.BackColor = System.Drawing.Color.Transparent
		Me.UNITS_L.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNITS_L.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNITS_L.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITS_L.Location = New System.Drawing.Point(525, 48)
		Me.UNITS_L.Name = "UNITS_L"
		Me.UNITS_L.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNITS_L.Size = New System.Drawing.Size(31, 14)
		Me.UNITS_L.TabIndex = 15
		Me.UNITS_L.Text = "Units"
		'
		'LBL_XCOEFF
		'
		Me.LBL_XCOEFF.AutoSize = True
		Me.LBL_XCOEFF.BackColor = System.Drawing.Color.Transparent
		Me.LBL_XCOEFF.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_XCOEFF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_XCOEFF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_XCOEFF.Location = New System.Drawing.Point(358, 24)
		Me.LBL_XCOEFF.Name = "LBL_XCOEFF"
		Me.LBL_XCOEFF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_XCOEFF.Size = New System.Drawing.Size(72, 14)
		Me.LBL_XCOEFF.TabIndex = 6
		Me.LBL_XCOEFF.Text = "X Coefficient:"
		Me.LBL_XCOEFF.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'LBL_DLCALC
		'
		Me.LBL_DLCALC.AutoSize = True
		Me.LBL_DLCALC.BackColor = System.Drawing.Color.Transparent
		Me.LBL_DLCALC.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_DLCALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_DLCALC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_DLCALC.Location = New System.Drawing.Point(16, 24)
		Me.LBL_DLCALC.Name = "LBL_DLCALC"
		Me.LBL_DLCALC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_DLCALC.Size = New System.Drawing.Size(94, 14)
		Me.LBL_DLCALC.TabIndex = 12
		Me.LBL_DLCALC.Text = "Change In Length:"
		'
		'LBL_STRESSMAX
		'
		Me.LBL_STRESSMAX.AutoSize = True
		Me.LBL_STRESSMAX.BackColor = System.Drawing.Color.Transparent
		Me.LBL_STRESSMAX.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_STRESSMAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_STRESSMAX.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_STRESSMAX.Location = New System.Drawing.Point(16, 72)
		Me.LBL_STRESSMAX.Name = "LBL_STRESSMAX"
		Me.LBL_STRESSMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_STRESSMAX.Size = New System.Drawing.Size(165, 14)
		Me.LBL_STRESSMAX.TabIndex = 14
		Me.LBL_STRESSMAX.Text = "Stress At Maximum Temperature:"
		'
		'LBL_STRESSMIN
		'
		Me.LBL_STRESSMIN.AutoSize = True
		Me.LBL_STRESSMIN.BackColor = System.Drawing.Color.Transparent
		Me.LBL_STRESSMIN.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_STRESSMIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_STRESSMIN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_STRESSMIN.Location = New System.Drawing.Point(16, 48)
		Me.LBL_STRESSMIN.Name = "LBL_STRESSMIN"
		Me.LBL_STRESSMIN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_STRESSMIN.Size = New System.Drawing.Size(161, 14)
		Me.LBL_STRESSMIN.TabIndex = 16
		Me.LBL_STRESSMIN.Text = "Stress At Minimum Temperature:"
		'
		'FRM_CALCULATEDVALUES
		'
		Me.FRM_CALCULATEDVALUES.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_CALCULATEDVALUES.Controls.Add(Me.LBL_DLMINCALC)
		Me.FRM_CALCULATEDVALUES.Controls.Add(Me.LBL_DLMAXCALC)
		Me.FRM_CALCULATEDVALUES.Controls.Add(Me.DAT_DLMAXCALC)
		Me.FRM_CALCULATEDVALUES.Controls.Add(Me.OPT_MINTEMP)
		Me.FRM_CALCULATEDVALUES.Controls.Add(Me.OPT_MAXTEMP)
		Me.FRM_CALCULATEDVALUES.Controls.Add(Me.DAT_STRESSMIN)
		Me.FRM_CALCULATEDVALUES.Controls.Add(Me.LBL_STRESSMIN)
		Me.FRM_CALCULATEDVALUES.Controls.Add(Me.DAT_STRESSMAX)
		Me.FRM_CALCULATEDVALUES.Controls.Add(Me.LBL_STRESSMAX)
		Me.FRM_CALCULATEDVALUES.Controls.Add(Me.DAT_DLMINCALC)
		Me.FRM_CALCULATEDVALUES.Controls.Add(Me.LBL_DLCALC)
		Me.FRM_CALCULATEDVALUES.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_CALCULATEDVALUES.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_CALCULATEDVALUES.Location = New System.Drawing.Point(8, 270)
		Me.FRM_CALCULATEDVALUES.Name = "FRM_CALCULATEDVALUES"
		Me.FRM_CALCULATEDVALUES.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_CALCULATEDVALUES.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_CALCULATEDVALUES.Size = New System.Drawing.Size(630, 106)
		Me.FRM_CALCULATEDVALUES.TabIndex = 26
		Me.FRM_CALCULATEDVALUES.TabStop = False
		Me.FRM_CALCULATEDVALUES.Text = "Calculated Values..."
		'
		'LBL_DLMINCALC
		'
		Me.LBL_DLMINCALC.AutoSize = True
		Me.LBL_DLMINCALC.Location = New System.Drawing.Point(113, 24)
		Me.LBL_DLMINCALC.Name = "LBL_DLMINCALC"
		Me.LBL_DLMINCALC.Size = New System.Drawing.Size(68, 14)
		Me.LBL_DLMINCALC.TabIndex = 23
		Me.LBL_DLMINCALC.Text = "At Min Temp:"
		'
		'LBL_DLMAXCALC
		'
		Me.LBL_DLMAXCALC.AutoSize = True
		Me.LBL_DLMAXCALC.Location = New System.Drawing.Point(386, 24)
		Me.LBL_DLMAXCALC.Name = "LBL_DLMAXCALC"
		Me.LBL_DLMAXCALC.Size = New System.Drawing.Size(72, 14)
		Me.LBL_DLMAXCALC.TabIndex = 22
		Me.LBL_DLMAXCALC.Text = "At Max Temp:"
		'
		'CMD_CON_MEN
		'
		Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
		Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CON_MEN.Location = New System.Drawing.Point(613, 406)
		Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
		Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
		Me.CMD_CON_MEN.TabIndex = 30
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
		'CalcThermal
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(646, 449)
		Me.Controls.Add(Me.CMD_CON_MEN)
		Me.Controls.Add(Me.FRM_CALCULATEDVALUES)
		Me.Controls.Add(Me.CMD_HELP)
		Me.Controls.Add(Me.CMD_CANCEL)
		Me.Controls.Add(Me.CMD_CLEAR)
		Me.Controls.Add(Me.CMD_NOTE)
		Me.Controls.Add(Me.FRM_TEMP)
		Me.Controls.Add(Me.FRM_STRESS)
		Me.Controls.Add(Me.CMD_OPEN)
		Me.Controls.Add(Me.CMD_CLOSE)
		Me.Controls.Add(Me.CMD_SAVE)
		Me.Controls.Add(Me.CMD_PRINT)
		Me.Controls.Add(Me.CMD_CALC)
		Me.Controls.Add(Me.FRM_PIPE)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(6, 99)
		Me.MaximizeBox = False
		Me.Name = "CalcThermal"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Text = "Thermal Expansion..."
		Me.FRM_TEMP.ResumeLayout(False)
		Me.FRM_TEMP.PerformLayout()
		Me.FRM_STRESS.ResumeLayout(False)
		Me.FRM_STRESS.PerformLayout()
		Me.FRM_PIPE.ResumeLayout(False)
		Me.FRM_PIPE.PerformLayout()
		Me.FRM_CALCULATEDVALUES.ResumeLayout(False)
		Me.FRM_CALCULATEDVALUES.PerformLayout()
		Me.CON_MEN.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
End Class
