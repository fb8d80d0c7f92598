Partial Class CalcRelief
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcRelief))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
        Me.DAT_Q = New System.Windows.Forms.TextBox()
        Me.DAT_POUT = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_QUS = New System.Windows.Forms.ComboBox()
        Me.DAT_Z = New System.Windows.Forms.TextBox()
        Me.DAT_TIN = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox()
        Me.DAT_PIN = New System.Windows.Forms.TextBox()
        Me.CALC_LBL_PI = New System.Windows.Forms.Label()
        Me.CALC_LBL_Q = New System.Windows.Forms.Label()
        Me.CALC_LBL_PO = New System.Windows.Forms.Label()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_BASE = New System.Windows.Forms.Button()
        Me.DAT_TOUT = New System.Windows.Forms.TextBox()
        Me.DAT_MODE = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_VELUS = New System.Windows.Forms.ComboBox()
        Me.DAT_RATIO = New System.Windows.Forms.TextBox()
        Me.DAT_DP = New System.Windows.Forms.TextBox()
        Me.DAT_VEL = New System.Windows.Forms.TextBox()
        Me.CMD_INFO = New System.Windows.Forms.Button()
        Me.CMD_SEL_RV = New System.Windows.Forms.Button()
        Me.UNIT_LST_AUS = New System.Windows.Forms.ComboBox()
        Me.DAT_CGCALC = New System.Windows.Forms.TextBox()
        Me.DAT_CGRATE = New System.Windows.Forms.TextBox()
        Me.LST_ST = New System.Windows.Forms.ComboBox()
        Me.CALC_LBL_CG = New System.Windows.Forms.Label()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.DAT_SETP = New System.Windows.Forms.TextBox()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_CALC_TABLE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LN_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LN_2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.FRM_OP = New System.Windows.Forms.GroupBox()
        Me.UNITS_SETP = New System.Windows.Forms.Label()
        Me.LBL_SETP = New System.Windows.Forms.Label()
        Me.UNITS_P = New System.Windows.Forms.Label()
        Me.LBL_Z = New System.Windows.Forms.Label()
        Me.LBL_TIN = New System.Windows.Forms.Label()
        Me.FRM_CALC = New System.Windows.Forms.GroupBox()
        Me.LBL_TOUT = New System.Windows.Forms.Label()
        Me.LBL_MODE = New System.Windows.Forms.Label()
        Me.LBL_RATIO = New System.Windows.Forms.Label()
        Me.LBL_VEL = New System.Windows.Forms.Label()
        Me.LBL_DP = New System.Windows.Forms.Label()
        Me.FRM_VALVE = New System.Windows.Forms.GroupBox()
        Me.UNITS_AREA = New System.Windows.Forms.Label()
        Me.LBL_ST = New System.Windows.Forms.Label()
        Me.LBL_CGRATE = New System.Windows.Forms.Label()
        Me.CON_MEN.SuspendLayout()
        Me.FRM_OP.SuspendLayout()
        Me.FRM_CALC.SuspendLayout()
        Me.FRM_VALVE.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(374, 328)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(118, 25)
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 356)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(118, 25)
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
        Me.CMD_CLEAR.Location = New System.Drawing.Point(252, 328)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(118, 25)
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
        Me.CMD_NOTE.Location = New System.Drawing.Point(496, 328)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(117, 25)
        Me.CMD_NOTE.TabIndex = 7
        Me.CMD_NOTE.Text = "No&tes"
        Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
        Me.CMD_NOTE.UseVisualStyleBackColor = False
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(196, 43)
        Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
        Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS.Sorted = True
        Me.UNIT_LST_PUS.TabIndex = 5
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_Q
        '
        Me.DAT_Q.AcceptsReturn = True
        Me.DAT_Q.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Q.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q.Location = New System.Drawing.Point(112, 20)
        Me.DAT_Q.MaxLength = 0
        Me.DAT_Q.Multiline = True
        Me.DAT_Q.Name = "DAT_Q"
        Me.DAT_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q.Size = New System.Drawing.Size(81, 22)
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
        Me.DAT_POUT.Location = New System.Drawing.Point(112, 68)
        Me.DAT_POUT.MaxLength = 0
        Me.DAT_POUT.Multiline = True
        Me.DAT_POUT.Name = "DAT_POUT"
        Me.DAT_POUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_POUT.Size = New System.Drawing.Size(81, 22)
        Me.DAT_POUT.TabIndex = 7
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
        Me.DAT_Z.Location = New System.Drawing.Point(424, 44)
        Me.DAT_Z.MaxLength = 0
        Me.DAT_Z.Multiline = True
        Me.DAT_Z.Name = "DAT_Z"
        Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z.Size = New System.Drawing.Size(73, 22)
        Me.DAT_Z.TabIndex = 13
        Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
        '
        'DAT_TIN
        '
        Me.DAT_TIN.AcceptsReturn = True
        Me.DAT_TIN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TIN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TIN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TIN.Location = New System.Drawing.Point(424, 20)
        Me.DAT_TIN.MaxLength = 0
        Me.DAT_TIN.Multiline = True
        Me.DAT_TIN.Name = "DAT_TIN"
        Me.DAT_TIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TIN.Size = New System.Drawing.Size(73, 22)
        Me.DAT_TIN.TabIndex = 10
        Me.TT.SetToolTip(Me.DAT_TIN, "Type A Value")
        '
        'UNIT_LST_ZUS
        '
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(500, 44)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_ZUS.TabIndex = 14
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_TUS
        '
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(500, 20)
        Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
        Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_TUS.TabIndex = 11
        Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_PIN
        '
        Me.DAT_PIN.AcceptsReturn = True
        Me.DAT_PIN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PIN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PIN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PIN.Location = New System.Drawing.Point(112, 44)
        Me.DAT_PIN.MaxLength = 0
        Me.DAT_PIN.Multiline = True
        Me.DAT_PIN.Name = "DAT_PIN"
        Me.DAT_PIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PIN.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PIN.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_PIN, "Type A Value")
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
        Me.CALC_LBL_PI.Size = New System.Drawing.Size(76, 14)
        Me.CALC_LBL_PI.TabIndex = 3
        Me.CALC_LBL_PI.Tag = "2"
        Me.CALC_LBL_PI.Text = "Inlet Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_PI, "Click To Indicate As Calculated Item")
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
        Me.CALC_LBL_Q.Tag = "1"
        Me.CALC_LBL_Q.Text = "Flow Rate:"
        Me.TT.SetToolTip(Me.CALC_LBL_Q, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_PO
        '
        Me.CALC_LBL_PO.AutoSize = True
        Me.CALC_LBL_PO.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_PO.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_PO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_PO.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_PO.Location = New System.Drawing.Point(16, 72)
        Me.CALC_LBL_PO.Name = "CALC_LBL_PO"
        Me.CALC_LBL_PO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_PO.Size = New System.Drawing.Size(85, 14)
        Me.CALC_LBL_PO.TabIndex = 6
        Me.CALC_LBL_PO.Tag = "3"
        Me.CALC_LBL_PO.Text = "Outlet Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_PO, "Click To Indicate As Calculated Item")
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(130, 356)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(118, 25)
        Me.CMD_OPEN.TabIndex = 9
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
        Me.CMD_BASE.Location = New System.Drawing.Point(130, 328)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(118, 25)
        Me.CMD_BASE.TabIndex = 4
        Me.CMD_BASE.Text = "&Base Conditions"
        Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
        Me.CMD_BASE.UseVisualStyleBackColor = False
        '
        'DAT_TOUT
        '
        Me.DAT_TOUT.AcceptsReturn = True
        Me.DAT_TOUT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_TOUT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TOUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TOUT.Location = New System.Drawing.Point(140, 44)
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
        'DAT_MODE
        '
        Me.DAT_MODE.AcceptsReturn = True
        Me.DAT_MODE.BackColor = System.Drawing.Color.Yellow
        Me.DAT_MODE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MODE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MODE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MODE.Location = New System.Drawing.Point(424, 44)
        Me.DAT_MODE.MaxLength = 0
        Me.DAT_MODE.Multiline = True
        Me.DAT_MODE.Name = "DAT_MODE"
        Me.DAT_MODE.ReadOnly = True
        Me.DAT_MODE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MODE.Size = New System.Drawing.Size(165, 22)
        Me.DAT_MODE.TabIndex = 11
        Me.DAT_MODE.TabStop = False
        Me.TT.SetToolTip(Me.DAT_MODE, "Calculated Value")
        '
        'UNIT_LST_VELUS
        '
        Me.UNIT_LST_VELUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VELUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VELUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VELUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VELUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VELUS.Location = New System.Drawing.Point(500, 20)
        Me.UNIT_LST_VELUS.Name = "UNIT_LST_VELUS"
        Me.UNIT_LST_VELUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VELUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_VELUS.TabIndex = 9
        Me.TT.SetToolTip(Me.UNIT_LST_VELUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_RATIO
        '
        Me.DAT_RATIO.AcceptsReturn = True
        Me.DAT_RATIO.BackColor = System.Drawing.Color.Yellow
        Me.DAT_RATIO.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_RATIO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_RATIO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_RATIO.Location = New System.Drawing.Point(140, 68)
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
        Me.DAT_DP.Location = New System.Drawing.Point(140, 20)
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
        'DAT_VEL
        '
        Me.DAT_VEL.AcceptsReturn = True
        Me.DAT_VEL.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VEL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VEL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VEL.Location = New System.Drawing.Point(424, 20)
        Me.DAT_VEL.MaxLength = 0
        Me.DAT_VEL.Multiline = True
        Me.DAT_VEL.Name = "DAT_VEL"
        Me.DAT_VEL.ReadOnly = True
        Me.DAT_VEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VEL.Size = New System.Drawing.Size(73, 22)
        Me.DAT_VEL.TabIndex = 8
        Me.DAT_VEL.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VEL, "Calculated Value")
        '
        'CMD_INFO
        '
        Me.CMD_INFO.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INFO.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INFO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INFO.Location = New System.Drawing.Point(275, 20)
        Me.CMD_INFO.Name = "CMD_INFO"
        Me.CMD_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INFO.Size = New System.Drawing.Size(13, 20)
        Me.CMD_INFO.TabIndex = 4
        Me.CMD_INFO.Text = "i"
        Me.TT.SetToolTip(Me.CMD_INFO, "Click To Display The Device Data")
        Me.CMD_INFO.UseVisualStyleBackColor = False
        '
        'CMD_SEL_RV
        '
        Me.CMD_SEL_RV.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_RV.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_RV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_RV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_RV.Location = New System.Drawing.Point(85, 20)
        Me.CMD_SEL_RV.Name = "CMD_SEL_RV"
        Me.CMD_SEL_RV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_RV.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_RV.TabIndex = 2
        Me.CMD_SEL_RV.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_RV, "Click To Display A Selection Screen")
        Me.CMD_SEL_RV.UseVisualStyleBackColor = False
        '
        'UNIT_LST_AUS
        '
        Me.UNIT_LST_AUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_AUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_AUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_AUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_AUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_AUS.Location = New System.Drawing.Point(500, 20)
        Me.UNIT_LST_AUS.Name = "UNIT_LST_AUS"
        Me.UNIT_LST_AUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_AUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_AUS.TabIndex = 7
        Me.TT.SetToolTip(Me.UNIT_LST_AUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_CGCALC
        '
        Me.DAT_CGCALC.AcceptsReturn = True
        Me.DAT_CGCALC.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_CGCALC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CGCALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CGCALC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CGCALC.Location = New System.Drawing.Point(152, 68)
        Me.DAT_CGCALC.MaxLength = 0
        Me.DAT_CGCALC.Multiline = True
        Me.DAT_CGCALC.Name = "DAT_CGCALC"
        Me.DAT_CGCALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CGCALC.Size = New System.Drawing.Size(121, 22)
        Me.DAT_CGCALC.TabIndex = 9
        Me.TT.SetToolTip(Me.DAT_CGCALC, "Type A Value Or Select A Size/Type To Automatically Enter")
        '
        'DAT_CGRATE
        '
        Me.DAT_CGRATE.AcceptsReturn = True
        Me.DAT_CGRATE.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CGRATE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CGRATE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CGRATE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CGRATE.Location = New System.Drawing.Point(424, 20)
        Me.DAT_CGRATE.MaxLength = 0
        Me.DAT_CGRATE.Multiline = True
        Me.DAT_CGRATE.Name = "DAT_CGRATE"
        Me.DAT_CGRATE.ReadOnly = True
        Me.DAT_CGRATE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CGRATE.Size = New System.Drawing.Size(73, 22)
        Me.DAT_CGRATE.TabIndex = 6
        Me.DAT_CGRATE.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CGRATE, "Calculated Value")
        '
        'LST_ST
        '
        Me.LST_ST.BackColor = System.Drawing.SystemColors.Window
        Me.LST_ST.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_ST.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_ST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_ST.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_ST.Location = New System.Drawing.Point(100, 20)
        Me.LST_ST.Name = "LST_ST"
        Me.LST_ST.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_ST.Size = New System.Drawing.Size(174, 22)
        Me.LST_ST.TabIndex = 3
        Me.TT.SetToolTip(Me.LST_ST, "Select An Item From The List Or Click '?' To Display A Selection Screen")
        '
        'CALC_LBL_CG
        '
        Me.CALC_LBL_CG.AutoSize = True
        Me.CALC_LBL_CG.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_CG.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_CG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_CG.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_CG.Location = New System.Drawing.Point(16, 72)
        Me.CALC_LBL_CG.Name = "CALC_LBL_CG"
        Me.CALC_LBL_CG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_CG.Size = New System.Drawing.Size(117, 14)
        Me.CALC_LBL_CG.TabIndex = 8
        Me.CALC_LBL_CG.Tag = "0"
        Me.CALC_LBL_CG.Text = "Required Valve Factor:"
        Me.TT.SetToolTip(Me.CALC_LBL_CG, "Click To Indicate As Calculated Item")
        '
        'CMD_CALC
        '
        Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 328)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(118, 25)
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(374, 356)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(118, 25)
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(252, 356)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(118, 25)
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(496, 356)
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
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(588, 356)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 13
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'DAT_SETP
        '
        Me.DAT_SETP.AcceptsReturn = True
        Me.DAT_SETP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_SETP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SETP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SETP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SETP.Location = New System.Drawing.Point(424, 68)
        Me.DAT_SETP.MaxLength = 0
        Me.DAT_SETP.Multiline = True
        Me.DAT_SETP.Name = "DAT_SETP"
        Me.DAT_SETP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SETP.Size = New System.Drawing.Size(73, 22)
        Me.DAT_SETP.TabIndex = 16
        Me.TT.SetToolTip(Me.DAT_SETP, "Type A Value")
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
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LN_1})
        Me.ShapeContainer2.Size = New System.Drawing.Size(605, 92)
        Me.ShapeContainer2.TabIndex = 0
        Me.ShapeContainer2.TabStop = False
        '
        'LN_1
        '
        Me.LN_1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_1.Enabled = False
        Me.LN_1.Name = "LN_1"
        Me.LN_1.X1 = 12
        Me.LN_1.X2 = 592
        Me.LN_1.Y1 = 43
        Me.LN_1.Y2 = 43
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LN_2})
        Me.ShapeContainer1.Size = New System.Drawing.Size(605, 87)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'LN_2
        '
        Me.LN_2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_2.Name = "LN_2"
        Me.LN_2.X1 = 12
        Me.LN_2.X2 = 588
        Me.LN_2.Y1 = 87
        Me.LN_2.Y2 = 87
        '
        'FRM_OP
        '
        Me.FRM_OP.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_OP.Controls.Add(Me.DAT_SETP)
        Me.FRM_OP.Controls.Add(Me.UNITS_SETP)
        Me.FRM_OP.Controls.Add(Me.LBL_SETP)
        Me.FRM_OP.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_OP.Controls.Add(Me.DAT_Q)
        Me.FRM_OP.Controls.Add(Me.DAT_POUT)
        Me.FRM_OP.Controls.Add(Me.UNIT_LST_QUS)
        Me.FRM_OP.Controls.Add(Me.DAT_Z)
        Me.FRM_OP.Controls.Add(Me.DAT_TIN)
        Me.FRM_OP.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_OP.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_OP.Controls.Add(Me.DAT_PIN)
        Me.FRM_OP.Controls.Add(Me.UNITS_P)
        Me.FRM_OP.Controls.Add(Me.CALC_LBL_PI)
        Me.FRM_OP.Controls.Add(Me.CALC_LBL_Q)
        Me.FRM_OP.Controls.Add(Me.CALC_LBL_PO)
        Me.FRM_OP.Controls.Add(Me.LBL_Z)
        Me.FRM_OP.Controls.Add(Me.LBL_TIN)
        Me.FRM_OP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_OP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_OP.Location = New System.Drawing.Point(8, 112)
        Me.FRM_OP.Name = "FRM_OP"
        Me.FRM_OP.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_OP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_OP.Size = New System.Drawing.Size(605, 105)
        Me.FRM_OP.TabIndex = 1
        Me.FRM_OP.TabStop = False
        Me.FRM_OP.Text = "Operating Data..."
        '
        'UNITS_SETP
        '
        Me.UNITS_SETP.AutoSize = True
        Me.UNITS_SETP.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_SETP.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_SETP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_SETP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_SETP.Location = New System.Drawing.Point(503, 72)
        Me.UNITS_SETP.Name = "UNITS_SETP"
        Me.UNITS_SETP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_SETP.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_SETP.TabIndex = 17
        Me.UNITS_SETP.Text = "Units"
        '
        'LBL_SETP
        '
        Me.LBL_SETP.AutoSize = True
        Me.LBL_SETP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SETP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SETP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SETP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SETP.Location = New System.Drawing.Point(310, 72)
        Me.LBL_SETP.Name = "LBL_SETP"
        Me.LBL_SETP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SETP.Size = New System.Drawing.Size(73, 14)
        Me.LBL_SETP.TabIndex = 15
        Me.LBL_SETP.Text = "Set Pressure:"
        '
        'UNITS_P
        '
        Me.UNITS_P.AutoSize = True
        Me.UNITS_P.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_P.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_P.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_P.Location = New System.Drawing.Point(200, 72)
        Me.UNITS_P.Name = "UNITS_P"
        Me.UNITS_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_P.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_P.TabIndex = 8
        Me.UNITS_P.Text = "Units"
        '
        'LBL_Z
        '
        Me.LBL_Z.AutoSize = True
        Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z.Location = New System.Drawing.Point(310, 48)
        Me.LBL_Z.Name = "LBL_Z"
        Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
        Me.LBL_Z.TabIndex = 12
        Me.LBL_Z.Text = "Elevation:"
        '
        'LBL_TIN
        '
        Me.LBL_TIN.AutoSize = True
        Me.LBL_TIN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TIN.Location = New System.Drawing.Point(310, 24)
        Me.LBL_TIN.Name = "LBL_TIN"
        Me.LBL_TIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TIN.Size = New System.Drawing.Size(92, 14)
        Me.LBL_TIN.TabIndex = 9
        Me.LBL_TIN.Text = "Inlet Temperature:"
        Me.LBL_TIN.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FRM_CALC
        '
        Me.FRM_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_CALC.Controls.Add(Me.DAT_TOUT)
        Me.FRM_CALC.Controls.Add(Me.DAT_MODE)
        Me.FRM_CALC.Controls.Add(Me.UNIT_LST_VELUS)
        Me.FRM_CALC.Controls.Add(Me.DAT_RATIO)
        Me.FRM_CALC.Controls.Add(Me.DAT_DP)
        Me.FRM_CALC.Controls.Add(Me.DAT_VEL)
        Me.FRM_CALC.Controls.Add(Me.LBL_TOUT)
        Me.FRM_CALC.Controls.Add(Me.LBL_MODE)
        Me.FRM_CALC.Controls.Add(Me.LBL_RATIO)
        Me.FRM_CALC.Controls.Add(Me.LBL_VEL)
        Me.FRM_CALC.Controls.Add(Me.LBL_DP)
        Me.FRM_CALC.Controls.Add(Me.ShapeContainer1)
        Me.FRM_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_CALC.Location = New System.Drawing.Point(8, 220)
        Me.FRM_CALC.Name = "FRM_CALC"
        Me.FRM_CALC.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_CALC.Size = New System.Drawing.Size(605, 100)
        Me.FRM_CALC.TabIndex = 2
        Me.FRM_CALC.TabStop = False
        Me.FRM_CALC.Text = "Calculated Values..."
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
        'LBL_MODE
        '
        Me.LBL_MODE.AutoSize = True
        Me.LBL_MODE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MODE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MODE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MODE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MODE.Location = New System.Drawing.Point(310, 48)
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
        'LBL_VEL
        '
        Me.LBL_VEL.AutoSize = True
        Me.LBL_VEL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VEL.Location = New System.Drawing.Point(310, 24)
        Me.LBL_VEL.Name = "LBL_VEL"
        Me.LBL_VEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VEL.Size = New System.Drawing.Size(79, 14)
        Me.LBL_VEL.TabIndex = 7
        Me.LBL_VEL.Text = "Outlet Velocity:"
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
        Me.FRM_VALVE.Controls.Add(Me.UNITS_AREA)
        Me.FRM_VALVE.Controls.Add(Me.CMD_INFO)
        Me.FRM_VALVE.Controls.Add(Me.CMD_SEL_RV)
        Me.FRM_VALVE.Controls.Add(Me.UNIT_LST_AUS)
        Me.FRM_VALVE.Controls.Add(Me.DAT_CGCALC)
        Me.FRM_VALVE.Controls.Add(Me.DAT_CGRATE)
        Me.FRM_VALVE.Controls.Add(Me.LST_ST)
        Me.FRM_VALVE.Controls.Add(Me.LBL_ST)
        Me.FRM_VALVE.Controls.Add(Me.CALC_LBL_CG)
        Me.FRM_VALVE.Controls.Add(Me.LBL_CGRATE)
        Me.FRM_VALVE.Controls.Add(Me.ShapeContainer2)
        Me.FRM_VALVE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_VALVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_VALVE.Location = New System.Drawing.Point(8, 4)
        Me.FRM_VALVE.Name = "FRM_VALVE"
        Me.FRM_VALVE.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_VALVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_VALVE.Size = New System.Drawing.Size(605, 105)
        Me.FRM_VALVE.TabIndex = 0
        Me.FRM_VALVE.TabStop = False
        Me.FRM_VALVE.Text = "Relief Valve Data..."
        '
        'UNITS_AREA
        '
        Me.UNITS_AREA.AutoSize = True
        Me.UNITS_AREA.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_AREA.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_AREA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_AREA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_AREA.Location = New System.Drawing.Point(279, 72)
        Me.UNITS_AREA.Name = "UNITS_AREA"
        Me.UNITS_AREA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_AREA.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_AREA.TabIndex = 10
        Me.UNITS_AREA.Text = "Units"
        Me.UNITS_AREA.Visible = False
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
        'LBL_CGRATE
        '
        Me.LBL_CGRATE.AutoSize = True
        Me.LBL_CGRATE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CGRATE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CGRATE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CGRATE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CGRATE.Location = New System.Drawing.Point(310, 24)
        Me.LBL_CGRATE.Name = "LBL_CGRATE"
        Me.LBL_CGRATE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CGRATE.Size = New System.Drawing.Size(102, 14)
        Me.LBL_CGRATE.TabIndex = 5
        Me.LBL_CGRATE.Text = "Rated Valve Factor:"
        '
        'CalcRelief
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(622, 401)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.FRM_OP)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.CMD_BASE)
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
        Me.Name = "CalcRelief"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Relief Valve Values..."
        Me.CON_MEN.ResumeLayout(False)
        Me.FRM_OP.ResumeLayout(False)
        Me.FRM_OP.PerformLayout()
        Me.FRM_CALC.ResumeLayout(False)
        Me.FRM_CALC.PerformLayout()
        Me.FRM_VALVE.ResumeLayout(False)
        Me.FRM_VALVE.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
