Partial Class CalcGasProp
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcGasProp))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_BASE = New System.Windows.Forms.Button()
        Me.CK_REAL = New System.Windows.Forms.CheckBox()
        Me.CK_CPCV = New System.Windows.Forms.CheckBox()
        Me.CK_SG = New System.Windows.Forms.CheckBox()
        Me.UNIT_LST_VISUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_HVUS = New System.Windows.Forms.ComboBox()
        Me.DAT_HV = New System.Windows.Forms.TextBox()
        Me.DAT_VIS = New System.Windows.Forms.TextBox()
        Me.DAT_SG = New System.Windows.Forms.TextBox()
        Me.DAT_CPCV = New System.Windows.Forms.TextBox()
        Me.CK_HV = New System.Windows.Forms.CheckBox()
        Me.CK_VIS = New System.Windows.Forms.CheckBox()
        Me.DAT_TOTAL = New System.Windows.Forms.TextBox()
        Me.CMD_FORCE = New System.Windows.Forms.Button()
        Me.DAT_OTHER = New System.Windows.Forms.TextBox()
        Me.DAT_NPENTANE = New System.Windows.Forms.TextBox()
        Me.DAT_OXYGEN = New System.Windows.Forms.TextBox()
        Me.DAT_NITROGEN = New System.Windows.Forms.TextBox()
        Me.DAT_HYDROGEN = New System.Windows.Forms.TextBox()
        Me.DAT_HEXANE = New System.Windows.Forms.TextBox()
        Me.DAT_HEPTANE = New System.Windows.Forms.TextBox()
        Me.DAT_OCTANE = New System.Windows.Forms.TextBox()
        Me.DAT_NONANE = New System.Windows.Forms.TextBox()
        Me.DAT_DECANE = New System.Windows.Forms.TextBox()
        Me.LST_METHOD = New System.Windows.Forms.ComboBox()
        Me.DAT_PROPANE = New System.Windows.Forms.TextBox()
        Me.DAT_IPENTANE = New System.Windows.Forms.TextBox()
        Me.DAT_METHANE = New System.Windows.Forms.TextBox()
        Me.DAT_HELIUM = New System.Windows.Forms.TextBox()
        Me.DAT_ETHYLENE = New System.Windows.Forms.TextBox()
        Me.DAT_ETHANE = New System.Windows.Forms.TextBox()
        Me.DAT_CDIOXIDE = New System.Windows.Forms.TextBox()
        Me.DAT_CMONOXIDE = New System.Windows.Forms.TextBox()
        Me.DAT_NBUTANE = New System.Windows.Forms.TextBox()
        Me.DAT_IBUTANE = New System.Windows.Forms.TextBox()
        Me.DAT_AIR = New System.Windows.Forms.TextBox()
        Me.DAT_ARGON = New System.Windows.Forms.TextBox()
        Me.DAT_HSULFIDE = New System.Windows.Forms.TextBox()
        Me.DAT_WATER = New System.Windows.Forms.TextBox()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.FRM_CALC = New System.Windows.Forms.GroupBox()
        Me.LBL_HV = New System.Windows.Forms.Label()
        Me.LBL_VIS = New System.Windows.Forms.Label()
        Me.LBL_SG = New System.Windows.Forms.Label()
        Me.LBL_SHR = New System.Windows.Forms.Label()
        Me.LBL_HV_METH = New System.Windows.Forms.Label()
        Me.FRM_COMP = New System.Windows.Forms.GroupBox()
        Me.LBL_TOTAL = New System.Windows.Forms.Label()
        Me.LBL_HEPTANE = New System.Windows.Forms.Label()
        Me.LBL_NITROGEN = New System.Windows.Forms.Label()
        Me.LBL_OXYGEN = New System.Windows.Forms.Label()
        Me.LBL_NPENTANE = New System.Windows.Forms.Label()
        Me.LBL_HEXANE = New System.Windows.Forms.Label()
        Me.LBL_OTHER = New System.Windows.Forms.Label()
        Me.LBL_HYDROGEN = New System.Windows.Forms.Label()
        Me.LBL_OCTANE = New System.Windows.Forms.Label()
        Me.LBL_NONANE = New System.Windows.Forms.Label()
        Me.LBL_DECANE = New System.Windows.Forms.Label()
        Me.LBL_ETHYLENE = New System.Windows.Forms.Label()
        Me.LBL_NBUTANE = New System.Windows.Forms.Label()
        Me.LBL_CMONOXIDE = New System.Windows.Forms.Label()
        Me.LBL_CDIOXIDE = New System.Windows.Forms.Label()
        Me.LBL_ETHANE = New System.Windows.Forms.Label()
        Me.LBL_METHANE = New System.Windows.Forms.Label()
        Me.LBL_IPENTANE = New System.Windows.Forms.Label()
        Me.LBL_AIR = New System.Windows.Forms.Label()
        Me.LBL_PROPANE = New System.Windows.Forms.Label()
        Me.LBL_IBUTANE = New System.Windows.Forms.Label()
        Me.LBL_HELIUM = New System.Windows.Forms.Label()
        Me.LBL_ARGON = New System.Windows.Forms.Label()
        Me.LBL_HSULFIDE = New System.Windows.Forms.Label()
        Me.LBL_WATER = New System.Windows.Forms.Label()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRM_CALC.SuspendLayout()
        Me.FRM_COMP.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(461, 368)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(147, 25)
        Me.CMD_HELP.TabIndex = 5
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 396)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(147, 25)
        Me.CMD_CANCEL.TabIndex = 7
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'CMD_BASE
        '
        Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BASE.Location = New System.Drawing.Point(159, 368)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(147, 25)
        Me.CMD_BASE.TabIndex = 3
        Me.CMD_BASE.Text = "&Base Conditions"
        Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
        Me.CMD_BASE.UseVisualStyleBackColor = False
        '
        'CK_REAL
        '
        Me.CK_REAL.AutoSize = True
        Me.CK_REAL.BackColor = System.Drawing.SystemColors.Control
        Me.CK_REAL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_REAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_REAL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_REAL.Location = New System.Drawing.Point(676, 46)
        Me.CK_REAL.Name = "CK_REAL"
        Me.CK_REAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_REAL.Size = New System.Drawing.Size(47, 18)
        Me.CK_REAL.TabIndex = 13
        Me.CK_REAL.Text = "Real"
        Me.TT.SetToolTip(Me.CK_REAL, "Select To Indicate Specific Gravity As A Real Gas Value")
        Me.CK_REAL.UseVisualStyleBackColor = False
        '
        'CK_CPCV
        '
        Me.CK_CPCV.AutoSize = True
        Me.CK_CPCV.BackColor = System.Drawing.SystemColors.Control
        Me.CK_CPCV.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_CPCV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_CPCV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_CPCV.Location = New System.Drawing.Point(592, 70)
        Me.CK_CPCV.Name = "CK_CPCV"
        Me.CK_CPCV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_CPCV.Size = New System.Drawing.Size(68, 18)
        Me.CK_CPCV.TabIndex = 16
        Me.CK_CPCV.Text = "Override"
        Me.TT.SetToolTip(Me.CK_CPCV, "Select To Allow Manual Value Entry")
        Me.CK_CPCV.UseVisualStyleBackColor = False
        '
        'CK_SG
        '
        Me.CK_SG.AutoSize = True
        Me.CK_SG.BackColor = System.Drawing.SystemColors.Control
        Me.CK_SG.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_SG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_SG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_SG.Location = New System.Drawing.Point(592, 46)
        Me.CK_SG.Name = "CK_SG"
        Me.CK_SG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_SG.Size = New System.Drawing.Size(68, 18)
        Me.CK_SG.TabIndex = 12
        Me.CK_SG.Text = "Override"
        Me.TT.SetToolTip(Me.CK_SG, "Select To Allow Manual Value Entry")
        Me.CK_SG.UseVisualStyleBackColor = False
        '
        'UNIT_LST_VISUS
        '
        Me.UNIT_LST_VISUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VISUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VISUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VISUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VISUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VISUS.Location = New System.Drawing.Point(187, 68)
        Me.UNIT_LST_VISUS.Name = "UNIT_LST_VISUS"
        Me.UNIT_LST_VISUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VISUS.Size = New System.Drawing.Size(105, 22)
        Me.UNIT_LST_VISUS.TabIndex = 8
        Me.TT.SetToolTip(Me.UNIT_LST_VISUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_HVUS
        '
        Me.UNIT_LST_HVUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_HVUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_HVUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_HVUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_HVUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_HVUS.Location = New System.Drawing.Point(187, 44)
        Me.UNIT_LST_HVUS.Name = "UNIT_LST_HVUS"
        Me.UNIT_LST_HVUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_HVUS.Size = New System.Drawing.Size(105, 22)
        Me.UNIT_LST_HVUS.TabIndex = 4
        Me.TT.SetToolTip(Me.UNIT_LST_HVUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_HV
        '
        Me.DAT_HV.AcceptsReturn = True
        Me.DAT_HV.BackColor = System.Drawing.Color.Yellow
        Me.DAT_HV.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_HV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_HV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_HV.Location = New System.Drawing.Point(97, 44)
        Me.DAT_HV.MaxLength = 0
        Me.DAT_HV.Multiline = True
        Me.DAT_HV.Name = "DAT_HV"
        Me.DAT_HV.ReadOnly = True
        Me.DAT_HV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_HV.Size = New System.Drawing.Size(88, 22)
        Me.DAT_HV.TabIndex = 3
        Me.DAT_HV.Text = " "
        Me.TT.SetToolTip(Me.DAT_HV, "Calculated Value")
        '
        'DAT_VIS
        '
        Me.DAT_VIS.AcceptsReturn = True
        Me.DAT_VIS.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VIS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VIS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VIS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VIS.Location = New System.Drawing.Point(97, 68)
        Me.DAT_VIS.MaxLength = 0
        Me.DAT_VIS.Multiline = True
        Me.DAT_VIS.Name = "DAT_VIS"
        Me.DAT_VIS.ReadOnly = True
        Me.DAT_VIS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VIS.Size = New System.Drawing.Size(88, 22)
        Me.DAT_VIS.TabIndex = 7
        Me.DAT_VIS.Text = " "
        Me.TT.SetToolTip(Me.DAT_VIS, "Calculated Value")
        '
        'DAT_SG
        '
        Me.DAT_SG.AcceptsReturn = True
        Me.DAT_SG.BackColor = System.Drawing.Color.Yellow
        Me.DAT_SG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SG.Location = New System.Drawing.Point(492, 44)
        Me.DAT_SG.MaxLength = 0
        Me.DAT_SG.Multiline = True
        Me.DAT_SG.Name = "DAT_SG"
        Me.DAT_SG.ReadOnly = True
        Me.DAT_SG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SG.Size = New System.Drawing.Size(96, 22)
        Me.DAT_SG.TabIndex = 11
        Me.DAT_SG.Text = " "
        Me.TT.SetToolTip(Me.DAT_SG, "Calculated Value")
        '
        'DAT_CPCV
        '
        Me.DAT_CPCV.AcceptsReturn = True
        Me.DAT_CPCV.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CPCV.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CPCV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CPCV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CPCV.Location = New System.Drawing.Point(492, 68)
        Me.DAT_CPCV.MaxLength = 0
        Me.DAT_CPCV.Multiline = True
        Me.DAT_CPCV.Name = "DAT_CPCV"
        Me.DAT_CPCV.ReadOnly = True
        Me.DAT_CPCV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CPCV.Size = New System.Drawing.Size(96, 22)
        Me.DAT_CPCV.TabIndex = 15
        Me.DAT_CPCV.Text = " "
        Me.TT.SetToolTip(Me.DAT_CPCV, "Calculated Value")
        '
        'CK_HV
        '
        Me.CK_HV.AutoSize = True
        Me.CK_HV.BackColor = System.Drawing.SystemColors.Control
        Me.CK_HV.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_HV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_HV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_HV.Location = New System.Drawing.Point(296, 46)
        Me.CK_HV.Name = "CK_HV"
        Me.CK_HV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_HV.Size = New System.Drawing.Size(68, 18)
        Me.CK_HV.TabIndex = 5
        Me.CK_HV.Text = "Override"
        Me.TT.SetToolTip(Me.CK_HV, "Select To Allow Manual Value Entry")
        Me.CK_HV.UseVisualStyleBackColor = False
        '
        'CK_VIS
        '
        Me.CK_VIS.AutoSize = True
        Me.CK_VIS.BackColor = System.Drawing.SystemColors.Control
        Me.CK_VIS.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_VIS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_VIS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_VIS.Location = New System.Drawing.Point(296, 70)
        Me.CK_VIS.Name = "CK_VIS"
        Me.CK_VIS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_VIS.Size = New System.Drawing.Size(68, 18)
        Me.CK_VIS.TabIndex = 9
        Me.CK_VIS.Text = "Override"
        Me.TT.SetToolTip(Me.CK_VIS, "Select To Allow Manual Value Entry")
        Me.CK_VIS.UseVisualStyleBackColor = False
        '
        'DAT_TOTAL
        '
        Me.DAT_TOTAL.AcceptsReturn = True
        Me.DAT_TOTAL.BackColor = System.Drawing.Color.Yellow
        Me.DAT_TOTAL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TOTAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TOTAL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TOTAL.Location = New System.Drawing.Point(636, 212)
        Me.DAT_TOTAL.MaxLength = 0
        Me.DAT_TOTAL.Multiline = True
        Me.DAT_TOTAL.Name = "DAT_TOTAL"
        Me.DAT_TOTAL.ReadOnly = True
        Me.DAT_TOTAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TOTAL.Size = New System.Drawing.Size(96, 22)
        Me.DAT_TOTAL.TabIndex = 49
        Me.DAT_TOTAL.TabStop = False
        Me.DAT_TOTAL.Text = " "
        Me.TT.SetToolTip(Me.DAT_TOTAL, "Calculated Value")
        '
        'CMD_FORCE
        '
        Me.CMD_FORCE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_FORCE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_FORCE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_FORCE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_FORCE.Location = New System.Drawing.Point(16, 212)
        Me.CMD_FORCE.Name = "CMD_FORCE"
        Me.CMD_FORCE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_FORCE.Size = New System.Drawing.Size(457, 25)
        Me.CMD_FORCE.TabIndex = 50
        Me.CMD_FORCE.Text = "&Force Composition To Total 100%"
        Me.TT.SetToolTip(Me.CMD_FORCE, "Click To Automatically Adjust Composition Values To Total 100%")
        Me.CMD_FORCE.UseVisualStyleBackColor = False
        '
        'DAT_OTHER
        '
        Me.DAT_OTHER.AcceptsReturn = True
        Me.DAT_OTHER.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_OTHER.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_OTHER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_OTHER.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_OTHER.Location = New System.Drawing.Point(636, 188)
        Me.DAT_OTHER.MaxLength = 0
        Me.DAT_OTHER.Multiline = True
        Me.DAT_OTHER.Name = "DAT_OTHER"
        Me.DAT_OTHER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OTHER.Size = New System.Drawing.Size(96, 22)
        Me.DAT_OTHER.TabIndex = 48
        Me.DAT_OTHER.Text = " "
        Me.TT.SetToolTip(Me.DAT_OTHER, "Type A Value")
        '
        'DAT_NPENTANE
        '
        Me.DAT_NPENTANE.AcceptsReturn = True
        Me.DAT_NPENTANE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_NPENTANE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_NPENTANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_NPENTANE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_NPENTANE.Location = New System.Drawing.Point(140, 188)
        Me.DAT_NPENTANE.MaxLength = 0
        Me.DAT_NPENTANE.Multiline = True
        Me.DAT_NPENTANE.Name = "DAT_NPENTANE"
        Me.DAT_NPENTANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_NPENTANE.Size = New System.Drawing.Size(96, 22)
        Me.DAT_NPENTANE.TabIndex = 15
        Me.DAT_NPENTANE.Text = " "
        Me.TT.SetToolTip(Me.DAT_NPENTANE, "Type A Value")
        '
        'DAT_OXYGEN
        '
        Me.DAT_OXYGEN.AcceptsReturn = True
        Me.DAT_OXYGEN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_OXYGEN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_OXYGEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_OXYGEN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_OXYGEN.Location = New System.Drawing.Point(636, 164)
        Me.DAT_OXYGEN.MaxLength = 0
        Me.DAT_OXYGEN.Multiline = True
        Me.DAT_OXYGEN.Name = "DAT_OXYGEN"
        Me.DAT_OXYGEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OXYGEN.Size = New System.Drawing.Size(96, 22)
        Me.DAT_OXYGEN.TabIndex = 47
        Me.DAT_OXYGEN.Text = " "
        Me.TT.SetToolTip(Me.DAT_OXYGEN, "Type A Value")
        '
        'DAT_NITROGEN
        '
        Me.DAT_NITROGEN.AcceptsReturn = True
        Me.DAT_NITROGEN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_NITROGEN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_NITROGEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_NITROGEN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_NITROGEN.Location = New System.Drawing.Point(636, 140)
        Me.DAT_NITROGEN.MaxLength = 0
        Me.DAT_NITROGEN.Multiline = True
        Me.DAT_NITROGEN.Name = "DAT_NITROGEN"
        Me.DAT_NITROGEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_NITROGEN.Size = New System.Drawing.Size(96, 22)
        Me.DAT_NITROGEN.TabIndex = 46
        Me.DAT_NITROGEN.Text = " "
        Me.TT.SetToolTip(Me.DAT_NITROGEN, "Type A Value")
        '
        'DAT_HYDROGEN
        '
        Me.DAT_HYDROGEN.AcceptsReturn = True
        Me.DAT_HYDROGEN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_HYDROGEN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_HYDROGEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_HYDROGEN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_HYDROGEN.Location = New System.Drawing.Point(636, 116)
        Me.DAT_HYDROGEN.MaxLength = 0
        Me.DAT_HYDROGEN.Multiline = True
        Me.DAT_HYDROGEN.Name = "DAT_HYDROGEN"
        Me.DAT_HYDROGEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_HYDROGEN.Size = New System.Drawing.Size(96, 22)
        Me.DAT_HYDROGEN.TabIndex = 45
        Me.DAT_HYDROGEN.Text = " "
        Me.TT.SetToolTip(Me.DAT_HYDROGEN, "Type A Value")
        '
        'DAT_HEXANE
        '
        Me.DAT_HEXANE.AcceptsReturn = True
        Me.DAT_HEXANE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_HEXANE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_HEXANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_HEXANE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_HEXANE.Location = New System.Drawing.Point(376, 20)
        Me.DAT_HEXANE.MaxLength = 0
        Me.DAT_HEXANE.Multiline = True
        Me.DAT_HEXANE.Name = "DAT_HEXANE"
        Me.DAT_HEXANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_HEXANE.Size = New System.Drawing.Size(96, 22)
        Me.DAT_HEXANE.TabIndex = 24
        Me.DAT_HEXANE.Text = " "
        Me.TT.SetToolTip(Me.DAT_HEXANE, "Type A Value")
        '
        'DAT_HEPTANE
        '
        Me.DAT_HEPTANE.AcceptsReturn = True
        Me.DAT_HEPTANE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_HEPTANE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_HEPTANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_HEPTANE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_HEPTANE.Location = New System.Drawing.Point(376, 44)
        Me.DAT_HEPTANE.MaxLength = 0
        Me.DAT_HEPTANE.Multiline = True
        Me.DAT_HEPTANE.Name = "DAT_HEPTANE"
        Me.DAT_HEPTANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_HEPTANE.Size = New System.Drawing.Size(96, 22)
        Me.DAT_HEPTANE.TabIndex = 25
        Me.DAT_HEPTANE.Text = " "
        Me.TT.SetToolTip(Me.DAT_HEPTANE, "Type A Value")
        '
        'DAT_OCTANE
        '
        Me.DAT_OCTANE.AcceptsReturn = True
        Me.DAT_OCTANE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_OCTANE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_OCTANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_OCTANE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_OCTANE.Location = New System.Drawing.Point(376, 68)
        Me.DAT_OCTANE.MaxLength = 0
        Me.DAT_OCTANE.Multiline = True
        Me.DAT_OCTANE.Name = "DAT_OCTANE"
        Me.DAT_OCTANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OCTANE.Size = New System.Drawing.Size(96, 22)
        Me.DAT_OCTANE.TabIndex = 26
        Me.DAT_OCTANE.Text = " "
        Me.TT.SetToolTip(Me.DAT_OCTANE, "Type A Value")
        '
        'DAT_NONANE
        '
        Me.DAT_NONANE.AcceptsReturn = True
        Me.DAT_NONANE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_NONANE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_NONANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_NONANE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_NONANE.Location = New System.Drawing.Point(376, 92)
        Me.DAT_NONANE.MaxLength = 0
        Me.DAT_NONANE.Multiline = True
        Me.DAT_NONANE.Name = "DAT_NONANE"
        Me.DAT_NONANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_NONANE.Size = New System.Drawing.Size(96, 22)
        Me.DAT_NONANE.TabIndex = 27
        Me.DAT_NONANE.Text = " "
        Me.TT.SetToolTip(Me.DAT_NONANE, "Type A Value")
        '
        'DAT_DECANE
        '
        Me.DAT_DECANE.AcceptsReturn = True
        Me.DAT_DECANE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_DECANE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DECANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DECANE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DECANE.Location = New System.Drawing.Point(376, 116)
        Me.DAT_DECANE.MaxLength = 0
        Me.DAT_DECANE.Multiline = True
        Me.DAT_DECANE.Name = "DAT_DECANE"
        Me.DAT_DECANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DECANE.Size = New System.Drawing.Size(96, 22)
        Me.DAT_DECANE.TabIndex = 28
        Me.DAT_DECANE.Text = " "
        Me.TT.SetToolTip(Me.DAT_DECANE, "Type A Value")
        '
        'LST_METHOD
        '
        Me.LST_METHOD.BackColor = System.Drawing.SystemColors.Window
        Me.LST_METHOD.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_METHOD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_METHOD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_METHOD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_METHOD.Location = New System.Drawing.Point(187, 20)
        Me.LST_METHOD.Name = "LST_METHOD"
        Me.LST_METHOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_METHOD.Size = New System.Drawing.Size(300, 22)
        Me.LST_METHOD.TabIndex = 1
        Me.TT.SetToolTip(Me.LST_METHOD, "Select An Item From The List")
        '
        'DAT_PROPANE
        '
        Me.DAT_PROPANE.AcceptsReturn = True
        Me.DAT_PROPANE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PROPANE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PROPANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PROPANE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PROPANE.Location = New System.Drawing.Point(140, 92)
        Me.DAT_PROPANE.MaxLength = 0
        Me.DAT_PROPANE.Multiline = True
        Me.DAT_PROPANE.Name = "DAT_PROPANE"
        Me.DAT_PROPANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PROPANE.Size = New System.Drawing.Size(96, 22)
        Me.DAT_PROPANE.TabIndex = 11
        Me.DAT_PROPANE.Text = " "
        Me.TT.SetToolTip(Me.DAT_PROPANE, "Type A Value")
        '
        'DAT_IPENTANE
        '
        Me.DAT_IPENTANE.AcceptsReturn = True
        Me.DAT_IPENTANE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_IPENTANE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_IPENTANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_IPENTANE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_IPENTANE.Location = New System.Drawing.Point(140, 164)
        Me.DAT_IPENTANE.MaxLength = 0
        Me.DAT_IPENTANE.Multiline = True
        Me.DAT_IPENTANE.Name = "DAT_IPENTANE"
        Me.DAT_IPENTANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_IPENTANE.Size = New System.Drawing.Size(96, 22)
        Me.DAT_IPENTANE.TabIndex = 14
        Me.DAT_IPENTANE.Text = " "
        Me.TT.SetToolTip(Me.DAT_IPENTANE, "Type A Value")
        '
        'DAT_METHANE
        '
        Me.DAT_METHANE.AcceptsReturn = True
        Me.DAT_METHANE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_METHANE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_METHANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_METHANE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_METHANE.Location = New System.Drawing.Point(140, 20)
        Me.DAT_METHANE.MaxLength = 0
        Me.DAT_METHANE.Multiline = True
        Me.DAT_METHANE.Name = "DAT_METHANE"
        Me.DAT_METHANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_METHANE.Size = New System.Drawing.Size(96, 22)
        Me.DAT_METHANE.TabIndex = 8
        Me.DAT_METHANE.Text = " "
        Me.TT.SetToolTip(Me.DAT_METHANE, "Type A Value")
        '
        'DAT_HELIUM
        '
        Me.DAT_HELIUM.AcceptsReturn = True
        Me.DAT_HELIUM.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_HELIUM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_HELIUM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_HELIUM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_HELIUM.Location = New System.Drawing.Point(636, 92)
        Me.DAT_HELIUM.MaxLength = 0
        Me.DAT_HELIUM.Multiline = True
        Me.DAT_HELIUM.Name = "DAT_HELIUM"
        Me.DAT_HELIUM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_HELIUM.Size = New System.Drawing.Size(96, 22)
        Me.DAT_HELIUM.TabIndex = 44
        Me.DAT_HELIUM.Text = " "
        Me.TT.SetToolTip(Me.DAT_HELIUM, "Type A Value")
        '
        'DAT_ETHYLENE
        '
        Me.DAT_ETHYLENE.AcceptsReturn = True
        Me.DAT_ETHYLENE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_ETHYLENE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ETHYLENE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ETHYLENE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ETHYLENE.Location = New System.Drawing.Point(140, 44)
        Me.DAT_ETHYLENE.MaxLength = 0
        Me.DAT_ETHYLENE.Multiline = True
        Me.DAT_ETHYLENE.Name = "DAT_ETHYLENE"
        Me.DAT_ETHYLENE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ETHYLENE.Size = New System.Drawing.Size(96, 22)
        Me.DAT_ETHYLENE.TabIndex = 9
        Me.DAT_ETHYLENE.Text = " "
        Me.TT.SetToolTip(Me.DAT_ETHYLENE, "Type A Value")
        '
        'DAT_ETHANE
        '
        Me.DAT_ETHANE.AcceptsReturn = True
        Me.DAT_ETHANE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_ETHANE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ETHANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ETHANE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ETHANE.Location = New System.Drawing.Point(140, 68)
        Me.DAT_ETHANE.MaxLength = 0
        Me.DAT_ETHANE.Multiline = True
        Me.DAT_ETHANE.Name = "DAT_ETHANE"
        Me.DAT_ETHANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ETHANE.Size = New System.Drawing.Size(96, 22)
        Me.DAT_ETHANE.TabIndex = 10
        Me.DAT_ETHANE.Text = " "
        Me.TT.SetToolTip(Me.DAT_ETHANE, "Type A Value")
        '
        'DAT_CDIOXIDE
        '
        Me.DAT_CDIOXIDE.AcceptsReturn = True
        Me.DAT_CDIOXIDE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_CDIOXIDE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CDIOXIDE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CDIOXIDE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CDIOXIDE.Location = New System.Drawing.Point(636, 44)
        Me.DAT_CDIOXIDE.MaxLength = 0
        Me.DAT_CDIOXIDE.Multiline = True
        Me.DAT_CDIOXIDE.Name = "DAT_CDIOXIDE"
        Me.DAT_CDIOXIDE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CDIOXIDE.Size = New System.Drawing.Size(96, 22)
        Me.DAT_CDIOXIDE.TabIndex = 42
        Me.DAT_CDIOXIDE.Text = " "
        Me.TT.SetToolTip(Me.DAT_CDIOXIDE, "Type A Value")
        '
        'DAT_CMONOXIDE
        '
        Me.DAT_CMONOXIDE.AcceptsReturn = True
        Me.DAT_CMONOXIDE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_CMONOXIDE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CMONOXIDE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CMONOXIDE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CMONOXIDE.Location = New System.Drawing.Point(636, 20)
        Me.DAT_CMONOXIDE.MaxLength = 0
        Me.DAT_CMONOXIDE.Multiline = True
        Me.DAT_CMONOXIDE.Name = "DAT_CMONOXIDE"
        Me.DAT_CMONOXIDE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CMONOXIDE.Size = New System.Drawing.Size(96, 22)
        Me.DAT_CMONOXIDE.TabIndex = 41
        Me.DAT_CMONOXIDE.Text = " "
        Me.TT.SetToolTip(Me.DAT_CMONOXIDE, "Type A Value")
        '
        'DAT_NBUTANE
        '
        Me.DAT_NBUTANE.AcceptsReturn = True
        Me.DAT_NBUTANE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_NBUTANE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_NBUTANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_NBUTANE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_NBUTANE.Location = New System.Drawing.Point(140, 140)
        Me.DAT_NBUTANE.MaxLength = 0
        Me.DAT_NBUTANE.Multiline = True
        Me.DAT_NBUTANE.Name = "DAT_NBUTANE"
        Me.DAT_NBUTANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_NBUTANE.Size = New System.Drawing.Size(96, 22)
        Me.DAT_NBUTANE.TabIndex = 13
        Me.DAT_NBUTANE.Text = " "
        Me.TT.SetToolTip(Me.DAT_NBUTANE, "Type A Value")
        '
        'DAT_IBUTANE
        '
        Me.DAT_IBUTANE.AcceptsReturn = True
        Me.DAT_IBUTANE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_IBUTANE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_IBUTANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_IBUTANE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_IBUTANE.Location = New System.Drawing.Point(140, 116)
        Me.DAT_IBUTANE.MaxLength = 0
        Me.DAT_IBUTANE.Multiline = True
        Me.DAT_IBUTANE.Name = "DAT_IBUTANE"
        Me.DAT_IBUTANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_IBUTANE.Size = New System.Drawing.Size(96, 22)
        Me.DAT_IBUTANE.TabIndex = 12
        Me.DAT_IBUTANE.Text = " "
        Me.TT.SetToolTip(Me.DAT_IBUTANE, "Type A Value")
        '
        'DAT_AIR
        '
        Me.DAT_AIR.AcceptsReturn = True
        Me.DAT_AIR.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_AIR.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_AIR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_AIR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_AIR.Location = New System.Drawing.Point(376, 140)
        Me.DAT_AIR.MaxLength = 0
        Me.DAT_AIR.Multiline = True
        Me.DAT_AIR.Name = "DAT_AIR"
        Me.DAT_AIR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_AIR.Size = New System.Drawing.Size(96, 22)
        Me.DAT_AIR.TabIndex = 29
        Me.DAT_AIR.Text = " "
        Me.TT.SetToolTip(Me.DAT_AIR, "Type A Value")
        '
        'DAT_ARGON
        '
        Me.DAT_ARGON.AcceptsReturn = True
        Me.DAT_ARGON.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_ARGON.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ARGON.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ARGON.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ARGON.Location = New System.Drawing.Point(376, 188)
        Me.DAT_ARGON.MaxLength = 0
        Me.DAT_ARGON.Multiline = True
        Me.DAT_ARGON.Name = "DAT_ARGON"
        Me.DAT_ARGON.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ARGON.Size = New System.Drawing.Size(96, 22)
        Me.DAT_ARGON.TabIndex = 31
        Me.DAT_ARGON.Text = " "
        Me.TT.SetToolTip(Me.DAT_ARGON, "Type A Value")
        '
        'DAT_HSULFIDE
        '
        Me.DAT_HSULFIDE.AcceptsReturn = True
        Me.DAT_HSULFIDE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_HSULFIDE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_HSULFIDE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_HSULFIDE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_HSULFIDE.Location = New System.Drawing.Point(636, 68)
        Me.DAT_HSULFIDE.MaxLength = 0
        Me.DAT_HSULFIDE.Multiline = True
        Me.DAT_HSULFIDE.Name = "DAT_HSULFIDE"
        Me.DAT_HSULFIDE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_HSULFIDE.Size = New System.Drawing.Size(96, 22)
        Me.DAT_HSULFIDE.TabIndex = 43
        Me.DAT_HSULFIDE.Text = " "
        Me.TT.SetToolTip(Me.DAT_HSULFIDE, "Type A Value")
        '
        'DAT_WATER
        '
        Me.DAT_WATER.AcceptsReturn = True
        Me.DAT_WATER.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_WATER.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_WATER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_WATER.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_WATER.Location = New System.Drawing.Point(376, 164)
        Me.DAT_WATER.MaxLength = 0
        Me.DAT_WATER.Multiline = True
        Me.DAT_WATER.Name = "DAT_WATER"
        Me.DAT_WATER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_WATER.Size = New System.Drawing.Size(96, 22)
        Me.DAT_WATER.TabIndex = 30
        Me.DAT_WATER.Text = " "
        Me.TT.SetToolTip(Me.DAT_WATER, "Type A Value")
        '
        'CMD_NOTE
        '
        Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NOTE.Location = New System.Drawing.Point(612, 368)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(145, 25)
        Me.CMD_NOTE.TabIndex = 6
        Me.CMD_NOTE.Text = "No&tes"
        Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
        Me.CMD_NOTE.UseVisualStyleBackColor = False
        '
        'CMD_PRINT
        '
        Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PRINT.Location = New System.Drawing.Point(461, 396)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(147, 25)
        Me.CMD_PRINT.TabIndex = 10
        Me.CMD_PRINT.Text = "&Print"
        Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print The Current Data & Results")
        Me.CMD_PRINT.UseVisualStyleBackColor = False
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(159, 396)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(147, 25)
        Me.CMD_OPEN.TabIndex = 8
        Me.CMD_OPEN.Text = "&Open"
        Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
        Me.CMD_OPEN.UseVisualStyleBackColor = False
        '
        'CMD_SAVE
        '
        Me.CMD_SAVE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SAVE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SAVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SAVE.Location = New System.Drawing.Point(310, 396)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(147, 25)
        Me.CMD_SAVE.TabIndex = 9
        Me.CMD_SAVE.Text = "&Save"
        Me.TT.SetToolTip(Me.CMD_SAVE, "Click To Save The Current Data To A File")
        Me.CMD_SAVE.UseVisualStyleBackColor = False
        '
        'CMD_CALC
        '
        Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 368)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(147, 25)
        Me.CMD_CALC.TabIndex = 2
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        '
        'CMD_CLOSE
        '
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(612, 396)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(116, 25)
        Me.CMD_CLOSE.TabIndex = 11
        Me.CMD_CLOSE.Text = "&Close"
        Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        '
        'CMD_CLEAR
        '
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(310, 368)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(147, 25)
        Me.CMD_CLEAR.TabIndex = 4
        Me.CMD_CLEAR.Text = "Clea&r"
        Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
        Me.CMD_CLEAR.UseVisualStyleBackColor = False
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(732, 396)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 12
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'FRM_CALC
        '
        Me.FRM_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_CALC.Controls.Add(Me.CK_REAL)
        Me.FRM_CALC.Controls.Add(Me.CK_CPCV)
        Me.FRM_CALC.Controls.Add(Me.CK_SG)
        Me.FRM_CALC.Controls.Add(Me.UNIT_LST_VISUS)
        Me.FRM_CALC.Controls.Add(Me.UNIT_LST_HVUS)
        Me.FRM_CALC.Controls.Add(Me.DAT_HV)
        Me.FRM_CALC.Controls.Add(Me.DAT_VIS)
        Me.FRM_CALC.Controls.Add(Me.DAT_SG)
        Me.FRM_CALC.Controls.Add(Me.DAT_CPCV)
        Me.FRM_CALC.Controls.Add(Me.CK_HV)
        Me.FRM_CALC.Controls.Add(Me.CK_VIS)
        Me.FRM_CALC.Controls.Add(Me.LBL_HV)
        Me.FRM_CALC.Controls.Add(Me.LBL_VIS)
        Me.FRM_CALC.Controls.Add(Me.LBL_SG)
        Me.FRM_CALC.Controls.Add(Me.LBL_SHR)
        Me.FRM_CALC.Controls.Add(Me.LST_METHOD)
        Me.FRM_CALC.Controls.Add(Me.LBL_HV_METH)
        Me.FRM_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_CALC.Location = New System.Drawing.Point(8, 256)
        Me.FRM_CALC.Name = "FRM_CALC"
        Me.FRM_CALC.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_CALC.Size = New System.Drawing.Size(749, 105)
        Me.FRM_CALC.TabIndex = 1
        Me.FRM_CALC.TabStop = False
        Me.FRM_CALC.Tag = "1"
        Me.FRM_CALC.Text = "Calculated Property Values..."
        '
        'LBL_HV
        '
        Me.LBL_HV.AutoSize = True
        Me.LBL_HV.BackColor = System.Drawing.Color.Transparent
        Me.LBL_HV.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_HV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_HV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_HV.Location = New System.Drawing.Point(16, 48)
        Me.LBL_HV.Name = "LBL_HV"
        Me.LBL_HV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_HV.Size = New System.Drawing.Size(76, 14)
        Me.LBL_HV.TabIndex = 2
        Me.LBL_HV.Text = "Heating Value:"
        '
        'LBL_VIS
        '
        Me.LBL_VIS.AutoSize = True
        Me.LBL_VIS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VIS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VIS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VIS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VIS.Location = New System.Drawing.Point(16, 72)
        Me.LBL_VIS.Name = "LBL_VIS"
        Me.LBL_VIS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VIS.Size = New System.Drawing.Size(55, 14)
        Me.LBL_VIS.TabIndex = 6
        Me.LBL_VIS.Text = "Viscosity:"
        '
        'LBL_SG
        '
        Me.LBL_SG.AutoSize = True
        Me.LBL_SG.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SG.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SG.Location = New System.Drawing.Point(381, 48)
        Me.LBL_SG.Name = "LBL_SG"
        Me.LBL_SG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SG.Size = New System.Drawing.Size(87, 14)
        Me.LBL_SG.TabIndex = 10
        Me.LBL_SG.Text = "Specific Gravity:"
        '
        'LBL_SHR
        '
        Me.LBL_SHR.AutoSize = True
        Me.LBL_SHR.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SHR.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SHR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SHR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SHR.Location = New System.Drawing.Point(381, 72)
        Me.LBL_SHR.Name = "LBL_SHR"
        Me.LBL_SHR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SHR.Size = New System.Drawing.Size(101, 14)
        Me.LBL_SHR.TabIndex = 14
        Me.LBL_SHR.Text = "Specific Heat Ratio:"
        '
        'LBL_HV_METH
        '
        Me.LBL_HV_METH.AutoSize = True
        Me.LBL_HV_METH.BackColor = System.Drawing.Color.Transparent
        Me.LBL_HV_METH.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_HV_METH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_HV_METH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_HV_METH.Location = New System.Drawing.Point(16, 24)
        Me.LBL_HV_METH.Name = "LBL_HV_METH"
        Me.LBL_HV_METH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_HV_METH.Size = New System.Drawing.Size(169, 14)
        Me.LBL_HV_METH.TabIndex = 0
        Me.LBL_HV_METH.Text = "Heating Value Calculation Method:"
        '
        'FRM_COMP
        '
        Me.FRM_COMP.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_COMP.Controls.Add(Me.DAT_TOTAL)
        Me.FRM_COMP.Controls.Add(Me.CMD_FORCE)
        Me.FRM_COMP.Controls.Add(Me.DAT_OTHER)
        Me.FRM_COMP.Controls.Add(Me.DAT_NPENTANE)
        Me.FRM_COMP.Controls.Add(Me.DAT_OXYGEN)
        Me.FRM_COMP.Controls.Add(Me.DAT_NITROGEN)
        Me.FRM_COMP.Controls.Add(Me.DAT_HYDROGEN)
        Me.FRM_COMP.Controls.Add(Me.DAT_HEXANE)
        Me.FRM_COMP.Controls.Add(Me.DAT_HEPTANE)
        Me.FRM_COMP.Controls.Add(Me.DAT_OCTANE)
        Me.FRM_COMP.Controls.Add(Me.DAT_NONANE)
        Me.FRM_COMP.Controls.Add(Me.DAT_DECANE)
        Me.FRM_COMP.Controls.Add(Me.DAT_PROPANE)
        Me.FRM_COMP.Controls.Add(Me.DAT_IPENTANE)
        Me.FRM_COMP.Controls.Add(Me.DAT_METHANE)
        Me.FRM_COMP.Controls.Add(Me.DAT_HELIUM)
        Me.FRM_COMP.Controls.Add(Me.DAT_ETHYLENE)
        Me.FRM_COMP.Controls.Add(Me.DAT_ETHANE)
        Me.FRM_COMP.Controls.Add(Me.DAT_CDIOXIDE)
        Me.FRM_COMP.Controls.Add(Me.DAT_CMONOXIDE)
        Me.FRM_COMP.Controls.Add(Me.DAT_NBUTANE)
        Me.FRM_COMP.Controls.Add(Me.DAT_IBUTANE)
        Me.FRM_COMP.Controls.Add(Me.DAT_AIR)
        Me.FRM_COMP.Controls.Add(Me.DAT_ARGON)
        Me.FRM_COMP.Controls.Add(Me.DAT_HSULFIDE)
        Me.FRM_COMP.Controls.Add(Me.DAT_WATER)
        Me.FRM_COMP.Controls.Add(Me.LBL_TOTAL)
        Me.FRM_COMP.Controls.Add(Me.LBL_HEPTANE)
        Me.FRM_COMP.Controls.Add(Me.LBL_NITROGEN)
        Me.FRM_COMP.Controls.Add(Me.LBL_OXYGEN)
        Me.FRM_COMP.Controls.Add(Me.LBL_NPENTANE)
        Me.FRM_COMP.Controls.Add(Me.LBL_HEXANE)
        Me.FRM_COMP.Controls.Add(Me.LBL_OTHER)
        Me.FRM_COMP.Controls.Add(Me.LBL_HYDROGEN)
        Me.FRM_COMP.Controls.Add(Me.LBL_OCTANE)
        Me.FRM_COMP.Controls.Add(Me.LBL_NONANE)
        Me.FRM_COMP.Controls.Add(Me.LBL_DECANE)
        Me.FRM_COMP.Controls.Add(Me.LBL_ETHYLENE)
        Me.FRM_COMP.Controls.Add(Me.LBL_NBUTANE)
        Me.FRM_COMP.Controls.Add(Me.LBL_CMONOXIDE)
        Me.FRM_COMP.Controls.Add(Me.LBL_CDIOXIDE)
        Me.FRM_COMP.Controls.Add(Me.LBL_ETHANE)
        Me.FRM_COMP.Controls.Add(Me.LBL_METHANE)
        Me.FRM_COMP.Controls.Add(Me.LBL_IPENTANE)
        Me.FRM_COMP.Controls.Add(Me.LBL_AIR)
        Me.FRM_COMP.Controls.Add(Me.LBL_PROPANE)
        Me.FRM_COMP.Controls.Add(Me.LBL_IBUTANE)
        Me.FRM_COMP.Controls.Add(Me.LBL_HELIUM)
        Me.FRM_COMP.Controls.Add(Me.LBL_ARGON)
        Me.FRM_COMP.Controls.Add(Me.LBL_HSULFIDE)
        Me.FRM_COMP.Controls.Add(Me.LBL_WATER)
        Me.FRM_COMP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_COMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_COMP.Location = New System.Drawing.Point(8, 4)
        Me.FRM_COMP.Name = "FRM_COMP"
        Me.FRM_COMP.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_COMP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_COMP.Size = New System.Drawing.Size(749, 249)
        Me.FRM_COMP.TabIndex = 0
        Me.FRM_COMP.TabStop = False
        Me.FRM_COMP.Tag = "0"
        Me.FRM_COMP.Text = "Gas Composition (%)..."
        '
        'LBL_TOTAL
        '
        Me.LBL_TOTAL.AutoSize = True
        Me.LBL_TOTAL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TOTAL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TOTAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TOTAL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TOTAL.Location = New System.Drawing.Point(500, 216)
        Me.LBL_TOTAL.Name = "LBL_TOTAL"
        Me.LBL_TOTAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TOTAL.Size = New System.Drawing.Size(45, 14)
        Me.LBL_TOTAL.TabIndex = 40
        Me.LBL_TOTAL.Text = "Total %:"
        '
        'LBL_HEPTANE
        '
        Me.LBL_HEPTANE.AutoSize = True
        Me.LBL_HEPTANE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_HEPTANE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_HEPTANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_HEPTANE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_HEPTANE.Location = New System.Drawing.Point(268, 48)
        Me.LBL_HEPTANE.Name = "LBL_HEPTANE"
        Me.LBL_HEPTANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_HEPTANE.Size = New System.Drawing.Size(93, 14)
        Me.LBL_HEPTANE.TabIndex = 17
        Me.LBL_HEPTANE.Text = "Heptane (C7H16):"
        '
        'LBL_NITROGEN
        '
        Me.LBL_NITROGEN.AutoSize = True
        Me.LBL_NITROGEN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_NITROGEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_NITROGEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_NITROGEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_NITROGEN.Location = New System.Drawing.Point(500, 144)
        Me.LBL_NITROGEN.Name = "LBL_NITROGEN"
        Me.LBL_NITROGEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_NITROGEN.Size = New System.Drawing.Size(74, 14)
        Me.LBL_NITROGEN.TabIndex = 37
        Me.LBL_NITROGEN.Text = "Nitrogen (N2):"
        '
        'LBL_OXYGEN
        '
        Me.LBL_OXYGEN.AutoSize = True
        Me.LBL_OXYGEN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OXYGEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OXYGEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OXYGEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OXYGEN.Location = New System.Drawing.Point(500, 168)
        Me.LBL_OXYGEN.Name = "LBL_OXYGEN"
        Me.LBL_OXYGEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OXYGEN.Size = New System.Drawing.Size(73, 14)
        Me.LBL_OXYGEN.TabIndex = 38
        Me.LBL_OXYGEN.Text = "Oxygen (O2):"
        '
        'LBL_NPENTANE
        '
        Me.LBL_NPENTANE.AutoSize = True
        Me.LBL_NPENTANE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_NPENTANE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_NPENTANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_NPENTANE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_NPENTANE.Location = New System.Drawing.Point(16, 192)
        Me.LBL_NPENTANE.Name = "LBL_NPENTANE"
        Me.LBL_NPENTANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_NPENTANE.Size = New System.Drawing.Size(109, 14)
        Me.LBL_NPENTANE.TabIndex = 7
        Me.LBL_NPENTANE.Text = "N-Pentane (nC5H12):"
        '
        'LBL_HEXANE
        '
        Me.LBL_HEXANE.AutoSize = True
        Me.LBL_HEXANE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_HEXANE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_HEXANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_HEXANE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_HEXANE.Location = New System.Drawing.Point(268, 24)
        Me.LBL_HEXANE.Name = "LBL_HEXANE"
        Me.LBL_HEXANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_HEXANE.Size = New System.Drawing.Size(93, 14)
        Me.LBL_HEXANE.TabIndex = 16
        Me.LBL_HEXANE.Text = "Hexane (C6H14): "
        '
        'LBL_OTHER
        '
        Me.LBL_OTHER.AutoSize = True
        Me.LBL_OTHER.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OTHER.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OTHER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OTHER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OTHER.Location = New System.Drawing.Point(500, 192)
        Me.LBL_OTHER.Name = "LBL_OTHER"
        Me.LBL_OTHER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OTHER.Size = New System.Drawing.Size(37, 14)
        Me.LBL_OTHER.TabIndex = 39
        Me.LBL_OTHER.Text = "Other:"
        '
        'LBL_HYDROGEN
        '
        Me.LBL_HYDROGEN.AutoSize = True
        Me.LBL_HYDROGEN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_HYDROGEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_HYDROGEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_HYDROGEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_HYDROGEN.Location = New System.Drawing.Point(500, 120)
        Me.LBL_HYDROGEN.Name = "LBL_HYDROGEN"
        Me.LBL_HYDROGEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_HYDROGEN.Size = New System.Drawing.Size(81, 14)
        Me.LBL_HYDROGEN.TabIndex = 36
        Me.LBL_HYDROGEN.Text = "Hydrogen (H2):"
        '
        'LBL_OCTANE
        '
        Me.LBL_OCTANE.AutoSize = True
        Me.LBL_OCTANE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OCTANE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OCTANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OCTANE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OCTANE.Location = New System.Drawing.Point(268, 72)
        Me.LBL_OCTANE.Name = "LBL_OCTANE"
        Me.LBL_OCTANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OCTANE.Size = New System.Drawing.Size(88, 14)
        Me.LBL_OCTANE.TabIndex = 18
        Me.LBL_OCTANE.Text = "Octane (C8H18):"
        '
        'LBL_NONANE
        '
        Me.LBL_NONANE.AutoSize = True
        Me.LBL_NONANE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_NONANE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_NONANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_NONANE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_NONANE.Location = New System.Drawing.Point(268, 96)
        Me.LBL_NONANE.Name = "LBL_NONANE"
        Me.LBL_NONANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_NONANE.Size = New System.Drawing.Size(90, 14)
        Me.LBL_NONANE.TabIndex = 19
        Me.LBL_NONANE.Text = "Nonane (C9H20):"
        '
        'LBL_DECANE
        '
        Me.LBL_DECANE.AutoSize = True
        Me.LBL_DECANE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DECANE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DECANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DECANE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DECANE.Location = New System.Drawing.Point(268, 120)
        Me.LBL_DECANE.Name = "LBL_DECANE"
        Me.LBL_DECANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DECANE.Size = New System.Drawing.Size(96, 14)
        Me.LBL_DECANE.TabIndex = 20
        Me.LBL_DECANE.Text = "Decane (C10H22):"
        '
        'LBL_ETHYLENE
        '
        Me.LBL_ETHYLENE.AutoSize = True
        Me.LBL_ETHYLENE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ETHYLENE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ETHYLENE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ETHYLENE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ETHYLENE.Location = New System.Drawing.Point(16, 48)
        Me.LBL_ETHYLENE.Name = "LBL_ETHYLENE"
        Me.LBL_ETHYLENE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ETHYLENE.Size = New System.Drawing.Size(88, 14)
        Me.LBL_ETHYLENE.TabIndex = 1
        Me.LBL_ETHYLENE.Text = "Ethylene (C2H4):"
        '
        'LBL_NBUTANE
        '
        Me.LBL_NBUTANE.AutoSize = True
        Me.LBL_NBUTANE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_NBUTANE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_NBUTANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_NBUTANE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_NBUTANE.Location = New System.Drawing.Point(16, 144)
        Me.LBL_NBUTANE.Name = "LBL_NBUTANE"
        Me.LBL_NBUTANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_NBUTANE.Size = New System.Drawing.Size(104, 14)
        Me.LBL_NBUTANE.TabIndex = 5
        Me.LBL_NBUTANE.Text = "N-Butane (nC4H10):"
        '
        'LBL_CMONOXIDE
        '
        Me.LBL_CMONOXIDE.AutoSize = True
        Me.LBL_CMONOXIDE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CMONOXIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CMONOXIDE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CMONOXIDE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CMONOXIDE.Location = New System.Drawing.Point(500, 24)
        Me.LBL_CMONOXIDE.Name = "LBL_CMONOXIDE"
        Me.LBL_CMONOXIDE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CMONOXIDE.Size = New System.Drawing.Size(120, 14)
        Me.LBL_CMONOXIDE.TabIndex = 32
        Me.LBL_CMONOXIDE.Text = "Carbon Monoxide (CO):"
        '
        'LBL_CDIOXIDE
        '
        Me.LBL_CDIOXIDE.AutoSize = True
        Me.LBL_CDIOXIDE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CDIOXIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CDIOXIDE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CDIOXIDE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CDIOXIDE.Location = New System.Drawing.Point(500, 48)
        Me.LBL_CDIOXIDE.Name = "LBL_CDIOXIDE"
        Me.LBL_CDIOXIDE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CDIOXIDE.Size = New System.Drawing.Size(115, 14)
        Me.LBL_CDIOXIDE.TabIndex = 33
        Me.LBL_CDIOXIDE.Text = "Carbon Dioxide (CO2):"
        '
        'LBL_ETHANE
        '
        Me.LBL_ETHANE.AutoSize = True
        Me.LBL_ETHANE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ETHANE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ETHANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ETHANE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ETHANE.Location = New System.Drawing.Point(16, 72)
        Me.LBL_ETHANE.Name = "LBL_ETHANE"
        Me.LBL_ETHANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ETHANE.Size = New System.Drawing.Size(80, 14)
        Me.LBL_ETHANE.TabIndex = 2
        Me.LBL_ETHANE.Text = "Ethane (C2H6):"
        '
        'LBL_METHANE
        '
        Me.LBL_METHANE.AutoSize = True
        Me.LBL_METHANE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_METHANE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_METHANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_METHANE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_METHANE.Location = New System.Drawing.Point(16, 24)
        Me.LBL_METHANE.Name = "LBL_METHANE"
        Me.LBL_METHANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_METHANE.Size = New System.Drawing.Size(82, 14)
        Me.LBL_METHANE.TabIndex = 0
        Me.LBL_METHANE.Text = "Methane (CH4):"
        '
        'LBL_IPENTANE
        '
        Me.LBL_IPENTANE.AutoSize = True
        Me.LBL_IPENTANE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_IPENTANE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_IPENTANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_IPENTANE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_IPENTANE.Location = New System.Drawing.Point(16, 168)
        Me.LBL_IPENTANE.Name = "LBL_IPENTANE"
        Me.LBL_IPENTANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_IPENTANE.Size = New System.Drawing.Size(100, 14)
        Me.LBL_IPENTANE.TabIndex = 6
        Me.LBL_IPENTANE.Text = "I-Pentane (iC5H12):"
        '
        'LBL_AIR
        '
        Me.LBL_AIR.AutoSize = True
        Me.LBL_AIR.BackColor = System.Drawing.Color.Transparent
        Me.LBL_AIR.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_AIR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_AIR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_AIR.Location = New System.Drawing.Point(268, 144)
        Me.LBL_AIR.Name = "LBL_AIR"
        Me.LBL_AIR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_AIR.Size = New System.Drawing.Size(68, 14)
        Me.LBL_AIR.TabIndex = 21
        Me.LBL_AIR.Text = "Air (N2+O2):"
        '
        'LBL_PROPANE
        '
        Me.LBL_PROPANE.AutoSize = True
        Me.LBL_PROPANE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PROPANE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PROPANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PROPANE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PROPANE.Location = New System.Drawing.Point(16, 96)
        Me.LBL_PROPANE.Name = "LBL_PROPANE"
        Me.LBL_PROPANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PROPANE.Size = New System.Drawing.Size(87, 14)
        Me.LBL_PROPANE.TabIndex = 3
        Me.LBL_PROPANE.Text = "Propane (C3H8):"
        '
        'LBL_IBUTANE
        '
        Me.LBL_IBUTANE.AutoSize = True
        Me.LBL_IBUTANE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_IBUTANE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_IBUTANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_IBUTANE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_IBUTANE.Location = New System.Drawing.Point(16, 120)
        Me.LBL_IBUTANE.Name = "LBL_IBUTANE"
        Me.LBL_IBUTANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_IBUTANE.Size = New System.Drawing.Size(95, 14)
        Me.LBL_IBUTANE.TabIndex = 4
        Me.LBL_IBUTANE.Text = "I-Butane (iC4H10):"
        '
        'LBL_HELIUM
        '
        Me.LBL_HELIUM.AutoSize = True
        Me.LBL_HELIUM.BackColor = System.Drawing.Color.Transparent
        Me.LBL_HELIUM.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_HELIUM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_HELIUM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_HELIUM.Location = New System.Drawing.Point(500, 96)
        Me.LBL_HELIUM.Name = "LBL_HELIUM"
        Me.LBL_HELIUM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_HELIUM.Size = New System.Drawing.Size(65, 14)
        Me.LBL_HELIUM.TabIndex = 35
        Me.LBL_HELIUM.Text = "Helium (He):"
        '
        'LBL_ARGON
        '
        Me.LBL_ARGON.AutoSize = True
        Me.LBL_ARGON.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ARGON.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ARGON.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ARGON.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ARGON.Location = New System.Drawing.Point(268, 192)
        Me.LBL_ARGON.Name = "LBL_ARGON"
        Me.LBL_ARGON.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ARGON.Size = New System.Drawing.Size(63, 14)
        Me.LBL_ARGON.TabIndex = 23
        Me.LBL_ARGON.Text = "Argon (Ar):"
        '
        'LBL_HSULFIDE
        '
        Me.LBL_HSULFIDE.AutoSize = True
        Me.LBL_HSULFIDE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_HSULFIDE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_HSULFIDE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_HSULFIDE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_HSULFIDE.Location = New System.Drawing.Point(500, 72)
        Me.LBL_HSULFIDE.Name = "LBL_HSULFIDE"
        Me.LBL_HSULFIDE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_HSULFIDE.Size = New System.Drawing.Size(106, 14)
        Me.LBL_HSULFIDE.TabIndex = 34
        Me.LBL_HSULFIDE.Text = "Hydro Sulfide (H2S):"
        '
        'LBL_WATER
        '
        Me.LBL_WATER.AutoSize = True
        Me.LBL_WATER.BackColor = System.Drawing.Color.Transparent
        Me.LBL_WATER.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_WATER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_WATER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_WATER.Location = New System.Drawing.Point(268, 168)
        Me.LBL_WATER.Name = "LBL_WATER"
        Me.LBL_WATER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_WATER.Size = New System.Drawing.Size(71, 14)
        Me.LBL_WATER.TabIndex = 22
        Me.LBL_WATER.Text = "Water (H2O):"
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
        'CalcGasProp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(766, 440)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_BASE)
        Me.Controls.Add(Me.FRM_CALC)
        Me.Controls.Add(Me.FRM_COMP)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(58, 38)
        Me.MaximizeBox = False
        Me.Name = "CalcGasProp"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Physical Properties..."
        Me.FRM_CALC.ResumeLayout(False)
        Me.FRM_CALC.PerformLayout()
        Me.FRM_COMP.ResumeLayout(False)
        Me.FRM_COMP.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
