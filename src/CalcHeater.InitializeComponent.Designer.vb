Partial Class CalcHeater
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcHeater))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_BASE = New System.Windows.Forms.Button()
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.UNIT_LST_JTUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_HUS = New System.Windows.Forms.ComboBox()
        Me.DAT_TOUT = New System.Windows.Forms.TextBox()
        Me.DAT_JT = New System.Windows.Forms.TextBox()
        Me.DAT_HOUT = New System.Windows.Forms.TextBox()
        Me.DAT_HIN = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_EUS = New System.Windows.Forms.ComboBox()
        Me.DAT_E = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
        Me.DAT_TIN = New System.Windows.Forms.TextBox()
        Me.LST_METHOD = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
        Me.DAT_Q = New System.Windows.Forms.TextBox()
        Me.DAT_POUT = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_QUS = New System.Windows.Forms.ComboBox()
        Me.DAT_HTR = New System.Windows.Forms.TextBox()
        Me.DAT_Z = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_HTUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox()
        Me.DAT_PIN = New System.Windows.Forms.TextBox()
        Me.CALC_LBL_E = New System.Windows.Forms.Label()
        Me.LBL_Z = New System.Windows.Forms.Label()
        Me.CALC_LBL_Q = New System.Windows.Forms.Label()
        Me.CALC_LBL_HTR = New System.Windows.Forms.Label()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.DAT_HOT = New System.Windows.Forms.TextBox()
        Me.DAT_FUEL = New System.Windows.Forms.TextBox()
        Me.DAT_HEATREQ = New System.Windows.Forms.TextBox()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.UNIT_LST_FUELUS = New System.Windows.Forms.ComboBox()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.FRM_DATA = New System.Windows.Forms.GroupBox()
        Me.UNITS_TUS = New System.Windows.Forms.Label()
        Me.LBL_TIN = New System.Windows.Forms.Label()
        Me.UNITS_HUS = New System.Windows.Forms.Label()
        Me.LBL_TOUT = New System.Windows.Forms.Label()
        Me.LBL_HIN = New System.Windows.Forms.Label()
        Me.LBL_JT = New System.Windows.Forms.Label()
        Me.LBL_HOUT = New System.Windows.Forms.Label()
        Me.UNITS_PUS = New System.Windows.Forms.Label()
        Me.LBL_PIN = New System.Windows.Forms.Label()
        Me.LBL_POUT = New System.Windows.Forms.Label()
        Me.FRM_CALC = New System.Windows.Forms.GroupBox()
        Me.LBL_HOT = New System.Windows.Forms.Label()
        Me.LBL_HEATREQ = New System.Windows.Forms.Label()
        Me.LBL_FUEL = New System.Windows.Forms.Label()
        Me.FRM_METHOD = New System.Windows.Forms.GroupBox()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BASE.Location = New System.Drawing.Point(145, 328)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(133, 25)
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
        Me.CMD_HELP.Location = New System.Drawing.Point(419, 328)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(133, 25)
        Me.CMD_HELP.TabIndex = 6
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
        Me.CMD_CLEAR.Location = New System.Drawing.Point(282, 328)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(133, 25)
        Me.CMD_CLEAR.TabIndex = 5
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 356)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(133, 25)
        Me.CMD_CANCEL.TabIndex = 8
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
        Me.CMD_NOTE.Location = New System.Drawing.Point(556, 328)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(133, 25)
        Me.CMD_NOTE.TabIndex = 7
        Me.CMD_NOTE.Text = "No&tes"
        Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
        Me.CMD_NOTE.UseVisualStyleBackColor = False
        '
        'UNIT_LST_JTUS
        '
        Me.UNIT_LST_JTUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_JTUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_JTUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_JTUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_JTUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_JTUS.Location = New System.Drawing.Point(572, 120)
        Me.UNIT_LST_JTUS.Name = "UNIT_LST_JTUS"
        Me.UNIT_LST_JTUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_JTUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_JTUS.TabIndex = 32
        Me.TT.SetToolTip(Me.UNIT_LST_JTUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_HUS
        '
        Me.UNIT_LST_HUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_HUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_HUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_HUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_HUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_HUS.Location = New System.Drawing.Point(572, 72)
        Me.UNIT_LST_HUS.Name = "UNIT_LST_HUS"
        Me.UNIT_LST_HUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_HUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_HUS.TabIndex = 26
        Me.TT.SetToolTip(Me.UNIT_LST_HUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_TOUT
        '
        Me.DAT_TOUT.AcceptsReturn = True
        Me.DAT_TOUT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TOUT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TOUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TOUT.Location = New System.Drawing.Point(188, 116)
        Me.DAT_TOUT.MaxLength = 0
        Me.DAT_TOUT.Multiline = True
        Me.DAT_TOUT.Name = "DAT_TOUT"
        Me.DAT_TOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TOUT.Size = New System.Drawing.Size(81, 22)
        Me.DAT_TOUT.TabIndex = 13
        Me.TT.SetToolTip(Me.DAT_TOUT, "Type A Value")
        '
        'DAT_JT
        '
        Me.DAT_JT.AcceptsReturn = True
        Me.DAT_JT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_JT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_JT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_JT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_JT.Location = New System.Drawing.Point(488, 120)
        Me.DAT_JT.MaxLength = 0
        Me.DAT_JT.Multiline = True
        Me.DAT_JT.Name = "DAT_JT"
        Me.DAT_JT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_JT.Size = New System.Drawing.Size(81, 22)
        Me.DAT_JT.TabIndex = 31
        Me.TT.SetToolTip(Me.DAT_JT, "Type A Value")
        '
        'DAT_HOUT
        '
        Me.DAT_HOUT.AcceptsReturn = True
        Me.DAT_HOUT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_HOUT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_HOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_HOUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_HOUT.Location = New System.Drawing.Point(488, 96)
        Me.DAT_HOUT.MaxLength = 0
        Me.DAT_HOUT.Multiline = True
        Me.DAT_HOUT.Name = "DAT_HOUT"
        Me.DAT_HOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_HOUT.Size = New System.Drawing.Size(81, 22)
        Me.DAT_HOUT.TabIndex = 28
        Me.TT.SetToolTip(Me.DAT_HOUT, "Type A Value")
        '
        'DAT_HIN
        '
        Me.DAT_HIN.AcceptsReturn = True
        Me.DAT_HIN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_HIN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_HIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_HIN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_HIN.Location = New System.Drawing.Point(488, 72)
        Me.DAT_HIN.MaxLength = 0
        Me.DAT_HIN.Multiline = True
        Me.DAT_HIN.Name = "DAT_HIN"
        Me.DAT_HIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_HIN.Size = New System.Drawing.Size(81, 22)
        Me.DAT_HIN.TabIndex = 25
        Me.TT.SetToolTip(Me.DAT_HIN, "Type A Value")
        '
        'UNIT_LST_EUS
        '
        Me.UNIT_LST_EUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_EUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_EUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_EUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_EUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_EUS.Location = New System.Drawing.Point(572, 48)
        Me.UNIT_LST_EUS.Name = "UNIT_LST_EUS"
        Me.UNIT_LST_EUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_EUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_EUS.TabIndex = 23
        Me.TT.SetToolTip(Me.UNIT_LST_EUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_E
        '
        Me.DAT_E.AcceptsReturn = True
        Me.DAT_E.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_E.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_E.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_E.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_E.Location = New System.Drawing.Point(488, 48)
        Me.DAT_E.MaxLength = 0
        Me.DAT_E.Multiline = True
        Me.DAT_E.Name = "DAT_E"
        Me.DAT_E.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_E.Size = New System.Drawing.Size(81, 22)
        Me.DAT_E.TabIndex = 22
        Me.TT.SetToolTip(Me.DAT_E, "Type A Value")
        '
        'UNIT_LST_ZUS
        '
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(272, 140)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_ZUS.TabIndex = 17
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_TIN
        '
        Me.DAT_TIN.AcceptsReturn = True
        Me.DAT_TIN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TIN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TIN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TIN.Location = New System.Drawing.Point(188, 92)
        Me.DAT_TIN.MaxLength = 0
        Me.DAT_TIN.Multiline = True
        Me.DAT_TIN.Name = "DAT_TIN"
        Me.DAT_TIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TIN.Size = New System.Drawing.Size(81, 22)
        Me.DAT_TIN.TabIndex = 10
        Me.TT.SetToolTip(Me.DAT_TIN, "Type A Value")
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
        Me.LST_METHOD.Size = New System.Drawing.Size(645, 22)
        Me.LST_METHOD.TabIndex = 0
        Me.TT.SetToolTip(Me.LST_METHOD, "Select An Item From The List")
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(272, 44)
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
        Me.DAT_Q.Location = New System.Drawing.Point(188, 20)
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
        Me.DAT_POUT.Location = New System.Drawing.Point(188, 68)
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
        Me.UNIT_LST_QUS.Location = New System.Drawing.Point(272, 20)
        Me.UNIT_LST_QUS.Name = "UNIT_LST_QUS"
        Me.UNIT_LST_QUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_QUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_QUS.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_QUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_HTR
        '
        Me.DAT_HTR.AcceptsReturn = True
        Me.DAT_HTR.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_HTR.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_HTR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_HTR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_HTR.Location = New System.Drawing.Point(488, 24)
        Me.DAT_HTR.MaxLength = 0
        Me.DAT_HTR.Multiline = True
        Me.DAT_HTR.Name = "DAT_HTR"
        Me.DAT_HTR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_HTR.Size = New System.Drawing.Size(81, 22)
        Me.DAT_HTR.TabIndex = 19
        Me.TT.SetToolTip(Me.DAT_HTR, "Type A Value")
        '
        'DAT_Z
        '
        Me.DAT_Z.AcceptsReturn = True
        Me.DAT_Z.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z.Location = New System.Drawing.Point(188, 140)
        Me.DAT_Z.MaxLength = 0
        Me.DAT_Z.Multiline = True
        Me.DAT_Z.Name = "DAT_Z"
        Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Z.TabIndex = 16
        Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
        '
        'UNIT_LST_HTUS
        '
        Me.UNIT_LST_HTUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_HTUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_HTUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_HTUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_HTUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_HTUS.Location = New System.Drawing.Point(572, 24)
        Me.UNIT_LST_HTUS.Name = "UNIT_LST_HTUS"
        Me.UNIT_LST_HTUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_HTUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_HTUS.TabIndex = 20
        Me.TT.SetToolTip(Me.UNIT_LST_HTUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_TUS
        '
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(272, 92)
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
        Me.DAT_PIN.Location = New System.Drawing.Point(188, 44)
        Me.DAT_PIN.MaxLength = 0
        Me.DAT_PIN.Multiline = True
        Me.DAT_PIN.Name = "DAT_PIN"
        Me.DAT_PIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PIN.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PIN.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_PIN, "Type A Value")
        '
        'CALC_LBL_E
        '
        Me.CALC_LBL_E.AutoSize = True
        Me.CALC_LBL_E.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_E.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_E.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_E.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_E.Location = New System.Drawing.Point(392, 52)
        Me.CALC_LBL_E.Name = "CALC_LBL_E"
        Me.CALC_LBL_E.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_E.Size = New System.Drawing.Size(58, 14)
        Me.CALC_LBL_E.TabIndex = 21
        Me.CALC_LBL_E.Tag = "7"
        Me.CALC_LBL_E.Text = "Efficiency:"
        Me.TT.SetToolTip(Me.CALC_LBL_E, "Click To Indicate As Calculated Item")
        '
        'LBL_Z
        '
        Me.LBL_Z.AutoSize = True
        Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z.Location = New System.Drawing.Point(16, 144)
        Me.LBL_Z.Name = "LBL_Z"
        Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
        Me.LBL_Z.TabIndex = 15
        Me.LBL_Z.Text = "Elevation:"
        Me.TT.SetToolTip(Me.LBL_Z, "Click To Indicate As Calculated Item")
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
        Me.CALC_LBL_Q.Size = New System.Drawing.Size(112, 14)
        Me.CALC_LBL_Q.TabIndex = 0
        Me.CALC_LBL_Q.Tag = "0"
        Me.CALC_LBL_Q.Text = "Volumetric Flow Rate:"
        Me.TT.SetToolTip(Me.CALC_LBL_Q, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_HTR
        '
        Me.CALC_LBL_HTR.AutoSize = True
        Me.CALC_LBL_HTR.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_HTR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_HTR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_HTR.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_HTR.Location = New System.Drawing.Point(392, 28)
        Me.CALC_LBL_HTR.Name = "CALC_LBL_HTR"
        Me.CALC_LBL_HTR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_HTR.Size = New System.Drawing.Size(75, 14)
        Me.CALC_LBL_HTR.TabIndex = 18
        Me.CALC_LBL_HTR.Tag = "6"
        Me.CALC_LBL_HTR.Text = "Heater Rating:"
        Me.TT.SetToolTip(Me.CALC_LBL_HTR, "Click To Indicate As Calculated Item")
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(145, 356)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(133, 25)
        Me.CMD_OPEN.TabIndex = 9
        Me.CMD_OPEN.Text = "&Open"
        Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
        Me.CMD_OPEN.UseVisualStyleBackColor = False
        '
        'DAT_HOT
        '
        Me.DAT_HOT.AcceptsReturn = True
        Me.DAT_HOT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_HOT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_HOT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_HOT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_HOT.Location = New System.Drawing.Point(488, 20)
        Me.DAT_HOT.MaxLength = 0
        Me.DAT_HOT.Multiline = True
        Me.DAT_HOT.Name = "DAT_HOT"
        Me.DAT_HOT.ReadOnly = True
        Me.DAT_HOT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_HOT.Size = New System.Drawing.Size(173, 22)
        Me.DAT_HOT.TabIndex = 6
        Me.DAT_HOT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_HOT, "Calculated Value")
        '
        'DAT_FUEL
        '
        Me.DAT_FUEL.AcceptsReturn = True
        Me.DAT_FUEL.BackColor = System.Drawing.Color.Yellow
        Me.DAT_FUEL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_FUEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_FUEL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_FUEL.Location = New System.Drawing.Point(128, 44)
        Me.DAT_FUEL.MaxLength = 0
        Me.DAT_FUEL.Multiline = True
        Me.DAT_FUEL.Name = "DAT_FUEL"
        Me.DAT_FUEL.ReadOnly = True
        Me.DAT_FUEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_FUEL.Size = New System.Drawing.Size(81, 22)
        Me.DAT_FUEL.TabIndex = 3
        Me.DAT_FUEL.TabStop = False
        Me.TT.SetToolTip(Me.DAT_FUEL, "Calculated Value")
        '
        'DAT_HEATREQ
        '
        Me.DAT_HEATREQ.AcceptsReturn = True
        Me.DAT_HEATREQ.BackColor = System.Drawing.Color.Yellow
        Me.DAT_HEATREQ.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_HEATREQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_HEATREQ.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_HEATREQ.Location = New System.Drawing.Point(128, 20)
        Me.DAT_HEATREQ.MaxLength = 0
        Me.DAT_HEATREQ.Multiline = True
        Me.DAT_HEATREQ.Name = "DAT_HEATREQ"
        Me.DAT_HEATREQ.ReadOnly = True
        Me.DAT_HEATREQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_HEATREQ.Size = New System.Drawing.Size(173, 22)
        Me.DAT_HEATREQ.TabIndex = 1
        Me.DAT_HEATREQ.TabStop = False
        Me.TT.SetToolTip(Me.DAT_HEATREQ, "Calculated Value")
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
        Me.CMD_CALC.Size = New System.Drawing.Size(133, 25)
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(419, 356)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(133, 25)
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(282, 356)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(133, 25)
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(556, 356)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(104, 25)
        Me.CMD_CLOSE.TabIndex = 12
        Me.CMD_CLOSE.Text = "&Close"
        Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        '
        'UNIT_LST_FUELUS
        '
        Me.UNIT_LST_FUELUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_FUELUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_FUELUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_FUELUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_FUELUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_FUELUS.Location = New System.Drawing.Point(212, 44)
        Me.UNIT_LST_FUELUS.Name = "UNIT_LST_FUELUS"
        Me.UNIT_LST_FUELUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_FUELUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_FUELUS.TabIndex = 4
        Me.TT.SetToolTip(Me.UNIT_LST_FUELUS, "Dimensional Units - Select A Unit From The List")
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(664, 356)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 13
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'FRM_DATA
        '
        Me.FRM_DATA.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_JTUS)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_HUS)
        Me.FRM_DATA.Controls.Add(Me.DAT_TOUT)
        Me.FRM_DATA.Controls.Add(Me.DAT_JT)
        Me.FRM_DATA.Controls.Add(Me.DAT_HOUT)
        Me.FRM_DATA.Controls.Add(Me.DAT_HIN)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_EUS)
        Me.FRM_DATA.Controls.Add(Me.DAT_E)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_DATA.Controls.Add(Me.DAT_TIN)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_DATA.Controls.Add(Me.DAT_Q)
        Me.FRM_DATA.Controls.Add(Me.DAT_POUT)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_QUS)
        Me.FRM_DATA.Controls.Add(Me.DAT_HTR)
        Me.FRM_DATA.Controls.Add(Me.DAT_Z)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_HTUS)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_DATA.Controls.Add(Me.DAT_PIN)
        Me.FRM_DATA.Controls.Add(Me.UNITS_TUS)
        Me.FRM_DATA.Controls.Add(Me.LBL_TIN)
        Me.FRM_DATA.Controls.Add(Me.UNITS_HUS)
        Me.FRM_DATA.Controls.Add(Me.LBL_TOUT)
        Me.FRM_DATA.Controls.Add(Me.LBL_HIN)
        Me.FRM_DATA.Controls.Add(Me.LBL_JT)
        Me.FRM_DATA.Controls.Add(Me.LBL_HOUT)
        Me.FRM_DATA.Controls.Add(Me.CALC_LBL_E)
        Me.FRM_DATA.Controls.Add(Me.LBL_Z)
        Me.FRM_DATA.Controls.Add(Me.UNITS_PUS)
        Me.FRM_DATA.Controls.Add(Me.LBL_PIN)
        Me.FRM_DATA.Controls.Add(Me.CALC_LBL_Q)
        Me.FRM_DATA.Controls.Add(Me.LBL_POUT)
        Me.FRM_DATA.Controls.Add(Me.CALC_LBL_HTR)
        Me.FRM_DATA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_DATA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_DATA.Location = New System.Drawing.Point(8, 64)
        Me.FRM_DATA.Name = "FRM_DATA"
        Me.FRM_DATA.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_DATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_DATA.Size = New System.Drawing.Size(681, 173)
        Me.FRM_DATA.TabIndex = 1
        Me.FRM_DATA.TabStop = False
        Me.FRM_DATA.Text = "Operating Data..."
        '
        'UNITS_TUS
        '
        Me.UNITS_TUS.AutoSize = True
        Me.UNITS_TUS.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_TUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_TUS.Location = New System.Drawing.Point(276, 120)
        Me.UNITS_TUS.Name = "UNITS_TUS"
        Me.UNITS_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_TUS.Size = New System.Drawing.Size(30, 14)
        Me.UNITS_TUS.TabIndex = 14
        Me.UNITS_TUS.Text = "units"
        '
        'LBL_TIN
        '
        Me.LBL_TIN.AutoSize = True
        Me.LBL_TIN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TIN.Location = New System.Drawing.Point(16, 96)
        Me.LBL_TIN.Name = "LBL_TIN"
        Me.LBL_TIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TIN.Size = New System.Drawing.Size(131, 14)
        Me.LBL_TIN.TabIndex = 9
        Me.LBL_TIN.Text = "Current Inlet Temperature:"
        '
        'UNITS_HUS
        '
        Me.UNITS_HUS.AutoSize = True
        Me.UNITS_HUS.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_HUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_HUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_HUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_HUS.Location = New System.Drawing.Point(576, 100)
        Me.UNITS_HUS.Name = "UNITS_HUS"
        Me.UNITS_HUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_HUS.Size = New System.Drawing.Size(30, 14)
        Me.UNITS_HUS.TabIndex = 29
        Me.UNITS_HUS.Text = "units"
        '
        'LBL_TOUT
        '
        Me.LBL_TOUT.AutoSize = True
        Me.LBL_TOUT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TOUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TOUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TOUT.Location = New System.Drawing.Point(16, 120)
        Me.LBL_TOUT.Name = "LBL_TOUT"
        Me.LBL_TOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TOUT.Size = New System.Drawing.Size(147, 14)
        Me.LBL_TOUT.TabIndex = 12
        Me.LBL_TOUT.Text = "Required Outlet Temperature:"
        '
        'LBL_HIN
        '
        Me.LBL_HIN.AutoSize = True
        Me.LBL_HIN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_HIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_HIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_HIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_HIN.Location = New System.Drawing.Point(392, 76)
        Me.LBL_HIN.Name = "LBL_HIN"
        Me.LBL_HIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_HIN.Size = New System.Drawing.Size(62, 14)
        Me.LBL_HIN.TabIndex = 24
        Me.LBL_HIN.Text = "Enthalpy In:"
        Me.LBL_HIN.Visible = False
        '
        'LBL_JT
        '
        Me.LBL_JT.AutoSize = True
        Me.LBL_JT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_JT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_JT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_JT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_JT.Location = New System.Drawing.Point(392, 124)
        Me.LBL_JT.Name = "LBL_JT"
        Me.LBL_JT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_JT.Size = New System.Drawing.Size(83, 14)
        Me.LBL_JT.TabIndex = 30
        Me.LBL_JT.Text = "Joule-Thomson:"
        '
        'LBL_HOUT
        '
        Me.LBL_HOUT.AutoSize = True
        Me.LBL_HOUT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_HOUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_HOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_HOUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_HOUT.Location = New System.Drawing.Point(392, 100)
        Me.LBL_HOUT.Name = "LBL_HOUT"
        Me.LBL_HOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_HOUT.Size = New System.Drawing.Size(71, 14)
        Me.LBL_HOUT.TabIndex = 27
        Me.LBL_HOUT.Text = "Enthalpy Out:"
        Me.LBL_HOUT.Visible = False
        '
        'UNITS_PUS
        '
        Me.UNITS_PUS.AutoSize = True
        Me.UNITS_PUS.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_PUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_PUS.Location = New System.Drawing.Point(276, 72)
        Me.UNITS_PUS.Name = "UNITS_PUS"
        Me.UNITS_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_PUS.Size = New System.Drawing.Size(30, 14)
        Me.UNITS_PUS.TabIndex = 8
        Me.UNITS_PUS.Text = "units"
        '
        'LBL_PIN
        '
        Me.LBL_PIN.AutoSize = True
        Me.LBL_PIN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PIN.Location = New System.Drawing.Point(16, 48)
        Me.LBL_PIN.Name = "LBL_PIN"
        Me.LBL_PIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PIN.Size = New System.Drawing.Size(112, 14)
        Me.LBL_PIN.TabIndex = 3
        Me.LBL_PIN.Text = "Device Inlet Pressure:"
        '
        'LBL_POUT
        '
        Me.LBL_POUT.AutoSize = True
        Me.LBL_POUT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_POUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_POUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_POUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_POUT.Location = New System.Drawing.Point(16, 72)
        Me.LBL_POUT.Name = "LBL_POUT"
        Me.LBL_POUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_POUT.Size = New System.Drawing.Size(121, 14)
        Me.LBL_POUT.TabIndex = 6
        Me.LBL_POUT.Text = "Device Outlet Pressure:"
        '
        'FRM_CALC
        '
        Me.FRM_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_CALC.Controls.Add(Me.UNIT_LST_FUELUS)
        Me.FRM_CALC.Controls.Add(Me.DAT_HOT)
        Me.FRM_CALC.Controls.Add(Me.DAT_FUEL)
        Me.FRM_CALC.Controls.Add(Me.DAT_HEATREQ)
        Me.FRM_CALC.Controls.Add(Me.LBL_HOT)
        Me.FRM_CALC.Controls.Add(Me.LBL_HEATREQ)
        Me.FRM_CALC.Controls.Add(Me.LBL_FUEL)
        Me.FRM_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_CALC.Location = New System.Drawing.Point(8, 240)
        Me.FRM_CALC.Name = "FRM_CALC"
        Me.FRM_CALC.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_CALC.Size = New System.Drawing.Size(681, 81)
        Me.FRM_CALC.TabIndex = 2
        Me.FRM_CALC.TabStop = False
        Me.FRM_CALC.Text = "Calculated Values..."
        '
        'LBL_HOT
        '
        Me.LBL_HOT.AutoSize = True
        Me.LBL_HOT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_HOT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_HOT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_HOT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_HOT.Location = New System.Drawing.Point(339, 24)
        Me.LBL_HOT.Name = "LBL_HOT"
        Me.LBL_HOT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_HOT.Size = New System.Drawing.Size(136, 14)
        Me.LBL_HOT.TabIndex = 5
        Me.LBL_HOT.Text = "Heater Outlet Temperature:"
        '
        'LBL_HEATREQ
        '
        Me.LBL_HEATREQ.AutoSize = True
        Me.LBL_HEATREQ.BackColor = System.Drawing.Color.Transparent
        Me.LBL_HEATREQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_HEATREQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_HEATREQ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_HEATREQ.Location = New System.Drawing.Point(16, 24)
        Me.LBL_HEATREQ.Name = "LBL_HEATREQ"
        Me.LBL_HEATREQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_HEATREQ.Size = New System.Drawing.Size(78, 14)
        Me.LBL_HEATREQ.TabIndex = 0
        Me.LBL_HEATREQ.Text = "Heat Required:"
        '
        'LBL_FUEL
        '
        Me.LBL_FUEL.AutoSize = True
        Me.LBL_FUEL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_FUEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_FUEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_FUEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_FUEL.Location = New System.Drawing.Point(16, 48)
        Me.LBL_FUEL.Name = "LBL_FUEL"
        Me.LBL_FUEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_FUEL.Size = New System.Drawing.Size(95, 14)
        Me.LBL_FUEL.TabIndex = 2
        Me.LBL_FUEL.Text = "Fuel Consumption:"
        '
        'FRM_METHOD
        '
        Me.FRM_METHOD.Controls.Add(Me.LST_METHOD)
        Me.FRM_METHOD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_METHOD.Location = New System.Drawing.Point(8, 4)
        Me.FRM_METHOD.Name = "FRM_METHOD"
        Me.FRM_METHOD.Size = New System.Drawing.Size(681, 57)
        Me.FRM_METHOD.TabIndex = 0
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
        'CalcHeater
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(698, 399)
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
        Me.Name = "CalcHeater"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Line Heater Values..."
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
