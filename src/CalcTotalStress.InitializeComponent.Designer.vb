Partial Class CalcTotalStress
    Inherits System.Windows.Forms.Form

    'NOTE: THE CONTENTS OF THIS PROCEDURE MAY BE MODIFIED USING THE FORM EDITOR.
    'DO NOT MODIFY IT USING THE CODE EDITOR.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcTotalStress))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.LST_DUR = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox()
        Me.DAT_TOP = New System.Windows.Forms.TextBox()
        Me.DAT_CALLOW = New System.Windows.Forms.TextBox()
        Me.DAT_LALLOW = New System.Windows.Forms.TextBox()
        Me.DAT_COMB = New System.Windows.Forms.TextBox()
        Me.DAT_LONG = New System.Windows.Forms.TextBox()
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.LST_METHOD = New System.Windows.Forms.ComboBox()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.UNIT_LST_MUS = New System.Windows.Forms.ComboBox()
        Me.CMD_IFOUT = New System.Windows.Forms.Button()
        Me.DAT_IFOUT = New System.Windows.Forms.TextBox()
        Me.CMD_IFIN = New System.Windows.Forms.Button()
        Me.DAT_IFIN = New System.Windows.Forms.TextBox()
        Me.DAT_HOOP = New System.Windows.Forms.TextBox()
        Me.DAT_TORSION = New System.Windows.Forms.TextBox()
        Me.DAT_INPLANE = New System.Windows.Forms.TextBox()
        Me.CMD_THERMAL = New System.Windows.Forms.Button()
        Me.DAT_THERM = New System.Windows.Forms.TextBox()
        Me.CMD_BEND = New System.Windows.Forms.Button()
        Me.DAT_OUTPLANE = New System.Windows.Forms.TextBox()
        Me.DAT_AXIAL = New System.Windows.Forms.TextBox()
        Me.DAT_BEND = New System.Windows.Forms.TextBox()
        Me.CMD_HOOP = New System.Windows.Forms.Button()
        Me.DAT_PI = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_SUS = New System.Windows.Forms.ComboBox()
        Me.CALC_LBL_PI = New System.Windows.Forms.Label()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.DAT_SMYS = New System.Windows.Forms.TextBox()
        Me.CMD_SMYS = New System.Windows.Forms.Button()
        Me.UNIT_LST_SMYSUS = New System.Windows.Forms.ComboBox()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.FRM_COND = New System.Windows.Forms.GroupBox()
        Me.LBL_DUR = New System.Windows.Forms.Label()
        Me.LBL_TOP = New System.Windows.Forms.Label()
        Me.FRM_CALC = New System.Windows.Forms.GroupBox()
        Me.LBL_CALLOW = New System.Windows.Forms.Label()
        Me.UNITS_S_CA = New System.Windows.Forms.Label()
        Me.LBL_COMB = New System.Windows.Forms.Label()
        Me.UNITS_S_LA = New System.Windows.Forms.Label()
        Me.LBL_LALLOW = New System.Windows.Forms.Label()
        Me.UNITS_S_CT = New System.Windows.Forms.Label()
        Me.LBL_LONG = New System.Windows.Forms.Label()
        Me.UNITS_S_LT = New System.Windows.Forms.Label()
        Me.FRM_METHOD = New System.Windows.Forms.GroupBox()
        Me.FRM_STRESS = New System.Windows.Forms.GroupBox()
        Me.LBL_IFOUT = New System.Windows.Forms.Label()
        Me.LBL_IFIN = New System.Windows.Forms.Label()
        Me.LBL_TORSION = New System.Windows.Forms.Label()
        Me.UNITS_M2 = New System.Windows.Forms.Label()
        Me.LBL_INPLANE = New System.Windows.Forms.Label()
        Me.LBL_THERM = New System.Windows.Forms.Label()
        Me.UNITS_S_T = New System.Windows.Forms.Label()
        Me.LBL_OUTPLANE = New System.Windows.Forms.Label()
        Me.UNITS_M1 = New System.Windows.Forms.Label()
        Me.LBL_AXIAL = New System.Windows.Forms.Label()
        Me.UNITS_S_A = New System.Windows.Forms.Label()
        Me.LBL_BEND = New System.Windows.Forms.Label()
        Me.UNITS_S_B = New System.Windows.Forms.Label()
        Me.UNITS_S_P = New System.Windows.Forms.Label()
        Me.LBL_HOOP = New System.Windows.Forms.Label()
        Me.FRM_STRENGTH = New System.Windows.Forms.GroupBox()
        Me.LBL_SMYS = New System.Windows.Forms.Label()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.FRM_COND.SuspendLayout()
        Me.FRM_CALC.SuspendLayout()
        Me.FRM_METHOD.SuspendLayout()
        Me.FRM_STRESS.SuspendLayout()
        Me.FRM_STRENGTH.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'LST_DUR
        '
        Me.LST_DUR.BackColor = System.Drawing.SystemColors.Window
        Me.LST_DUR.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_DUR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_DUR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_DUR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_DUR.Location = New System.Drawing.Point(520, 20)
        Me.LST_DUR.Name = "LST_DUR"
        Me.LST_DUR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_DUR.Size = New System.Drawing.Size(189, 22)
        Me.LST_DUR.TabIndex = 4
        Me.TT.SetToolTip(Me.LST_DUR, "Select An Item From The List")
        '
        'UNIT_LST_TUS
        '
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(252, 20)
        Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
        Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_TUS.Sorted = True
        Me.UNIT_LST_TUS.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_TOP
        '
        Me.DAT_TOP.AcceptsReturn = True
        Me.DAT_TOP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TOP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TOP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TOP.Location = New System.Drawing.Point(156, 20)
        Me.DAT_TOP.MaxLength = 0
        Me.DAT_TOP.Multiline = True
        Me.DAT_TOP.Name = "DAT_TOP"
        Me.DAT_TOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TOP.Size = New System.Drawing.Size(93, 22)
        Me.DAT_TOP.TabIndex = 1
        Me.DAT_TOP.Text = " "
        Me.TT.SetToolTip(Me.DAT_TOP, "Type A Value")
        '
        'DAT_CALLOW
        '
        Me.DAT_CALLOW.AcceptsReturn = True
        Me.DAT_CALLOW.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CALLOW.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CALLOW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CALLOW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CALLOW.Location = New System.Drawing.Point(532, 44)
        Me.DAT_CALLOW.MaxLength = 0
        Me.DAT_CALLOW.Multiline = True
        Me.DAT_CALLOW.Name = "DAT_CALLOW"
        Me.DAT_CALLOW.ReadOnly = True
        Me.DAT_CALLOW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CALLOW.Size = New System.Drawing.Size(93, 22)
        Me.DAT_CALLOW.TabIndex = 10
        Me.DAT_CALLOW.TabStop = False
        Me.DAT_CALLOW.Text = " "
        Me.TT.SetToolTip(Me.DAT_CALLOW, "Calculated Value")
        '
        'DAT_LALLOW
        '
        Me.DAT_LALLOW.AcceptsReturn = True
        Me.DAT_LALLOW.BackColor = System.Drawing.Color.Yellow
        Me.DAT_LALLOW.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_LALLOW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LALLOW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LALLOW.Location = New System.Drawing.Point(532, 20)
        Me.DAT_LALLOW.MaxLength = 0
        Me.DAT_LALLOW.Multiline = True
        Me.DAT_LALLOW.Name = "DAT_LALLOW"
        Me.DAT_LALLOW.ReadOnly = True
        Me.DAT_LALLOW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LALLOW.Size = New System.Drawing.Size(93, 22)
        Me.DAT_LALLOW.TabIndex = 7
        Me.DAT_LALLOW.TabStop = False
        Me.DAT_LALLOW.Text = " "
        Me.TT.SetToolTip(Me.DAT_LALLOW, "Calculated Value")
        '
        'DAT_COMB
        '
        Me.DAT_COMB.AcceptsReturn = True
        Me.DAT_COMB.BackColor = System.Drawing.Color.Yellow
        Me.DAT_COMB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_COMB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_COMB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_COMB.Location = New System.Drawing.Point(232, 44)
        Me.DAT_COMB.MaxLength = 0
        Me.DAT_COMB.Multiline = True
        Me.DAT_COMB.Name = "DAT_COMB"
        Me.DAT_COMB.ReadOnly = True
        Me.DAT_COMB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_COMB.Size = New System.Drawing.Size(93, 22)
        Me.DAT_COMB.TabIndex = 4
        Me.DAT_COMB.TabStop = False
        Me.DAT_COMB.Text = " "
        Me.TT.SetToolTip(Me.DAT_COMB, "Calculated Value")
        '
        'DAT_LONG
        '
        Me.DAT_LONG.AcceptsReturn = True
        Me.DAT_LONG.BackColor = System.Drawing.Color.Yellow
        Me.DAT_LONG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_LONG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LONG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LONG.Location = New System.Drawing.Point(232, 20)
        Me.DAT_LONG.MaxLength = 0
        Me.DAT_LONG.Multiline = True
        Me.DAT_LONG.Name = "DAT_LONG"
        Me.DAT_LONG.ReadOnly = True
        Me.DAT_LONG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LONG.Size = New System.Drawing.Size(93, 22)
        Me.DAT_LONG.TabIndex = 1
        Me.DAT_LONG.TabStop = False
        Me.DAT_LONG.Text = " "
        Me.TT.SetToolTip(Me.DAT_LONG, "Calculated Value")
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(372, 500)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(178, 25)
        Me.CMD_HELP.TabIndex = 26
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
        Me.LST_METHOD.Size = New System.Drawing.Size(693, 22)
        Me.LST_METHOD.TabIndex = 0
        Me.TT.SetToolTip(Me.LST_METHOD, "Select An Item From The List")
        '
        'CMD_CLEAR
        '
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(190, 500)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(178, 25)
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 528)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(142, 25)
        Me.CMD_CANCEL.TabIndex = 28
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'UNIT_LST_MUS
        '
        Me.UNIT_LST_MUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_MUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_MUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_MUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_MUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_MUS.Location = New System.Drawing.Point(400, 140)
        Me.UNIT_LST_MUS.Name = "UNIT_LST_MUS"
        Me.UNIT_LST_MUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_MUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_MUS.TabIndex = 20
        Me.TT.SetToolTip(Me.UNIT_LST_MUS, "Dimensional Units - Select A Unit From The List")
        '
        'CMD_IFOUT
        '
        Me.CMD_IFOUT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_IFOUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_IFOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_IFOUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_IFOUT.Location = New System.Drawing.Point(652, 164)
        Me.CMD_IFOUT.Name = "CMD_IFOUT"
        Me.CMD_IFOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_IFOUT.Size = New System.Drawing.Size(13, 20)
        Me.CMD_IFOUT.TabIndex = 28
        Me.CMD_IFOUT.Text = "?"
        Me.TT.SetToolTip(Me.CMD_IFOUT, "Click To Display A Selection Screen")
        Me.CMD_IFOUT.UseVisualStyleBackColor = False
        Me.CMD_IFOUT.Visible = False
        '
        'DAT_IFOUT
        '
        Me.DAT_IFOUT.AcceptsReturn = True
        Me.DAT_IFOUT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_IFOUT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_IFOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_IFOUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_IFOUT.Location = New System.Drawing.Point(668, 164)
        Me.DAT_IFOUT.MaxLength = 0
        Me.DAT_IFOUT.Multiline = True
        Me.DAT_IFOUT.Name = "DAT_IFOUT"
        Me.DAT_IFOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_IFOUT.Size = New System.Drawing.Size(41, 22)
        Me.DAT_IFOUT.TabIndex = 29
        Me.DAT_IFOUT.Text = " "
        Me.TT.SetToolTip(Me.DAT_IFOUT, "Type A Value Or Click '?' To Display A Selection Screen")
        Me.DAT_IFOUT.Visible = False
        '
        'CMD_IFIN
        '
        Me.CMD_IFIN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_IFIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_IFIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_IFIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_IFIN.Location = New System.Drawing.Point(652, 140)
        Me.CMD_IFIN.Name = "CMD_IFIN"
        Me.CMD_IFIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_IFIN.Size = New System.Drawing.Size(13, 20)
        Me.CMD_IFIN.TabIndex = 22
        Me.CMD_IFIN.Text = "?"
        Me.TT.SetToolTip(Me.CMD_IFIN, "Click To Display A Selection Screen")
        Me.CMD_IFIN.UseVisualStyleBackColor = False
        Me.CMD_IFIN.Visible = False
        '
        'DAT_IFIN
        '
        Me.DAT_IFIN.AcceptsReturn = True
        Me.DAT_IFIN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_IFIN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_IFIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_IFIN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_IFIN.Location = New System.Drawing.Point(668, 140)
        Me.DAT_IFIN.MaxLength = 0
        Me.DAT_IFIN.Multiline = True
        Me.DAT_IFIN.Name = "DAT_IFIN"
        Me.DAT_IFIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_IFIN.Size = New System.Drawing.Size(41, 22)
        Me.DAT_IFIN.TabIndex = 23
        Me.DAT_IFIN.Text = " "
        Me.TT.SetToolTip(Me.DAT_IFIN, "Type A Value Or Click '?' To Display A Selection Screen")
        Me.DAT_IFIN.Visible = False
        '
        'DAT_HOOP
        '
        Me.DAT_HOOP.AcceptsReturn = True
        Me.DAT_HOOP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_HOOP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_HOOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_HOOP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_HOOP.Location = New System.Drawing.Point(304, 20)
        Me.DAT_HOOP.MaxLength = 0
        Me.DAT_HOOP.Multiline = True
        Me.DAT_HOOP.Name = "DAT_HOOP"
        Me.DAT_HOOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_HOOP.Size = New System.Drawing.Size(93, 22)
        Me.DAT_HOOP.TabIndex = 2
        Me.DAT_HOOP.Text = " "
        Me.TT.SetToolTip(Me.DAT_HOOP, "Type A Value Or Click '?' To Display A Calculation Screen")
        '
        'DAT_TORSION
        '
        Me.DAT_TORSION.AcceptsReturn = True
        Me.DAT_TORSION.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TORSION.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TORSION.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TORSION.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TORSION.Location = New System.Drawing.Point(304, 188)
        Me.DAT_TORSION.MaxLength = 0
        Me.DAT_TORSION.Multiline = True
        Me.DAT_TORSION.Name = "DAT_TORSION"
        Me.DAT_TORSION.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TORSION.Size = New System.Drawing.Size(93, 22)
        Me.DAT_TORSION.TabIndex = 31
        Me.DAT_TORSION.Text = " "
        Me.TT.SetToolTip(Me.DAT_TORSION, "Type A Value")
        '
        'DAT_INPLANE
        '
        Me.DAT_INPLANE.AcceptsReturn = True
        Me.DAT_INPLANE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_INPLANE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_INPLANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_INPLANE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_INPLANE.Location = New System.Drawing.Point(304, 140)
        Me.DAT_INPLANE.MaxLength = 0
        Me.DAT_INPLANE.Multiline = True
        Me.DAT_INPLANE.Name = "DAT_INPLANE"
        Me.DAT_INPLANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_INPLANE.Size = New System.Drawing.Size(93, 22)
        Me.DAT_INPLANE.TabIndex = 19
        Me.DAT_INPLANE.Text = " "
        Me.TT.SetToolTip(Me.DAT_INPLANE, "Type A Value")
        Me.DAT_INPLANE.Visible = False
        '
        'CMD_THERMAL
        '
        Me.CMD_THERMAL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_THERMAL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_THERMAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_THERMAL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_THERMAL.Location = New System.Drawing.Point(288, 116)
        Me.CMD_THERMAL.Name = "CMD_THERMAL"
        Me.CMD_THERMAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_THERMAL.Size = New System.Drawing.Size(13, 20)
        Me.CMD_THERMAL.TabIndex = 15
        Me.CMD_THERMAL.Text = "?"
        Me.TT.SetToolTip(Me.CMD_THERMAL, "Click To Display A Calculation Screen")
        Me.CMD_THERMAL.UseVisualStyleBackColor = False
        '
        'DAT_THERM
        '
        Me.DAT_THERM.AcceptsReturn = True
        Me.DAT_THERM.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_THERM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_THERM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_THERM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_THERM.Location = New System.Drawing.Point(304, 116)
        Me.DAT_THERM.MaxLength = 0
        Me.DAT_THERM.Multiline = True
        Me.DAT_THERM.Name = "DAT_THERM"
        Me.DAT_THERM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_THERM.Size = New System.Drawing.Size(93, 22)
        Me.DAT_THERM.TabIndex = 16
        Me.DAT_THERM.Text = " "
        Me.TT.SetToolTip(Me.DAT_THERM, "Type A Value  Or Click '?' To Display A Calculation Screen")
        '
        'CMD_BEND
        '
        Me.CMD_BEND.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BEND.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BEND.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BEND.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BEND.Location = New System.Drawing.Point(288, 68)
        Me.CMD_BEND.Name = "CMD_BEND"
        Me.CMD_BEND.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BEND.Size = New System.Drawing.Size(13, 20)
        Me.CMD_BEND.TabIndex = 8
        Me.CMD_BEND.Text = "?"
        Me.TT.SetToolTip(Me.CMD_BEND, "Click To Display A Calculation Screen")
        Me.CMD_BEND.UseVisualStyleBackColor = False
        '
        'DAT_OUTPLANE
        '
        Me.DAT_OUTPLANE.AcceptsReturn = True
        Me.DAT_OUTPLANE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_OUTPLANE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_OUTPLANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_OUTPLANE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_OUTPLANE.Location = New System.Drawing.Point(304, 164)
        Me.DAT_OUTPLANE.MaxLength = 0
        Me.DAT_OUTPLANE.Multiline = True
        Me.DAT_OUTPLANE.Name = "DAT_OUTPLANE"
        Me.DAT_OUTPLANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OUTPLANE.Size = New System.Drawing.Size(93, 22)
        Me.DAT_OUTPLANE.TabIndex = 25
        Me.DAT_OUTPLANE.Text = " "
        Me.TT.SetToolTip(Me.DAT_OUTPLANE, "Type A Value")
        '
        'DAT_AXIAL
        '
        Me.DAT_AXIAL.AcceptsReturn = True
        Me.DAT_AXIAL.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_AXIAL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_AXIAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_AXIAL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_AXIAL.Location = New System.Drawing.Point(304, 92)
        Me.DAT_AXIAL.MaxLength = 0
        Me.DAT_AXIAL.Multiline = True
        Me.DAT_AXIAL.Name = "DAT_AXIAL"
        Me.DAT_AXIAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_AXIAL.Size = New System.Drawing.Size(93, 22)
        Me.DAT_AXIAL.TabIndex = 12
        Me.DAT_AXIAL.Text = " "
        Me.TT.SetToolTip(Me.DAT_AXIAL, "Type A Value")
        '
        'DAT_BEND
        '
        Me.DAT_BEND.AcceptsReturn = True
        Me.DAT_BEND.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_BEND.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_BEND.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_BEND.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_BEND.Location = New System.Drawing.Point(304, 68)
        Me.DAT_BEND.MaxLength = 0
        Me.DAT_BEND.Multiline = True
        Me.DAT_BEND.Name = "DAT_BEND"
        Me.DAT_BEND.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_BEND.Size = New System.Drawing.Size(93, 22)
        Me.DAT_BEND.TabIndex = 9
        Me.DAT_BEND.Text = " "
        Me.TT.SetToolTip(Me.DAT_BEND, "Type A Value  Or Click '?' To Display A Calculation Screen")
        '
        'CMD_HOOP
        '
        Me.CMD_HOOP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HOOP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HOOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HOOP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HOOP.Location = New System.Drawing.Point(289, 20)
        Me.CMD_HOOP.Name = "CMD_HOOP"
        Me.CMD_HOOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HOOP.Size = New System.Drawing.Size(13, 20)
        Me.CMD_HOOP.TabIndex = 1
        Me.CMD_HOOP.Text = "?"
        Me.TT.SetToolTip(Me.CMD_HOOP, "Click To Display A Calculation Screen")
        Me.CMD_HOOP.UseVisualStyleBackColor = False
        '
        'DAT_PI
        '
        Me.DAT_PI.AcceptsReturn = True
        Me.DAT_PI.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PI.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PI.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PI.Location = New System.Drawing.Point(304, 44)
        Me.DAT_PI.MaxLength = 0
        Me.DAT_PI.Multiline = True
        Me.DAT_PI.Name = "DAT_PI"
        Me.DAT_PI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PI.Size = New System.Drawing.Size(93, 22)
        Me.DAT_PI.TabIndex = 5
        Me.DAT_PI.Text = " "
        Me.TT.SetToolTip(Me.DAT_PI, "Type A Value")
        '
        'UNIT_LST_SUS
        '
        Me.UNIT_LST_SUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_SUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_SUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_SUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_SUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_SUS.Location = New System.Drawing.Point(400, 20)
        Me.UNIT_LST_SUS.Name = "UNIT_LST_SUS"
        Me.UNIT_LST_SUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_SUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_SUS.TabIndex = 3
        Me.TT.SetToolTip(Me.UNIT_LST_SUS, "Dimensional Units - Select A Unit From The List")
        '
        'CALC_LBL_PI
        '
        Me.CALC_LBL_PI.AutoSize = True
        Me.CALC_LBL_PI.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_PI.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_PI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_PI.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_PI.Location = New System.Drawing.Point(16, 48)
        Me.CALC_LBL_PI.Name = "CALC_LBL_PI"
        Me.CALC_LBL_PI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_PI.Size = New System.Drawing.Size(223, 14)
        Me.CALC_LBL_PI.TabIndex = 4
        Me.CALC_LBL_PI.Tag = "1"
        Me.CALC_LBL_PI.Text = "Longitudinal Stress Due To Internal Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_PI, "Click To Indicate As Calculated Item")
        '
        'CMD_NOTE
        '
        Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NOTE.Location = New System.Drawing.Point(554, 500)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(179, 25)
        Me.CMD_NOTE.TabIndex = 27
        Me.CMD_NOTE.Text = "No&tes"
        Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
        Me.CMD_NOTE.UseVisualStyleBackColor = False
        '
        'DAT_SMYS
        '
        Me.DAT_SMYS.AcceptsReturn = True
        Me.DAT_SMYS.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_SMYS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SMYS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SMYS.Location = New System.Drawing.Point(232, 20)
        Me.DAT_SMYS.MaxLength = 0
        Me.DAT_SMYS.Multiline = True
        Me.DAT_SMYS.Name = "DAT_SMYS"
        Me.DAT_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SMYS.Size = New System.Drawing.Size(93, 22)
        Me.DAT_SMYS.TabIndex = 2
        Me.DAT_SMYS.Text = " "
        Me.TT.SetToolTip(Me.DAT_SMYS, "Type A Value Or Click '?' To Display A Selection Screen")
        '
        'CMD_SMYS
        '
        Me.CMD_SMYS.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SMYS.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SMYS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SMYS.Location = New System.Drawing.Point(217, 20)
        Me.CMD_SMYS.Name = "CMD_SMYS"
        Me.CMD_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SMYS.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SMYS.TabIndex = 1
        Me.CMD_SMYS.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SMYS, "Click To Display A Selection Screen")
        Me.CMD_SMYS.UseVisualStyleBackColor = False
        '
        'UNIT_LST_SMYSUS
        '
        Me.UNIT_LST_SMYSUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_SMYSUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_SMYSUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_SMYSUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_SMYSUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_SMYSUS.Location = New System.Drawing.Point(328, 20)
        Me.UNIT_LST_SMYSUS.Name = "UNIT_LST_SMYSUS"
        Me.UNIT_LST_SMYSUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_SMYSUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_SMYSUS.Sorted = True
        Me.UNIT_LST_SMYSUS.TabIndex = 3
        Me.TT.SetToolTip(Me.UNIT_LST_SMYSUS, "Dimensional Units - Select A Unit From The List")
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(154, 528)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(142, 25)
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(592, 528)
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(300, 528)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(142, 25)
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(446, 528)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(142, 25)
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
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 500)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(178, 25)
        Me.CMD_CALC.TabIndex = 24
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        '
        'FRM_COND
        '
        Me.FRM_COND.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_COND.Controls.Add(Me.LST_DUR)
        Me.FRM_COND.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_COND.Controls.Add(Me.DAT_TOP)
        Me.FRM_COND.Controls.Add(Me.LBL_DUR)
        Me.FRM_COND.Controls.Add(Me.LBL_TOP)
        Me.FRM_COND.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_COND.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_COND.Location = New System.Drawing.Point(8, 292)
        Me.FRM_COND.Name = "FRM_COND"
        Me.FRM_COND.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_COND.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_COND.Size = New System.Drawing.Size(725, 57)
        Me.FRM_COND.TabIndex = 2
        Me.FRM_COND.TabStop = False
        Me.FRM_COND.Text = "Conditions..."
        '
        'LBL_DUR
        '
        Me.LBL_DUR.AutoSize = True
        Me.LBL_DUR.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DUR.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DUR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DUR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_DUR.Location = New System.Drawing.Point(428, 24)
        Me.LBL_DUR.Name = "LBL_DUR"
        Me.LBL_DUR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DUR.Size = New System.Drawing.Size(77, 14)
        Me.LBL_DUR.TabIndex = 3
        Me.LBL_DUR.Text = "Load Duration:"
        '
        'LBL_TOP
        '
        Me.LBL_TOP.AutoSize = True
        Me.LBL_TOP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TOP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TOP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_TOP.Location = New System.Drawing.Point(16, 24)
        Me.LBL_TOP.Name = "LBL_TOP"
        Me.LBL_TOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TOP.Size = New System.Drawing.Size(120, 14)
        Me.LBL_TOP.TabIndex = 0
        Me.LBL_TOP.Text = "Operating Temperature:"
        '
        'FRM_CALC
        '
        Me.FRM_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_CALC.Controls.Add(Me.DAT_CALLOW)
        Me.FRM_CALC.Controls.Add(Me.DAT_LALLOW)
        Me.FRM_CALC.Controls.Add(Me.DAT_COMB)
        Me.FRM_CALC.Controls.Add(Me.DAT_LONG)
        Me.FRM_CALC.Controls.Add(Me.LBL_CALLOW)
        Me.FRM_CALC.Controls.Add(Me.UNITS_S_CA)
        Me.FRM_CALC.Controls.Add(Me.LBL_COMB)
        Me.FRM_CALC.Controls.Add(Me.UNITS_S_LA)
        Me.FRM_CALC.Controls.Add(Me.LBL_LALLOW)
        Me.FRM_CALC.Controls.Add(Me.UNITS_S_CT)
        Me.FRM_CALC.Controls.Add(Me.LBL_LONG)
        Me.FRM_CALC.Controls.Add(Me.UNITS_S_LT)
        Me.FRM_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_CALC.Location = New System.Drawing.Point(8, 412)
        Me.FRM_CALC.Name = "FRM_CALC"
        Me.FRM_CALC.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_CALC.Size = New System.Drawing.Size(725, 81)
        Me.FRM_CALC.TabIndex = 4
        Me.FRM_CALC.TabStop = False
        Me.FRM_CALC.Text = "Calculated Values..."
        '
        'LBL_CALLOW
        '
        Me.LBL_CALLOW.AutoSize = True
        Me.LBL_CALLOW.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALLOW.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALLOW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALLOW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_CALLOW.Location = New System.Drawing.Point(428, 48)
        Me.LBL_CALLOW.Name = "LBL_CALLOW"
        Me.LBL_CALLOW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALLOW.Size = New System.Drawing.Size(93, 14)
        Me.LBL_CALLOW.TabIndex = 9
        Me.LBL_CALLOW.Text = "Allowable Stress:"
        '
        'UNITS_S_CA
        '
        Me.UNITS_S_CA.AutoSize = True
        Me.UNITS_S_CA.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_S_CA.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_S_CA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_S_CA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_S_CA.Location = New System.Drawing.Point(632, 48)
        Me.UNITS_S_CA.Name = "UNITS_S_CA"
        Me.UNITS_S_CA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_S_CA.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_S_CA.TabIndex = 11
        Me.UNITS_S_CA.Text = "Units"
        '
        'LBL_COMB
        '
        Me.LBL_COMB.AutoSize = True
        Me.LBL_COMB.BackColor = System.Drawing.Color.Transparent
        Me.LBL_COMB.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_COMB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COMB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_COMB.Location = New System.Drawing.Point(16, 48)
        Me.LBL_COMB.Name = "LBL_COMB"
        Me.LBL_COMB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_COMB.Size = New System.Drawing.Size(117, 14)
        Me.LBL_COMB.TabIndex = 3
        Me.LBL_COMB.Text = "Total Combined Stress:"
        '
        'UNITS_S_LA
        '
        Me.UNITS_S_LA.AutoSize = True
        Me.UNITS_S_LA.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_S_LA.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_S_LA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_S_LA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_S_LA.Location = New System.Drawing.Point(632, 24)
        Me.UNITS_S_LA.Name = "UNITS_S_LA"
        Me.UNITS_S_LA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_S_LA.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_S_LA.TabIndex = 8
        Me.UNITS_S_LA.Text = "Units"
        '
        'LBL_LALLOW
        '
        Me.LBL_LALLOW.AutoSize = True
        Me.LBL_LALLOW.BackColor = System.Drawing.Color.Transparent
        Me.LBL_LALLOW.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LALLOW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_LALLOW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_LALLOW.Location = New System.Drawing.Point(428, 24)
        Me.LBL_LALLOW.Name = "LBL_LALLOW"
        Me.LBL_LALLOW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LALLOW.Size = New System.Drawing.Size(93, 14)
        Me.LBL_LALLOW.TabIndex = 6
        Me.LBL_LALLOW.Text = "Allowable Stress:"
        '
        'UNITS_S_CT
        '
        Me.UNITS_S_CT.AutoSize = True
        Me.UNITS_S_CT.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_S_CT.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_S_CT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_S_CT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_S_CT.Location = New System.Drawing.Point(332, 48)
        Me.UNITS_S_CT.Name = "UNITS_S_CT"
        Me.UNITS_S_CT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_S_CT.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_S_CT.TabIndex = 5
        Me.UNITS_S_CT.Text = "Units"
        '
        'LBL_LONG
        '
        Me.LBL_LONG.AutoSize = True
        Me.LBL_LONG.BackColor = System.Drawing.Color.Transparent
        Me.LBL_LONG.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LONG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_LONG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_LONG.Location = New System.Drawing.Point(16, 24)
        Me.LBL_LONG.Name = "LBL_LONG"
        Me.LBL_LONG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LONG.Size = New System.Drawing.Size(127, 14)
        Me.LBL_LONG.TabIndex = 0
        Me.LBL_LONG.Text = "Total Longitudinal Stress:"
        '
        'UNITS_S_LT
        '
        Me.UNITS_S_LT.AutoSize = True
        Me.UNITS_S_LT.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_S_LT.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_S_LT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_S_LT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_S_LT.Location = New System.Drawing.Point(332, 24)
        Me.UNITS_S_LT.Name = "UNITS_S_LT"
        Me.UNITS_S_LT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_S_LT.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_S_LT.TabIndex = 2
        Me.UNITS_S_LT.Text = "Units"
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
        Me.FRM_METHOD.Size = New System.Drawing.Size(725, 57)
        Me.FRM_METHOD.TabIndex = 0
        Me.FRM_METHOD.TabStop = False
        Me.FRM_METHOD.Text = "Calculation Method..."
        '
        'FRM_STRESS
        '
        Me.FRM_STRESS.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_STRESS.Controls.Add(Me.UNIT_LST_MUS)
        Me.FRM_STRESS.Controls.Add(Me.CMD_IFOUT)
        Me.FRM_STRESS.Controls.Add(Me.DAT_IFOUT)
        Me.FRM_STRESS.Controls.Add(Me.CMD_IFIN)
        Me.FRM_STRESS.Controls.Add(Me.DAT_IFIN)
        Me.FRM_STRESS.Controls.Add(Me.DAT_HOOP)
        Me.FRM_STRESS.Controls.Add(Me.DAT_TORSION)
        Me.FRM_STRESS.Controls.Add(Me.DAT_INPLANE)
        Me.FRM_STRESS.Controls.Add(Me.CMD_THERMAL)
        Me.FRM_STRESS.Controls.Add(Me.DAT_THERM)
        Me.FRM_STRESS.Controls.Add(Me.CMD_BEND)
        Me.FRM_STRESS.Controls.Add(Me.DAT_OUTPLANE)
        Me.FRM_STRESS.Controls.Add(Me.DAT_AXIAL)
        Me.FRM_STRESS.Controls.Add(Me.DAT_BEND)
        Me.FRM_STRESS.Controls.Add(Me.CMD_HOOP)
        Me.FRM_STRESS.Controls.Add(Me.DAT_PI)
        Me.FRM_STRESS.Controls.Add(Me.UNIT_LST_SUS)
        Me.FRM_STRESS.Controls.Add(Me.LBL_IFOUT)
        Me.FRM_STRESS.Controls.Add(Me.LBL_IFIN)
        Me.FRM_STRESS.Controls.Add(Me.LBL_TORSION)
        Me.FRM_STRESS.Controls.Add(Me.UNITS_M2)
        Me.FRM_STRESS.Controls.Add(Me.LBL_INPLANE)
        Me.FRM_STRESS.Controls.Add(Me.LBL_THERM)
        Me.FRM_STRESS.Controls.Add(Me.UNITS_S_T)
        Me.FRM_STRESS.Controls.Add(Me.LBL_OUTPLANE)
        Me.FRM_STRESS.Controls.Add(Me.UNITS_M1)
        Me.FRM_STRESS.Controls.Add(Me.LBL_AXIAL)
        Me.FRM_STRESS.Controls.Add(Me.UNITS_S_A)
        Me.FRM_STRESS.Controls.Add(Me.LBL_BEND)
        Me.FRM_STRESS.Controls.Add(Me.UNITS_S_B)
        Me.FRM_STRESS.Controls.Add(Me.UNITS_S_P)
        Me.FRM_STRESS.Controls.Add(Me.CALC_LBL_PI)
        Me.FRM_STRESS.Controls.Add(Me.LBL_HOOP)
        Me.FRM_STRESS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_STRESS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_STRESS.Location = New System.Drawing.Point(8, 64)
        Me.FRM_STRESS.Name = "FRM_STRESS"
        Me.FRM_STRESS.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_STRESS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_STRESS.Size = New System.Drawing.Size(725, 225)
        Me.FRM_STRESS.TabIndex = 1
        Me.FRM_STRESS.TabStop = False
        Me.FRM_STRESS.Text = "Stress Values..."
        '
        'LBL_IFOUT
        '
        Me.LBL_IFOUT.AutoSize = True
        Me.LBL_IFOUT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_IFOUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_IFOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_IFOUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_IFOUT.Location = New System.Drawing.Point(520, 168)
        Me.LBL_IFOUT.Name = "LBL_IFOUT"
        Me.LBL_IFOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_IFOUT.Size = New System.Drawing.Size(110, 14)
        Me.LBL_IFOUT.TabIndex = 27
        Me.LBL_IFOUT.Text = "Intensification Factor:"
        Me.LBL_IFOUT.Visible = False
        '
        'LBL_IFIN
        '
        Me.LBL_IFIN.AutoSize = True
        Me.LBL_IFIN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_IFIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_IFIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_IFIN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_IFIN.Location = New System.Drawing.Point(520, 144)
        Me.LBL_IFIN.Name = "LBL_IFIN"
        Me.LBL_IFIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_IFIN.Size = New System.Drawing.Size(110, 14)
        Me.LBL_IFIN.TabIndex = 21
        Me.LBL_IFIN.Text = "Intensification Factor:"
        Me.LBL_IFIN.Visible = False
        '
        'LBL_TORSION
        '
        Me.LBL_TORSION.AutoSize = True
        Me.LBL_TORSION.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TORSION.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TORSION.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TORSION.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_TORSION.Location = New System.Drawing.Point(16, 192)
        Me.LBL_TORSION.Name = "LBL_TORSION"
        Me.LBL_TORSION.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TORSION.Size = New System.Drawing.Size(93, 14)
        Me.LBL_TORSION.TabIndex = 30
        Me.LBL_TORSION.Text = "Torsional Moment:"
        '
        'UNITS_M2
        '
        Me.UNITS_M2.AutoSize = True
        Me.UNITS_M2.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_M2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_M2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_M2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_M2.Location = New System.Drawing.Point(404, 192)
        Me.UNITS_M2.Name = "UNITS_M2"
        Me.UNITS_M2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_M2.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_M2.TabIndex = 32
        Me.UNITS_M2.Text = "Units"
        '
        'LBL_INPLANE
        '
        Me.LBL_INPLANE.AutoSize = True
        Me.LBL_INPLANE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_INPLANE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_INPLANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_INPLANE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_INPLANE.Location = New System.Drawing.Point(16, 144)
        Me.LBL_INPLANE.Name = "LBL_INPLANE"
        Me.LBL_INPLANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_INPLANE.Size = New System.Drawing.Size(129, 14)
        Me.LBL_INPLANE.TabIndex = 18
        Me.LBL_INPLANE.Text = "In Plane Bending Moment:"
        Me.LBL_INPLANE.Visible = False
        '
        'LBL_THERM
        '
        Me.LBL_THERM.AutoSize = True
        Me.LBL_THERM.BackColor = System.Drawing.Color.Transparent
        Me.LBL_THERM.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_THERM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_THERM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_THERM.Location = New System.Drawing.Point(16, 120)
        Me.LBL_THERM.Name = "LBL_THERM"
        Me.LBL_THERM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_THERM.Size = New System.Drawing.Size(219, 14)
        Me.LBL_THERM.TabIndex = 14
        Me.LBL_THERM.Text = "Longitudinal Stress Due To Thermal Change:"
        '
        'UNITS_S_T
        '
        Me.UNITS_S_T.AutoSize = True
        Me.UNITS_S_T.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_S_T.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_S_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_S_T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_S_T.Location = New System.Drawing.Point(404, 120)
        Me.UNITS_S_T.Name = "UNITS_S_T"
        Me.UNITS_S_T.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_S_T.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_S_T.TabIndex = 17
        Me.UNITS_S_T.Text = "Units"
        '
        'LBL_OUTPLANE
        '
        Me.LBL_OUTPLANE.AutoSize = True
        Me.LBL_OUTPLANE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OUTPLANE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OUTPLANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OUTPLANE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_OUTPLANE.Location = New System.Drawing.Point(16, 168)
        Me.LBL_OUTPLANE.Name = "LBL_OUTPLANE"
        Me.LBL_OUTPLANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OUTPLANE.Size = New System.Drawing.Size(153, 14)
        Me.LBL_OUTPLANE.TabIndex = 24
        Me.LBL_OUTPLANE.Text = "Out Of Plane Bending Moment:"
        '
        'UNITS_M1
        '
        Me.UNITS_M1.AutoSize = True
        Me.UNITS_M1.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_M1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_M1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_M1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_M1.Location = New System.Drawing.Point(404, 168)
        Me.UNITS_M1.Name = "UNITS_M1"
        Me.UNITS_M1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_M1.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_M1.TabIndex = 26
        Me.UNITS_M1.Text = "Units"
        '
        'LBL_AXIAL
        '
        Me.LBL_AXIAL.AutoSize = True
        Me.LBL_AXIAL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_AXIAL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_AXIAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_AXIAL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_AXIAL.Location = New System.Drawing.Point(16, 96)
        Me.LBL_AXIAL.Name = "LBL_AXIAL"
        Me.LBL_AXIAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_AXIAL.Size = New System.Drawing.Size(195, 14)
        Me.LBL_AXIAL.TabIndex = 11
        Me.LBL_AXIAL.Text = "Radial Stress Due To Internal Pressure:"
        '
        'UNITS_S_A
        '
        Me.UNITS_S_A.AutoSize = True
        Me.UNITS_S_A.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_S_A.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_S_A.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_S_A.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_S_A.Location = New System.Drawing.Point(404, 96)
        Me.UNITS_S_A.Name = "UNITS_S_A"
        Me.UNITS_S_A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_S_A.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_S_A.TabIndex = 13
        Me.UNITS_S_A.Text = "Units"
        '
        'LBL_BEND
        '
        Me.LBL_BEND.AutoSize = True
        Me.LBL_BEND.BackColor = System.Drawing.Color.Transparent
        Me.LBL_BEND.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_BEND.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_BEND.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_BEND.Location = New System.Drawing.Point(16, 72)
        Me.LBL_BEND.Name = "LBL_BEND"
        Me.LBL_BEND.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_BEND.Size = New System.Drawing.Size(180, 14)
        Me.LBL_BEND.TabIndex = 7
        Me.LBL_BEND.Text = "Longitudinal Stress Due To Bending:"
        '
        'UNITS_S_B
        '
        Me.UNITS_S_B.AutoSize = True
        Me.UNITS_S_B.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_S_B.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_S_B.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_S_B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_S_B.Location = New System.Drawing.Point(404, 72)
        Me.UNITS_S_B.Name = "UNITS_S_B"
        Me.UNITS_S_B.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_S_B.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_S_B.TabIndex = 10
        Me.UNITS_S_B.Text = "Units"
        '
        'UNITS_S_P
        '
        Me.UNITS_S_P.AutoSize = True
        Me.UNITS_S_P.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_S_P.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_S_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_S_P.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_S_P.Location = New System.Drawing.Point(404, 48)
        Me.UNITS_S_P.Name = "UNITS_S_P"
        Me.UNITS_S_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_S_P.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_S_P.TabIndex = 6
        Me.UNITS_S_P.Text = "Units"
        '
        'LBL_HOOP
        '
        Me.LBL_HOOP.AutoSize = True
        Me.LBL_HOOP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_HOOP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_HOOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_HOOP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_HOOP.Location = New System.Drawing.Point(16, 24)
        Me.LBL_HOOP.Name = "LBL_HOOP"
        Me.LBL_HOOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_HOOP.Size = New System.Drawing.Size(70, 14)
        Me.LBL_HOOP.TabIndex = 0
        Me.LBL_HOOP.Text = "Hoop Stress:"
        '
        'FRM_STRENGTH
        '
        Me.FRM_STRENGTH.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_STRENGTH.Controls.Add(Me.DAT_SMYS)
        Me.FRM_STRENGTH.Controls.Add(Me.CMD_SMYS)
        Me.FRM_STRENGTH.Controls.Add(Me.UNIT_LST_SMYSUS)
        Me.FRM_STRENGTH.Controls.Add(Me.LBL_SMYS)
        Me.FRM_STRENGTH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_STRENGTH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_STRENGTH.Location = New System.Drawing.Point(8, 352)
        Me.FRM_STRENGTH.Name = "FRM_STRENGTH"
        Me.FRM_STRENGTH.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_STRENGTH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_STRENGTH.Size = New System.Drawing.Size(725, 57)
        Me.FRM_STRENGTH.TabIndex = 3
        Me.FRM_STRENGTH.TabStop = False
        Me.FRM_STRENGTH.Text = "Pipe Strength..."
        '
        'LBL_SMYS
        '
        Me.LBL_SMYS.AutoSize = True
        Me.LBL_SMYS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SMYS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SMYS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_SMYS.Location = New System.Drawing.Point(16, 24)
        Me.LBL_SMYS.Name = "LBL_SMYS"
        Me.LBL_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SMYS.Size = New System.Drawing.Size(169, 14)
        Me.LBL_SMYS.TabIndex = 0
        Me.LBL_SMYS.Text = "Specified Minimum Yield Strength:"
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
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(708, 528)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 34
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'CalcTotalStress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(741, 572)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.FRM_COND)
        Me.Controls.Add(Me.FRM_CALC)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.FRM_METHOD)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.FRM_STRESS)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.FRM_STRENGTH)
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
        Me.Name = "CalcTotalStress"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Total Pipe Stress..."
        Me.FRM_COND.ResumeLayout(False)
        Me.FRM_COND.PerformLayout()
        Me.FRM_CALC.ResumeLayout(False)
        Me.FRM_CALC.PerformLayout()
        Me.FRM_METHOD.ResumeLayout(False)
        Me.FRM_STRESS.ResumeLayout(False)
        Me.FRM_STRESS.PerformLayout()
        Me.FRM_STRENGTH.ResumeLayout(False)
        Me.FRM_STRENGTH.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
