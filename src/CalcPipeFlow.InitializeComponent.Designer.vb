Partial Class CalcPipeFlow
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcPipeFlow))
        Me.TT = New System.Windows.Forms.ToolTip(components)
        Me.CMD_HELP = New System.Windows.Forms.Button
        Me.CMD_CLEAR = New System.Windows.Forms.Button
        Me.CMD_CANCEL = New System.Windows.Forms.Button
        Me.TAB = New System.Windows.Forms.TabControl
        Me.TB_PIPE = New System.Windows.Forms.TabPage
        Me.FRM_ENDCOND = New System.Windows.Forms.GroupBox
        Me.DAT_Z2 = New System.Windows.Forms.TextBox
        Me.DAT_P1 = New System.Windows.Forms.TextBox
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox
        Me.DAT_P2 = New System.Windows.Forms.TextBox
        Me.DAT_Z1 = New System.Windows.Forms.TextBox
        Me.DAT_T1 = New System.Windows.Forms.TextBox
        Me.DAT_T2 = New System.Windows.Forms.TextBox
        Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox
        Me.UNITS_P = New System.Windows.Forms.Label
        Me.LBL_Z2 = New System.Windows.Forms.Label
        Me.CALC_LBL_P2 = New System.Windows.Forms.Label
        Me.LBL_Z1 = New System.Windows.Forms.Label
        Me.CALC_LBL_P1 = New System.Windows.Forms.Label
        Me.UNITS_Z = New System.Windows.Forms.Label
        Me.UNITS_T = New System.Windows.Forms.Label
        Me.LBL_T1 = New System.Windows.Forms.Label
        Me.LBL_T2 = New System.Windows.Forms.Label
        Me.LBL_ENDCOND = New System.Windows.Forms.Label
        Me.FRM_SEGMENT = New System.Windows.Forms.GroupBox
        Me.CMD_PIPE_INFO = New System.Windows.Forms.Button
        Me.CMD_SEL_PIPE = New System.Windows.Forms.Button
        Me.DAT_E = New System.Windows.Forms.TextBox
        Me.DAT_L = New System.Windows.Forms.TextBox
        Me.DAT_LST_D = New System.Windows.Forms.ComboBox
        Me.UNIT_LST_DUS = New System.Windows.Forms.ComboBox
        Me.UNIT_LST_LUS = New System.Windows.Forms.ComboBox
        Me.DAT_R = New System.Windows.Forms.TextBox
        Me.DAT_Q = New System.Windows.Forms.TextBox
        Me.UNIT_LST_EUS = New System.Windows.Forms.ComboBox
        Me.UNIT_LST_RUS = New System.Windows.Forms.ComboBox
        Me.UNIT_LST_QUS = New System.Windows.Forms.ComboBox
        Me.LBL_SONIC = New System.Windows.Forms.Label
        Me.CALC_LBL_D = New System.Windows.Forms.Label
        Me.CALC_LBL_L = New System.Windows.Forms.Label
        Me.CALC_LBL_Q = New System.Windows.Forms.Label
        Me.CALC_LBL_E = New System.Windows.Forms.Label
        Me.CALC_LBL_R = New System.Windows.Forms.Label
        Me.FRM_EQ = New System.Windows.Forms.GroupBox
        Me.LST_METHOD = New System.Windows.Forms.ComboBox
        Me.TB_OTHER = New System.Windows.Forms.TabPage
        Me.FRM_OTHER = New System.Windows.Forms.GroupBox
        Me.FRM_COMP = New System.Windows.Forms.GroupBox
        Me.CK_COMP = New System.Windows.Forms.CheckBox
        Me.CMD_CLR = New System.Windows.Forms.Button
        Me.CMD_INS = New System.Windows.Forms.Button
        Me.CMD_DEL = New System.Windows.Forms.Button
        Me.CMD_ADD = New System.Windows.Forms.Button
        Me.COMP = New System.Windows.Forms.ListBox
        Me.DAT_L_ADD = New System.Windows.Forms.TextBox
        Me.LBL_L_ADD = New System.Windows.Forms.Label
        Me.UNITS_L = New System.Windows.Forms.Label
        Me.FRM_ZFACTOR = New System.Windows.Forms.GroupBox
        Me.DAT_ZF = New System.Windows.Forms.TextBox
        Me.DAT_ZB = New System.Windows.Forms.TextBox
        Me.LBL_ZF = New System.Windows.Forms.Label
        Me.LBL_ZB = New System.Windows.Forms.Label
        Me.FRM_PIPESIZING = New System.Windows.Forms.GroupBox
        Me.LBL_MTRL = New System.Windows.Forms.Label
        Me.CK_PIPESIZE = New System.Windows.Forms.CheckBox
        Me.DAT_VEL_ALLOW = New System.Windows.Forms.TextBox
        Me.LST_SIZEGRP = New System.Windows.Forms.ComboBox
        Me.UNITS_VEL = New System.Windows.Forms.Label
        Me.LBL_VEL_ALLOW = New System.Windows.Forms.Label
        Me.TB_THERM = New System.Windows.Forms.TabPage
        Me.FRM_THERM = New System.Windows.Forms.GroupBox
        Me.UNIT_LST_14 = New System.Windows.Forms.ComboBox
        Me.CMD_18 = New System.Windows.Forms.Button
        Me.CMD_17 = New System.Windows.Forms.Button
        Me.CMD_16 = New System.Windows.Forms.Button
        Me.CMD_15 = New System.Windows.Forms.Button
        Me.CMD_14 = New System.Windows.Forms.Button
        Me.CMD_13 = New System.Windows.Forms.Button
        Me.CMD_12 = New System.Windows.Forms.Button
        Me.CMD_11 = New System.Windows.Forms.Button
        Me.DAT_16 = New System.Windows.Forms.TextBox
        Me.DAT_18 = New System.Windows.Forms.TextBox
        Me.DAT_17 = New System.Windows.Forms.TextBox
        Me.DAT_15 = New System.Windows.Forms.TextBox
        Me.LST_H_METHOD = New System.Windows.Forms.ComboBox
        Me.DAT_11 = New System.Windows.Forms.TextBox
        Me.CK_JT = New System.Windows.Forms.CheckBox
        Me.DAT_12 = New System.Windows.Forms.TextBox
        Me.DAT_13 = New System.Windows.Forms.TextBox
        Me.DAT_14 = New System.Windows.Forms.TextBox
        Me.UNIT_LST_12 = New System.Windows.Forms.ComboBox
        Me.LBL_18 = New System.Windows.Forms.Label
        Me.UNITS_18 = New System.Windows.Forms.Label
        Me.LBL_17 = New System.Windows.Forms.Label
        Me.UNITS_17 = New System.Windows.Forms.Label
        Me.LBL_16 = New System.Windows.Forms.Label
        Me.UNITS_16 = New System.Windows.Forms.Label
        Me.LBL_15 = New System.Windows.Forms.Label
        Me.UNITS_15 = New System.Windows.Forms.Label
        Me.LBL_11 = New System.Windows.Forms.Label
        Me.LBL_H_METHOD = New System.Windows.Forms.Label
        Me.UNITS_11 = New System.Windows.Forms.Label
        Me.UNITS_13 = New System.Windows.Forms.Label
        Me.UNITS_14 = New System.Windows.Forms.Label
        Me.UNITS_12 = New System.Windows.Forms.Label
        Me.LBL_12 = New System.Windows.Forms.Label
        Me.LBL_13 = New System.Windows.Forms.Label
        Me.LBL_14 = New System.Windows.Forms.Label
        Me.CMD_NOTE = New System.Windows.Forms.Button
        Me.CMD_OPEN = New System.Windows.Forms.Button
        Me.CMD_BASE = New System.Windows.Forms.Button
        Me.DAT_PIPESIZE = New System.Windows.Forms.TextBox
        Me.UNIT_LST_VELUS = New System.Windows.Forms.ComboBox
        Me.DAT_VEL_MM = New System.Windows.Forms.TextBox
        Me.DAT_VOL = New System.Windows.Forms.TextBox
        Me.DAT_PAVG = New System.Windows.Forms.TextBox
        Me.DAT_ZCALC = New System.Windows.Forms.TextBox
        Me.DAT_DP = New System.Windows.Forms.TextBox
        Me.DAT_ID = New System.Windows.Forms.TextBox
        Me.CMD_CALC = New System.Windows.Forms.Button
        Me.CMD_PRINT = New System.Windows.Forms.Button
        Me.CMD_SAVE = New System.Windows.Forms.Button
        Me.CMD_CLOSE = New System.Windows.Forms.Button
        Me.CMD_SWAP = New System.Windows.Forms.Button
        Me.CMD_CON_MEN = New System.Windows.Forms.Button
        Me.FRM_CALC = New System.Windows.Forms.GroupBox
        Me.LBL_PIPESIZE = New System.Windows.Forms.Label
        Me.LBL_VEL_MM = New System.Windows.Forms.Label
        Me.LBL_ID = New System.Windows.Forms.Label
        Me.LBL_VOL = New System.Windows.Forms.Label
        Me.LBL_ZCALC = New System.Windows.Forms.Label
        Me.LBL_PAVG = New System.Windows.Forms.Label
        Me.LBL_DP = New System.Windows.Forms.Label
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_CALC_TABLE = New System.Windows.Forms.ToolStripMenuItem
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem
        Me.TAB.SuspendLayout()
        Me.TB_PIPE.SuspendLayout()
        Me.FRM_ENDCOND.SuspendLayout()
        Me.FRM_SEGMENT.SuspendLayout()
        Me.FRM_EQ.SuspendLayout()
        Me.TB_OTHER.SuspendLayout()
        Me.FRM_OTHER.SuspendLayout()
        Me.FRM_COMP.SuspendLayout()
        Me.FRM_ZFACTOR.SuspendLayout()
        Me.FRM_PIPESIZING.SuspendLayout()
        Me.TB_THERM.SuspendLayout()
        Me.FRM_THERM.SuspendLayout()
        Me.FRM_CALC.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        'CMD_HELP
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(492, 432)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(117, 25)
        Me.CMD_HELP.TabIndex = 6
        Me.CMD_HELP.Text = "&Help"
        Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
        Me.CMD_HELP.UseVisualStyleBackColor = False
        'CMD_CLEAR
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(371, 432)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(117, 25)
        Me.CMD_CLEAR.TabIndex = 5
        Me.CMD_CLEAR.Text = "Clea&r"
        Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
        Me.CMD_CLEAR.UseVisualStyleBackColor = False
        'CMD_CANCEL
        Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 460)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(141, 25)
        Me.CMD_CANCEL.TabIndex = 8
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        'TAB
        Me.TAB.Controls.Add(Me.TB_PIPE)
        Me.TAB.Controls.Add(Me.TB_OTHER)
        Me.TAB.Controls.Add(Me.TB_THERM)
        Me.TAB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TAB.ItemSize = New System.Drawing.Size(42, 18)
        Me.TAB.Location = New System.Drawing.Point(8, 4)
        Me.TAB.Name = "TAB"
        Me.TAB.SelectedIndex = 0
        Me.TAB.Size = New System.Drawing.Size(721, 285)
        Me.TAB.TabIndex = 0
        Me.TT.SetToolTip(Me.TAB, "Click To Display The Associated Data")
        'TB_PIPE
        Me.TB_PIPE.Controls.Add(Me.FRM_ENDCOND)
        Me.TB_PIPE.Controls.Add(Me.FRM_SEGMENT)
        Me.TB_PIPE.Controls.Add(Me.FRM_EQ)
        Me.TB_PIPE.Location = New System.Drawing.Point(4, 22)
        Me.TB_PIPE.Name = "TB_PIPE"
        Me.TB_PIPE.Size = New System.Drawing.Size(713, 259)
        Me.TB_PIPE.TabIndex = 0
        Me.TB_PIPE.Text = "Pipe Data"
        'FRM_ENDCOND
        Me.FRM_ENDCOND.Controls.Add(Me.DAT_Z2)
        Me.FRM_ENDCOND.Controls.Add(Me.DAT_P1)
        Me.FRM_ENDCOND.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_ENDCOND.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_ENDCOND.Controls.Add(Me.DAT_P2)
        Me.FRM_ENDCOND.Controls.Add(Me.DAT_Z1)
        Me.FRM_ENDCOND.Controls.Add(Me.DAT_T1)
        Me.FRM_ENDCOND.Controls.Add(Me.DAT_T2)
        Me.FRM_ENDCOND.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_ENDCOND.Controls.Add(Me.UNITS_P)
        Me.FRM_ENDCOND.Controls.Add(Me.LBL_Z2)
        Me.FRM_ENDCOND.Controls.Add(Me.CALC_LBL_P2)
        Me.FRM_ENDCOND.Controls.Add(Me.LBL_Z1)
        Me.FRM_ENDCOND.Controls.Add(Me.CALC_LBL_P1)
        Me.FRM_ENDCOND.Controls.Add(Me.UNITS_Z)
        Me.FRM_ENDCOND.Controls.Add(Me.UNITS_T)
        Me.FRM_ENDCOND.Controls.Add(Me.LBL_T1)
        Me.FRM_ENDCOND.Controls.Add(Me.LBL_T2)
        Me.FRM_ENDCOND.Controls.Add(Me.LBL_ENDCOND)
        Me.FRM_ENDCOND.Location = New System.Drawing.Point(392, 64)
        Me.FRM_ENDCOND.Name = "FRM_ENDCOND"
        Me.FRM_ENDCOND.Size = New System.Drawing.Size(313, 189)
        Me.FRM_ENDCOND.TabIndex = 3
        Me.FRM_ENDCOND.TabStop = False
        Me.FRM_ENDCOND.Text = "End Conditions..."
        'DAT_Z2
        Me.DAT_Z2.AcceptsReturn = True
        Me.DAT_Z2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z2.Location = New System.Drawing.Point(124, 92)
        Me.DAT_Z2.MaxLength = 0
        Me.DAT_Z2.Multiline = True
        Me.DAT_Z2.Name = "DAT_Z2"
        Me.DAT_Z2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z2.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Z2.TabIndex = 31
        Me.TT.SetToolTip(Me.DAT_Z2, "Type A Value")
        'DAT_P1
        Me.DAT_P1.AcceptsReturn = True
        Me.DAT_P1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_P1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_P1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_P1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_P1.Location = New System.Drawing.Point(124, 20)
        Me.DAT_P1.MaxLength = 0
        Me.DAT_P1.Multiline = True
        Me.DAT_P1.Name = "DAT_P1"
        Me.DAT_P1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_P1.Size = New System.Drawing.Size(81, 22)
        Me.DAT_P1.TabIndex = 22
        Me.TT.SetToolTip(Me.DAT_P1, "Type A Value")
        'UNIT_LST_PUS
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(208, 20)
        Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
        Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS.Sorted = True
        Me.UNIT_LST_PUS.TabIndex = 23
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
        'UNIT_LST_ZUS
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(208, 68)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_ZUS.TabIndex = 29
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
        'DAT_P2
        Me.DAT_P2.AcceptsReturn = True
        Me.DAT_P2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_P2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_P2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_P2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_P2.Location = New System.Drawing.Point(124, 44)
        Me.DAT_P2.MaxLength = 0
        Me.DAT_P2.Multiline = True
        Me.DAT_P2.Name = "DAT_P2"
        Me.DAT_P2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_P2.Size = New System.Drawing.Size(81, 22)
        Me.DAT_P2.TabIndex = 25
        Me.TT.SetToolTip(Me.DAT_P2, "Type A Value")
        'DAT_Z1
        Me.DAT_Z1.AcceptsReturn = True
        Me.DAT_Z1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z1.Location = New System.Drawing.Point(124, 68)
        Me.DAT_Z1.MaxLength = 0
        Me.DAT_Z1.Multiline = True
        Me.DAT_Z1.Name = "DAT_Z1"
        Me.DAT_Z1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z1.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Z1.TabIndex = 28
        Me.TT.SetToolTip(Me.DAT_Z1, "Type A Value")
        'DAT_T1
        Me.DAT_T1.AcceptsReturn = True
        Me.DAT_T1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_T1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T1.Location = New System.Drawing.Point(124, 116)
        Me.DAT_T1.MaxLength = 0
        Me.DAT_T1.Multiline = True
        Me.DAT_T1.Name = "DAT_T1"
        Me.DAT_T1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T1.Size = New System.Drawing.Size(81, 22)
        Me.DAT_T1.TabIndex = 34
        Me.TT.SetToolTip(Me.DAT_T1, "Type A Value")
        'DAT_T2
        Me.DAT_T2.AcceptsReturn = True
        Me.DAT_T2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_T2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T2.Location = New System.Drawing.Point(124, 140)
        Me.DAT_T2.MaxLength = 0
        Me.DAT_T2.Multiline = True
        Me.DAT_T2.Name = "DAT_T2"
        Me.DAT_T2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T2.Size = New System.Drawing.Size(81, 22)
        Me.DAT_T2.TabIndex = 37
        Me.TT.SetToolTip(Me.DAT_T2, "Type A Value")
        'UNIT_LST_TUS
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(208, 116)
        Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
        Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_TUS.TabIndex = 35
        Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
        'UNITS_P
        Me.UNITS_P.AutoSize = True
        Me.UNITS_P.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_P.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_P.ForeColor = System.Drawing.Color.Black
        Me.UNITS_P.Location = New System.Drawing.Point(212, 48)
        Me.UNITS_P.Name = "UNITS_P"
        Me.UNITS_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_P.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_P.TabIndex = 26
        Me.UNITS_P.Text = "Units"
        'LBL_Z2
        Me.LBL_Z2.AutoSize = True
        Me.LBL_Z2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z2.Location = New System.Drawing.Point(16, 96)
        Me.LBL_Z2.Name = "LBL_Z2"
        Me.LBL_Z2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z2.Size = New System.Drawing.Size(84, 14)
        Me.LBL_Z2.TabIndex = 30
        Me.LBL_Z2.Text = "Outlet Elevation:"
        'CALC_LBL_P2
        Me.CALC_LBL_P2.AutoSize = True
        Me.CALC_LBL_P2.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_P2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_P2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_P2.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_P2.Location = New System.Drawing.Point(16, 48)
        Me.CALC_LBL_P2.Name = "CALC_LBL_P2"
        Me.CALC_LBL_P2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_P2.Size = New System.Drawing.Size(85, 14)
        Me.CALC_LBL_P2.TabIndex = 24
        Me.CALC_LBL_P2.Tag = "6"
        Me.CALC_LBL_P2.Text = "Outlet Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_P2, "Click To Indicate As Calculated Item")
        'LBL_Z1
        Me.LBL_Z1.AutoSize = True
        Me.LBL_Z1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z1.Location = New System.Drawing.Point(16, 72)
        Me.LBL_Z1.Name = "LBL_Z1"
        Me.LBL_Z1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z1.Size = New System.Drawing.Size(75, 14)
        Me.LBL_Z1.TabIndex = 27
        Me.LBL_Z1.Text = "Inlet Elevation:"
        'CALC_LBL_P1
        Me.CALC_LBL_P1.AutoSize = True
        Me.CALC_LBL_P1.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_P1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_P1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_P1.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_P1.Location = New System.Drawing.Point(16, 24)
        Me.CALC_LBL_P1.Name = "CALC_LBL_P1"
        Me.CALC_LBL_P1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_P1.Size = New System.Drawing.Size(76, 14)
        Me.CALC_LBL_P1.TabIndex = 21
        Me.CALC_LBL_P1.Tag = "5"
        Me.CALC_LBL_P1.Text = "Inlet Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_P1, "Click To Indicate As Calculated Item")
        'UNITS_Z
        Me.UNITS_Z.AutoSize = True
        Me.UNITS_Z.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_Z.ForeColor = System.Drawing.Color.Black
        Me.UNITS_Z.Location = New System.Drawing.Point(212, 96)
        Me.UNITS_Z.Name = "UNITS_Z"
        Me.UNITS_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_Z.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_Z.TabIndex = 32
        Me.UNITS_Z.Text = "Units"
        'UNITS_T
        Me.UNITS_T.AutoSize = True
        Me.UNITS_T.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_T.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_T.ForeColor = System.Drawing.Color.Black
        Me.UNITS_T.Location = New System.Drawing.Point(212, 144)
        Me.UNITS_T.Name = "UNITS_T"
        Me.UNITS_T.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_T.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_T.TabIndex = 38
        Me.UNITS_T.Text = "Units"
        'LBL_T1
        Me.LBL_T1.AutoSize = True
        Me.LBL_T1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_T1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_T1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_T1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_T1.Location = New System.Drawing.Point(16, 120)
        Me.LBL_T1.Name = "LBL_T1"
        Me.LBL_T1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_T1.Size = New System.Drawing.Size(92, 14)
        Me.LBL_T1.TabIndex = 33
        Me.LBL_T1.Text = "Inlet Temperature:"
        'LBL_T2
        Me.LBL_T2.AutoSize = True
        Me.LBL_T2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_T2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_T2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_T2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_T2.Location = New System.Drawing.Point(16, 144)
        Me.LBL_T2.Name = "LBL_T2"
        Me.LBL_T2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_T2.Size = New System.Drawing.Size(101, 14)
        Me.LBL_T2.TabIndex = 36
        Me.LBL_T2.Text = "Outlet Temperature:"
        'LBL_ENDCOND
        Me.LBL_ENDCOND.AutoSize = True
        Me.LBL_ENDCOND.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ENDCOND.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ENDCOND.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ENDCOND.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ENDCOND.Location = New System.Drawing.Point(396, 12)
        Me.LBL_ENDCOND.Name = "LBL_ENDCOND"
        Me.LBL_ENDCOND.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ENDCOND.Size = New System.Drawing.Size(87, 14)
        Me.LBL_ENDCOND.TabIndex = 20
        Me.LBL_ENDCOND.Text = "End Conditions..."
        'FRM_SEGMENT
        Me.FRM_SEGMENT.Controls.Add(Me.CMD_PIPE_INFO)
        Me.FRM_SEGMENT.Controls.Add(Me.CMD_SEL_PIPE)
        Me.FRM_SEGMENT.Controls.Add(Me.DAT_E)
        Me.FRM_SEGMENT.Controls.Add(Me.DAT_L)
        Me.FRM_SEGMENT.Controls.Add(Me.DAT_LST_D)
        Me.FRM_SEGMENT.Controls.Add(Me.UNIT_LST_DUS)
        Me.FRM_SEGMENT.Controls.Add(Me.UNIT_LST_LUS)
        Me.FRM_SEGMENT.Controls.Add(Me.DAT_R)
        Me.FRM_SEGMENT.Controls.Add(Me.DAT_Q)
        Me.FRM_SEGMENT.Controls.Add(Me.UNIT_LST_EUS)
        Me.FRM_SEGMENT.Controls.Add(Me.UNIT_LST_RUS)
        Me.FRM_SEGMENT.Controls.Add(Me.UNIT_LST_QUS)
        Me.FRM_SEGMENT.Controls.Add(Me.LBL_SONIC)
        Me.FRM_SEGMENT.Controls.Add(Me.CALC_LBL_D)
        Me.FRM_SEGMENT.Controls.Add(Me.CALC_LBL_L)
        Me.FRM_SEGMENT.Controls.Add(Me.CALC_LBL_Q)
        Me.FRM_SEGMENT.Controls.Add(Me.CALC_LBL_E)
        Me.FRM_SEGMENT.Controls.Add(Me.CALC_LBL_R)
        Me.FRM_SEGMENT.Location = New System.Drawing.Point(8, 64)
        Me.FRM_SEGMENT.Name = "FRM_SEGMENT"
        Me.FRM_SEGMENT.Size = New System.Drawing.Size(376, 189)
        Me.FRM_SEGMENT.TabIndex = 2
        Me.FRM_SEGMENT.TabStop = False
        Me.FRM_SEGMENT.Text = "Segment Data..."
        'CMD_PIPE_INFO
        Me.CMD_PIPE_INFO.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PIPE_INFO.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PIPE_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PIPE_INFO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PIPE_INFO.Location = New System.Drawing.Point(354, 20)
        Me.CMD_PIPE_INFO.Name = "CMD_PIPE_INFO"
        Me.CMD_PIPE_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PIPE_INFO.Size = New System.Drawing.Size(13, 20)
        Me.CMD_PIPE_INFO.TabIndex = 6
        Me.CMD_PIPE_INFO.Text = "i"
        Me.TT.SetToolTip(Me.CMD_PIPE_INFO, "Click To Display The Device Data")
        Me.CMD_PIPE_INFO.UseVisualStyleBackColor = False
        'CMD_SEL_PIPE
        Me.CMD_SEL_PIPE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_PIPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_PIPE.Location = New System.Drawing.Point(73, 20)
        Me.CMD_SEL_PIPE.Name = "CMD_SEL_PIPE"
        Me.CMD_SEL_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_PIPE.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_PIPE.TabIndex = 3
        Me.CMD_SEL_PIPE.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_PIPE, "Click To Display A Selection Screen")
        Me.CMD_SEL_PIPE.UseVisualStyleBackColor = False
        'DAT_E
        Me.DAT_E.AcceptsReturn = True
        Me.DAT_E.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_E.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_E.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_E.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_E.Location = New System.Drawing.Point(88, 68)
        Me.DAT_E.MaxLength = 0
        Me.DAT_E.Multiline = True
        Me.DAT_E.Name = "DAT_E"
        Me.DAT_E.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_E.Size = New System.Drawing.Size(174, 22)
        Me.DAT_E.TabIndex = 11
        Me.TT.SetToolTip(Me.DAT_E, "Type A Value")
        'DAT_L
        Me.DAT_L.AcceptsReturn = True
        Me.DAT_L.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_L.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_L.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_L.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_L.Location = New System.Drawing.Point(88, 44)
        Me.DAT_L.MaxLength = 0
        Me.DAT_L.Multiline = True
        Me.DAT_L.Name = "DAT_L"
        Me.DAT_L.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_L.Size = New System.Drawing.Size(174, 22)
        Me.DAT_L.TabIndex = 8
        Me.TT.SetToolTip(Me.DAT_L, "Type A Value")
        'DAT_LST_D
        Me.DAT_LST_D.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_D.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_D.Location = New System.Drawing.Point(88, 20)
        Me.DAT_LST_D.Name = "DAT_LST_D"
        Me.DAT_LST_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_D.Size = New System.Drawing.Size(174, 22)
        Me.DAT_LST_D.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_LST_D, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection " & _
                    "Screen")
        'UNIT_LST_DUS
        Me.UNIT_LST_DUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DUS.Location = New System.Drawing.Point(264, 20)
        Me.UNIT_LST_DUS.Name = "UNIT_LST_DUS"
        Me.UNIT_LST_DUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_DUS.TabIndex = 5
        Me.TT.SetToolTip(Me.UNIT_LST_DUS, "Dimensional Units - Select A Unit From The List")
        'UNIT_LST_LUS
        Me.UNIT_LST_LUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_LUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_LUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_LUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_LUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_LUS.Location = New System.Drawing.Point(264, 44)
        Me.UNIT_LST_LUS.Name = "UNIT_LST_LUS"
        Me.UNIT_LST_LUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_LUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_LUS.TabIndex = 9
        Me.TT.SetToolTip(Me.UNIT_LST_LUS, "Dimensional Units - Select A Unit From The List")
        'DAT_R
        Me.DAT_R.AcceptsReturn = True
        Me.DAT_R.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_R.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_R.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_R.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_R.Location = New System.Drawing.Point(88, 92)
        Me.DAT_R.MaxLength = 0
        Me.DAT_R.Multiline = True
        Me.DAT_R.Name = "DAT_R"
        Me.DAT_R.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_R.Size = New System.Drawing.Size(174, 22)
        Me.DAT_R.TabIndex = 14
        Me.DAT_R.Text = " "
        Me.TT.SetToolTip(Me.DAT_R, "Type A Value")
        'DAT_Q
        Me.DAT_Q.AcceptsReturn = True
        Me.DAT_Q.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Q.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q.Location = New System.Drawing.Point(88, 116)
        Me.DAT_Q.MaxLength = 0
        Me.DAT_Q.Multiline = True
        Me.DAT_Q.Name = "DAT_Q"
        Me.DAT_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q.Size = New System.Drawing.Size(174, 22)
        Me.DAT_Q.TabIndex = 17
        Me.TT.SetToolTip(Me.DAT_Q, "Type A Value")
        'UNIT_LST_EUS
        Me.UNIT_LST_EUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_EUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_EUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_EUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_EUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_EUS.Location = New System.Drawing.Point(264, 68)
        Me.UNIT_LST_EUS.Name = "UNIT_LST_EUS"
        Me.UNIT_LST_EUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_EUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_EUS.TabIndex = 12
        Me.TT.SetToolTip(Me.UNIT_LST_EUS, "Dimensional Units - Select A Unit From The List")
        'UNIT_LST_RUS
        Me.UNIT_LST_RUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_RUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_RUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_RUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_RUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_RUS.Location = New System.Drawing.Point(264, 92)
        Me.UNIT_LST_RUS.Name = "UNIT_LST_RUS"
        Me.UNIT_LST_RUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_RUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_RUS.TabIndex = 15
        Me.TT.SetToolTip(Me.UNIT_LST_RUS, "Dimensional Units - Select A Unit From The List")
        'UNIT_LST_QUS
        Me.UNIT_LST_QUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_QUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_QUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_QUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_QUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_QUS.Location = New System.Drawing.Point(264, 116)
        Me.UNIT_LST_QUS.Name = "UNIT_LST_QUS"
        Me.UNIT_LST_QUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_QUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_QUS.TabIndex = 18
        Me.TT.SetToolTip(Me.UNIT_LST_QUS, "Dimensional Units - Select A Unit From The List")
        'LBL_SONIC
        Me.LBL_SONIC.AutoSize = True
        Me.LBL_SONIC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SONIC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SONIC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SONIC.ForeColor = System.Drawing.Color.Red
        Me.LBL_SONIC.Location = New System.Drawing.Point(16, 144)
        Me.LBL_SONIC.Name = "LBL_SONIC"
        Me.LBL_SONIC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SONIC.Size = New System.Drawing.Size(315, 14)
        Me.LBL_SONIC.TabIndex = 19
        Me.LBL_SONIC.Text = "* Flow Limited To Sonic - Actual Outlet Pressure > Entered Value"
        Me.LBL_SONIC.Visible = False
        'CALC_LBL_D
        Me.CALC_LBL_D.AutoSize = True
        Me.CALC_LBL_D.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_D.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_D.Location = New System.Drawing.Point(16, 24)
        Me.CALC_LBL_D.Name = "CALC_LBL_D"
        Me.CALC_LBL_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_D.Size = New System.Drawing.Size(52, 14)
        Me.CALC_LBL_D.TabIndex = 2
        Me.CALC_LBL_D.Tag = "0"
        Me.CALC_LBL_D.Text = "Diameter:"
        Me.TT.SetToolTip(Me.CALC_LBL_D, "Click To Indicate As Calculated Item")
        'CALC_LBL_L
        Me.CALC_LBL_L.AutoSize = True
        Me.CALC_LBL_L.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_L.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_L.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_L.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_L.Location = New System.Drawing.Point(16, 48)
        Me.CALC_LBL_L.Name = "CALC_LBL_L"
        Me.CALC_LBL_L.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_L.Size = New System.Drawing.Size(43, 14)
        Me.CALC_LBL_L.TabIndex = 7
        Me.CALC_LBL_L.Tag = "1"
        Me.CALC_LBL_L.Text = "Length:"
        Me.TT.SetToolTip(Me.CALC_LBL_L, "Click To Indicate As Calculated Item")
        'CALC_LBL_Q
        Me.CALC_LBL_Q.AutoSize = True
        Me.CALC_LBL_Q.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_Q.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_Q.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_Q.Location = New System.Drawing.Point(16, 120)
        Me.CALC_LBL_Q.Name = "CALC_LBL_Q"
        Me.CALC_LBL_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_Q.Size = New System.Drawing.Size(59, 14)
        Me.CALC_LBL_Q.TabIndex = 16
        Me.CALC_LBL_Q.Tag = "4"
        Me.CALC_LBL_Q.Text = "Flow Rate:"
        Me.TT.SetToolTip(Me.CALC_LBL_Q, "Click To Indicate As Calculated Item")
        'CALC_LBL_E
        Me.CALC_LBL_E.AutoSize = True
        Me.CALC_LBL_E.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_E.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_E.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_E.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_E.Location = New System.Drawing.Point(16, 72)
        Me.CALC_LBL_E.Name = "CALC_LBL_E"
        Me.CALC_LBL_E.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_E.Size = New System.Drawing.Size(58, 14)
        Me.CALC_LBL_E.TabIndex = 10
        Me.CALC_LBL_E.Tag = "2"
        Me.CALC_LBL_E.Text = "Efficiency:"
        Me.TT.SetToolTip(Me.CALC_LBL_E, "Click To Indicate As Calculated Item")
        'CALC_LBL_R
        Me.CALC_LBL_R.AutoSize = True
        Me.CALC_LBL_R.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_R.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_R.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_R.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_R.Location = New System.Drawing.Point(16, 96)
        Me.CALC_LBL_R.Name = "CALC_LBL_R"
        Me.CALC_LBL_R.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_R.Size = New System.Drawing.Size(65, 14)
        Me.CALC_LBL_R.TabIndex = 13
        Me.CALC_LBL_R.Tag = "3"
        Me.CALC_LBL_R.Text = "Roughness:"
        Me.TT.SetToolTip(Me.CALC_LBL_R, "Click To Indicate As Calculated Item")
        'FRM_EQ
        Me.FRM_EQ.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_EQ.Controls.Add(Me.LST_METHOD)
        Me.FRM_EQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_EQ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_EQ.Location = New System.Drawing.Point(8, 4)
        Me.FRM_EQ.Name = "FRM_EQ"
        Me.FRM_EQ.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_EQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_EQ.Size = New System.Drawing.Size(697, 57)
        Me.FRM_EQ.TabIndex = 0
        Me.FRM_EQ.TabStop = False
        Me.FRM_EQ.Text = "Pipe Flow Equation..."
        'LST_METHOD
        Me.LST_METHOD.BackColor = System.Drawing.SystemColors.Window
        Me.LST_METHOD.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_METHOD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_METHOD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_METHOD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_METHOD.Location = New System.Drawing.Point(16, 22)
        Me.LST_METHOD.Name = "LST_METHOD"
        Me.LST_METHOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_METHOD.Size = New System.Drawing.Size(669, 22)
        Me.LST_METHOD.TabIndex = 0
        Me.TT.SetToolTip(Me.LST_METHOD, "Select An Item From The List")
        'TB_OTHER
        Me.TB_OTHER.Controls.Add(Me.FRM_OTHER)
        Me.TB_OTHER.Location = New System.Drawing.Point(4, 22)
        Me.TB_OTHER.Name = "TB_OTHER"
        Me.TB_OTHER.Size = New System.Drawing.Size(713, 259)
        Me.TB_OTHER.TabIndex = 1
        Me.TB_OTHER.Text = "Other Data"
        'FRM_OTHER
        Me.FRM_OTHER.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_OTHER.Controls.Add(Me.FRM_COMP)
        Me.FRM_OTHER.Controls.Add(Me.FRM_ZFACTOR)
        Me.FRM_OTHER.Controls.Add(Me.FRM_PIPESIZING)
        Me.FRM_OTHER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_OTHER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_OTHER.Location = New System.Drawing.Point(8, 4)
        Me.FRM_OTHER.Name = "FRM_OTHER"
        Me.FRM_OTHER.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_OTHER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_OTHER.Size = New System.Drawing.Size(697, 249)
        Me.FRM_OTHER.TabIndex = 0
        Me.FRM_OTHER.TabStop = False
        'FRM_COMP
        Me.FRM_COMP.Controls.Add(Me.CK_COMP)
        Me.FRM_COMP.Controls.Add(Me.CMD_CLR)
        Me.FRM_COMP.Controls.Add(Me.CMD_INS)
        Me.FRM_COMP.Controls.Add(Me.CMD_DEL)
        Me.FRM_COMP.Controls.Add(Me.CMD_ADD)
        Me.FRM_COMP.Controls.Add(Me.COMP)
        Me.FRM_COMP.Controls.Add(Me.DAT_L_ADD)
        Me.FRM_COMP.Controls.Add(Me.LBL_L_ADD)
        Me.FRM_COMP.Controls.Add(Me.UNITS_L)
        Me.FRM_COMP.Location = New System.Drawing.Point(12, 13)
        Me.FRM_COMP.Name = "FRM_COMP"
        Me.FRM_COMP.Size = New System.Drawing.Size(336, 224)
        Me.FRM_COMP.TabIndex = 1
        Me.FRM_COMP.TabStop = False
        Me.FRM_COMP.Text = "Additional Components..."
        'CK_COMP
        Me.CK_COMP.BackColor = System.Drawing.SystemColors.Control
        Me.CK_COMP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_COMP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_COMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_COMP.Location = New System.Drawing.Point(16, 200)
        Me.CK_COMP.Name = "CK_COMP"
        Me.CK_COMP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_COMP.Size = New System.Drawing.Size(205, 17)
        Me.CK_COMP.TabIndex = 8
        Me.CK_COMP.Text = "Ignore Components"
        Me.TT.SetToolTip(Me.CK_COMP, "Select To Indicate The Components Will Be Ignored")
        Me.CK_COMP.UseVisualStyleBackColor = False
        'CMD_CLR
        Me.CMD_CLR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLR.Location = New System.Drawing.Point(171, 143)
        Me.CMD_CLR.Name = "CMD_CLR"
        Me.CMD_CLR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLR.Size = New System.Drawing.Size(150, 25)
        Me.CMD_CLR.TabIndex = 4
        Me.CMD_CLR.Text = "Clear"
        Me.TT.SetToolTip(Me.CMD_CLR, "Click To Clear The List")
        Me.CMD_CLR.UseVisualStyleBackColor = False
        'CMD_INS
        Me.CMD_INS.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INS.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INS.Location = New System.Drawing.Point(16, 143)
        Me.CMD_INS.Name = "CMD_INS"
        Me.CMD_INS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INS.Size = New System.Drawing.Size(151, 25)
        Me.CMD_INS.TabIndex = 3
        Me.CMD_INS.Text = "Insert"
        Me.TT.SetToolTip(Me.CMD_INS, "Click To Insert An Item To The List")
        Me.CMD_INS.UseVisualStyleBackColor = False
        'CMD_DEL
        Me.CMD_DEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_DEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_DEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_DEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_DEL.Location = New System.Drawing.Point(171, 115)
        Me.CMD_DEL.Name = "CMD_DEL"
        Me.CMD_DEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_DEL.Size = New System.Drawing.Size(150, 25)
        Me.CMD_DEL.TabIndex = 2
        Me.CMD_DEL.Text = "Delete"
        Me.TT.SetToolTip(Me.CMD_DEL, "Click To Delete The Selected Item From The List")
        Me.CMD_DEL.UseVisualStyleBackColor = False
        'CMD_ADD
        Me.CMD_ADD.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_ADD.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ADD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ADD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ADD.Location = New System.Drawing.Point(16, 115)
        Me.CMD_ADD.Name = "CMD_ADD"
        Me.CMD_ADD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ADD.Size = New System.Drawing.Size(151, 25)
        Me.CMD_ADD.TabIndex = 1
        Me.CMD_ADD.Text = "Add"
        Me.TT.SetToolTip(Me.CMD_ADD, "Click To Add An Item To The List")
        Me.CMD_ADD.UseVisualStyleBackColor = False
        'COMP
        Me.COMP.BackColor = System.Drawing.SystemColors.Window
        Me.COMP.Cursor = System.Windows.Forms.Cursors.Default
        Me.COMP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.COMP.ItemHeight = 14
        Me.COMP.Location = New System.Drawing.Point(16, 20)
        Me.COMP.Name = "COMP"
        Me.COMP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.COMP.Size = New System.Drawing.Size(305, 88)
        Me.COMP.TabIndex = 0
        Me.TT.SetToolTip(Me.COMP, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        'DAT_L_ADD
        Me.DAT_L_ADD.AcceptsReturn = True
        Me.DAT_L_ADD.BackColor = System.Drawing.Color.Yellow
        Me.DAT_L_ADD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_L_ADD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_L_ADD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_L_ADD.Location = New System.Drawing.Point(124, 172)
        Me.DAT_L_ADD.MaxLength = 0
        Me.DAT_L_ADD.Multiline = True
        Me.DAT_L_ADD.Name = "DAT_L_ADD"
        Me.DAT_L_ADD.ReadOnly = True
        Me.DAT_L_ADD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_L_ADD.Size = New System.Drawing.Size(109, 22)
        Me.DAT_L_ADD.TabIndex = 6
        Me.DAT_L_ADD.TabStop = False
        Me.TT.SetToolTip(Me.DAT_L_ADD, "Calculated Value")
        'LBL_L_ADD
        Me.LBL_L_ADD.AutoSize = True
        Me.LBL_L_ADD.BackColor = System.Drawing.Color.Transparent
        Me.LBL_L_ADD.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_L_ADD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_L_ADD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_L_ADD.Location = New System.Drawing.Point(16, 176)
        Me.LBL_L_ADD.Name = "LBL_L_ADD"
        Me.LBL_L_ADD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_L_ADD.Size = New System.Drawing.Size(93, 14)
        Me.LBL_L_ADD.TabIndex = 5
        Me.LBL_L_ADD.Text = "Additional Length:"
        'UNITS_L
        Me.UNITS_L.AutoSize = True
        Me.UNITS_L.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_L.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_L.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_L.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_L.Location = New System.Drawing.Point(238, 176)
        Me.UNITS_L.Name = "UNITS_L"
        Me.UNITS_L.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_L.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_L.TabIndex = 7
        Me.UNITS_L.Text = "Units"
        'FRM_ZFACTOR
        Me.FRM_ZFACTOR.Controls.Add(Me.DAT_ZF)
        Me.FRM_ZFACTOR.Controls.Add(Me.DAT_ZB)
        Me.FRM_ZFACTOR.Controls.Add(Me.LBL_ZF)
        Me.FRM_ZFACTOR.Controls.Add(Me.LBL_ZB)
        Me.FRM_ZFACTOR.Location = New System.Drawing.Point(360, 129)
        Me.FRM_ZFACTOR.Name = "FRM_ZFACTOR"
        Me.FRM_ZFACTOR.Size = New System.Drawing.Size(324, 108)
        Me.FRM_ZFACTOR.TabIndex = 3
        Me.FRM_ZFACTOR.TabStop = False
        Me.FRM_ZFACTOR.Text = "Compressibility Factor..."
        'DAT_ZF
        Me.DAT_ZF.AcceptsReturn = True
        Me.DAT_ZF.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_ZF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ZF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ZF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ZF.Location = New System.Drawing.Point(120, 44)
        Me.DAT_ZF.MaxLength = 0
        Me.DAT_ZF.Multiline = True
        Me.DAT_ZF.Name = "DAT_ZF"
        Me.DAT_ZF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ZF.Size = New System.Drawing.Size(185, 22)
        Me.DAT_ZF.TabIndex = 3
        Me.TT.SetToolTip(Me.DAT_ZF, "Type A Value")
        'DAT_ZB
        Me.DAT_ZB.AcceptsReturn = True
        Me.DAT_ZB.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_ZB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ZB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ZB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ZB.Location = New System.Drawing.Point(120, 20)
        Me.DAT_ZB.MaxLength = 0
        Me.DAT_ZB.Multiline = True
        Me.DAT_ZB.Name = "DAT_ZB"
        Me.DAT_ZB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ZB.Size = New System.Drawing.Size(185, 22)
        Me.DAT_ZB.TabIndex = 1
        Me.TT.SetToolTip(Me.DAT_ZB, "Type A Value")
        'LBL_ZF
        Me.LBL_ZF.AutoSize = True
        Me.LBL_ZF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ZF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ZF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ZF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ZF.Location = New System.Drawing.Point(16, 48)
        Me.LBL_ZF.Name = "LBL_ZF"
        Me.LBL_ZF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ZF.Size = New System.Drawing.Size(48, 14)
        Me.LBL_ZF.TabIndex = 2
        Me.LBL_ZF.Text = "Flowing:"
        'LBL_ZB
        Me.LBL_ZB.AutoSize = True
        Me.LBL_ZB.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ZB.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ZB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ZB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ZB.Location = New System.Drawing.Point(16, 24)
        Me.LBL_ZB.Name = "LBL_ZB"
        Me.LBL_ZB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ZB.Size = New System.Drawing.Size(35, 14)
        Me.LBL_ZB.TabIndex = 0
        Me.LBL_ZB.Text = "Base:"
        'FRM_PIPESIZING
        Me.FRM_PIPESIZING.Controls.Add(Me.LBL_MTRL)
        Me.FRM_PIPESIZING.Controls.Add(Me.CK_PIPESIZE)
        Me.FRM_PIPESIZING.Controls.Add(Me.DAT_VEL_ALLOW)
        Me.FRM_PIPESIZING.Controls.Add(Me.LST_SIZEGRP)
        Me.FRM_PIPESIZING.Controls.Add(Me.UNITS_VEL)
        Me.FRM_PIPESIZING.Controls.Add(Me.LBL_VEL_ALLOW)
        Me.FRM_PIPESIZING.Location = New System.Drawing.Point(360, 13)
        Me.FRM_PIPESIZING.Name = "FRM_PIPESIZING"
        Me.FRM_PIPESIZING.Size = New System.Drawing.Size(324, 111)
        Me.FRM_PIPESIZING.TabIndex = 2
        Me.FRM_PIPESIZING.TabStop = False
        Me.FRM_PIPESIZING.Text = "Pipe Sizing Data..."
        'LBL_MTRL
        Me.LBL_MTRL.AutoSize = True
        Me.LBL_MTRL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MTRL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MTRL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MTRL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MTRL.Location = New System.Drawing.Point(16, 24)
        Me.LBL_MTRL.Name = "LBL_MTRL"
        Me.LBL_MTRL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MTRL.Size = New System.Drawing.Size(70, 14)
        Me.LBL_MTRL.TabIndex = 0
        Me.LBL_MTRL.Text = "Pipe Material:"
        'CK_PIPESIZE
        Me.CK_PIPESIZE.BackColor = System.Drawing.SystemColors.Control
        Me.CK_PIPESIZE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_PIPESIZE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_PIPESIZE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_PIPESIZE.Location = New System.Drawing.Point(16, 68)
        Me.CK_PIPESIZE.Name = "CK_PIPESIZE"
        Me.CK_PIPESIZE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_PIPESIZE.Size = New System.Drawing.Size(205, 17)
        Me.CK_PIPESIZE.TabIndex = 6
        Me.CK_PIPESIZE.Text = "Use A Single Pipe Size Only"
        Me.TT.SetToolTip(Me.CK_PIPESIZE, "Select To Only Use A Single Pipe Size")
        Me.CK_PIPESIZE.UseVisualStyleBackColor = False
        'DAT_VEL_ALLOW
        Me.DAT_VEL_ALLOW.AcceptsReturn = True
        Me.DAT_VEL_ALLOW.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_VEL_ALLOW.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VEL_ALLOW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VEL_ALLOW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VEL_ALLOW.Location = New System.Drawing.Point(120, 44)
        Me.DAT_VEL_ALLOW.MaxLength = 0
        Me.DAT_VEL_ALLOW.Multiline = True
        Me.DAT_VEL_ALLOW.Name = "DAT_VEL_ALLOW"
        Me.DAT_VEL_ALLOW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VEL_ALLOW.Size = New System.Drawing.Size(81, 22)
        Me.DAT_VEL_ALLOW.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_VEL_ALLOW, "Type A Value")
        'LST_SIZEGRP
        Me.LST_SIZEGRP.BackColor = System.Drawing.SystemColors.Window
        Me.LST_SIZEGRP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_SIZEGRP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_SIZEGRP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_SIZEGRP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_SIZEGRP.Location = New System.Drawing.Point(120, 20)
        Me.LST_SIZEGRP.Name = "LST_SIZEGRP"
        Me.LST_SIZEGRP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_SIZEGRP.Size = New System.Drawing.Size(185, 22)
        Me.LST_SIZEGRP.TabIndex = 2
        Me.TT.SetToolTip(Me.LST_SIZEGRP, "Select An Item From The List Or Click '?' To Display A Selection Screen")
        'UNITS_VEL
        Me.UNITS_VEL.AutoSize = True
        Me.UNITS_VEL.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_VEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_VEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_VEL.ForeColor = System.Drawing.Color.Black
        Me.UNITS_VEL.Location = New System.Drawing.Point(208, 48)
        Me.UNITS_VEL.Name = "UNITS_VEL"
        Me.UNITS_VEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_VEL.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_VEL.TabIndex = 5
        Me.UNITS_VEL.Text = "Units"
        'LBL_VEL_ALLOW
        Me.LBL_VEL_ALLOW.AutoSize = True
        Me.LBL_VEL_ALLOW.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VEL_ALLOW.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VEL_ALLOW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VEL_ALLOW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VEL_ALLOW.Location = New System.Drawing.Point(16, 48)
        Me.LBL_VEL_ALLOW.Name = "LBL_VEL_ALLOW"
        Me.LBL_VEL_ALLOW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VEL_ALLOW.Size = New System.Drawing.Size(99, 14)
        Me.LBL_VEL_ALLOW.TabIndex = 3
        Me.LBL_VEL_ALLOW.Text = "Allowable Velocity:"
        'TB_THERM
        Me.TB_THERM.Controls.Add(Me.FRM_THERM)
        Me.TB_THERM.Location = New System.Drawing.Point(4, 22)
        Me.TB_THERM.Name = "TB_THERM"
        Me.TB_THERM.Size = New System.Drawing.Size(713, 259)
        Me.TB_THERM.TabIndex = 2
        Me.TB_THERM.Text = "Heat Loss/Gain Data"
        'FRM_THERM
        Me.FRM_THERM.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_THERM.Controls.Add(Me.UNIT_LST_14)
        Me.FRM_THERM.Controls.Add(Me.CMD_18)
        Me.FRM_THERM.Controls.Add(Me.CMD_17)
        Me.FRM_THERM.Controls.Add(Me.CMD_16)
        Me.FRM_THERM.Controls.Add(Me.CMD_15)
        Me.FRM_THERM.Controls.Add(Me.CMD_14)
        Me.FRM_THERM.Controls.Add(Me.CMD_13)
        Me.FRM_THERM.Controls.Add(Me.CMD_12)
        Me.FRM_THERM.Controls.Add(Me.CMD_11)
        Me.FRM_THERM.Controls.Add(Me.DAT_16)
        Me.FRM_THERM.Controls.Add(Me.DAT_18)
        Me.FRM_THERM.Controls.Add(Me.DAT_17)
        Me.FRM_THERM.Controls.Add(Me.DAT_15)
        Me.FRM_THERM.Controls.Add(Me.LST_H_METHOD)
        Me.FRM_THERM.Controls.Add(Me.DAT_11)
        Me.FRM_THERM.Controls.Add(Me.CK_JT)
        Me.FRM_THERM.Controls.Add(Me.DAT_12)
        Me.FRM_THERM.Controls.Add(Me.DAT_13)
        Me.FRM_THERM.Controls.Add(Me.DAT_14)
        Me.FRM_THERM.Controls.Add(Me.UNIT_LST_12)
        Me.FRM_THERM.Controls.Add(Me.LBL_18)
        Me.FRM_THERM.Controls.Add(Me.UNITS_18)
        Me.FRM_THERM.Controls.Add(Me.LBL_17)
        Me.FRM_THERM.Controls.Add(Me.UNITS_17)
        Me.FRM_THERM.Controls.Add(Me.LBL_16)
        Me.FRM_THERM.Controls.Add(Me.UNITS_16)
        Me.FRM_THERM.Controls.Add(Me.LBL_15)
        Me.FRM_THERM.Controls.Add(Me.UNITS_15)
        Me.FRM_THERM.Controls.Add(Me.LBL_11)
        Me.FRM_THERM.Controls.Add(Me.LBL_H_METHOD)
        Me.FRM_THERM.Controls.Add(Me.UNITS_11)
        Me.FRM_THERM.Controls.Add(Me.UNITS_13)
        Me.FRM_THERM.Controls.Add(Me.UNITS_14)
        Me.FRM_THERM.Controls.Add(Me.UNITS_12)
        Me.FRM_THERM.Controls.Add(Me.LBL_12)
        Me.FRM_THERM.Controls.Add(Me.LBL_13)
        Me.FRM_THERM.Controls.Add(Me.LBL_14)
        Me.FRM_THERM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_THERM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_THERM.Location = New System.Drawing.Point(8, 4)
        Me.FRM_THERM.Name = "FRM_THERM"
        Me.FRM_THERM.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_THERM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_THERM.Size = New System.Drawing.Size(697, 249)
        Me.FRM_THERM.TabIndex = 0
        Me.FRM_THERM.TabStop = False
        'UNIT_LST_14
        Me.UNIT_LST_14.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_14.Location = New System.Drawing.Point(276, 116)
        Me.UNIT_LST_14.Name = "UNIT_LST_14"
        Me.UNIT_LST_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_14.Size = New System.Drawing.Size(97, 22)
        Me.UNIT_LST_14.TabIndex = 20
        Me.TT.SetToolTip(Me.UNIT_LST_14, "Dimensional Units - Select A Unit From The List")
        'CMD_18
        Me.CMD_18.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_18.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_18.Location = New System.Drawing.Point(172, 212)
        Me.CMD_18.Name = "CMD_18"
        Me.CMD_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_18.Size = New System.Drawing.Size(13, 20)
        Me.CMD_18.TabIndex = 35
        Me.CMD_18.Text = "?"
        Me.TT.SetToolTip(Me.CMD_18, "Click To Display A Selection Screen")
        Me.CMD_18.UseVisualStyleBackColor = False
        Me.CMD_18.Visible = False
        'CMD_17
        Me.CMD_17.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_17.Location = New System.Drawing.Point(172, 188)
        Me.CMD_17.Name = "CMD_17"
        Me.CMD_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_17.Size = New System.Drawing.Size(13, 20)
        Me.CMD_17.TabIndex = 31
        Me.CMD_17.Text = "?"
        Me.TT.SetToolTip(Me.CMD_17, "Click To Display A Selection Screen")
        Me.CMD_17.UseVisualStyleBackColor = False
        Me.CMD_17.Visible = False
        'CMD_16
        Me.CMD_16.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_16.Location = New System.Drawing.Point(172, 164)
        Me.CMD_16.Name = "CMD_16"
        Me.CMD_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_16.Size = New System.Drawing.Size(13, 20)
        Me.CMD_16.TabIndex = 27
        Me.CMD_16.Text = "?"
        Me.TT.SetToolTip(Me.CMD_16, "Click To Display A Selection Screen")
        Me.CMD_16.UseVisualStyleBackColor = False
        Me.CMD_16.Visible = False
        'CMD_15
        Me.CMD_15.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_15.Location = New System.Drawing.Point(172, 140)
        Me.CMD_15.Name = "CMD_15"
        Me.CMD_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_15.Size = New System.Drawing.Size(13, 20)
        Me.CMD_15.TabIndex = 23
        Me.CMD_15.Text = "?"
        Me.TT.SetToolTip(Me.CMD_15, "Click To Display A Selection Screen")
        Me.CMD_15.UseVisualStyleBackColor = False
        Me.CMD_15.Visible = False
        'CMD_14
        Me.CMD_14.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_14.Location = New System.Drawing.Point(172, 116)
        Me.CMD_14.Name = "CMD_14"
        Me.CMD_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_14.Size = New System.Drawing.Size(13, 20)
        Me.CMD_14.TabIndex = 18
        Me.CMD_14.Text = "?"
        Me.TT.SetToolTip(Me.CMD_14, "Click To Display A Selection Screen")
        Me.CMD_14.UseVisualStyleBackColor = False
        Me.CMD_14.Visible = False
        'CMD_13
        Me.CMD_13.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_13.Location = New System.Drawing.Point(172, 92)
        Me.CMD_13.Name = "CMD_13"
        Me.CMD_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_13.Size = New System.Drawing.Size(13, 20)
        Me.CMD_13.TabIndex = 14
        Me.CMD_13.Text = "?"
        Me.TT.SetToolTip(Me.CMD_13, "Click To Display A Selection Screen")
        Me.CMD_13.UseVisualStyleBackColor = False
        Me.CMD_13.Visible = False
        'CMD_12
        Me.CMD_12.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_12.Location = New System.Drawing.Point(172, 68)
        Me.CMD_12.Name = "CMD_12"
        Me.CMD_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_12.Size = New System.Drawing.Size(13, 20)
        Me.CMD_12.TabIndex = 8
        Me.CMD_12.Text = "?"
        Me.TT.SetToolTip(Me.CMD_12, "Click To Display A Selection Screen")
        Me.CMD_12.UseVisualStyleBackColor = False
        Me.CMD_12.Visible = False
        'CMD_11
        Me.CMD_11.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_11.Location = New System.Drawing.Point(172, 44)
        Me.CMD_11.Name = "CMD_11"
        Me.CMD_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_11.Size = New System.Drawing.Size(13, 20)
        Me.CMD_11.TabIndex = 4
        Me.CMD_11.Text = "?"
        Me.TT.SetToolTip(Me.CMD_11, "Click To Display A Selection Screen")
        Me.CMD_11.UseVisualStyleBackColor = False
        Me.CMD_11.Visible = False
        'DAT_16
        Me.DAT_16.AcceptsReturn = True
        Me.DAT_16.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_16.Location = New System.Drawing.Point(189, 164)
        Me.DAT_16.MaxLength = 0
        Me.DAT_16.Multiline = True
        Me.DAT_16.Name = "DAT_16"
        Me.DAT_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_16.Size = New System.Drawing.Size(81, 22)
        Me.DAT_16.TabIndex = 28
        Me.DAT_16.Text = " "
        Me.TT.SetToolTip(Me.DAT_16, "Type A Value")
        'DAT_18
        Me.DAT_18.AcceptsReturn = True
        Me.DAT_18.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_18.Location = New System.Drawing.Point(189, 212)
        Me.DAT_18.MaxLength = 0
        Me.DAT_18.Multiline = True
        Me.DAT_18.Name = "DAT_18"
        Me.DAT_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_18.Size = New System.Drawing.Size(81, 22)
        Me.DAT_18.TabIndex = 36
        Me.DAT_18.Text = " "
        Me.TT.SetToolTip(Me.DAT_18, "Type A Value")
        Me.DAT_18.Visible = False
        'DAT_17
        Me.DAT_17.AcceptsReturn = True
        Me.DAT_17.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_17.Location = New System.Drawing.Point(189, 188)
        Me.DAT_17.MaxLength = 0
        Me.DAT_17.Multiline = True
        Me.DAT_17.Name = "DAT_17"
        Me.DAT_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_17.Size = New System.Drawing.Size(81, 22)
        Me.DAT_17.TabIndex = 32
        Me.DAT_17.Text = " "
        Me.TT.SetToolTip(Me.DAT_17, "Type A Value")
        Me.DAT_17.Visible = False
        'DAT_15
        Me.DAT_15.AcceptsReturn = True
        Me.DAT_15.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_15.Location = New System.Drawing.Point(189, 140)
        Me.DAT_15.MaxLength = 0
        Me.DAT_15.Multiline = True
        Me.DAT_15.Name = "DAT_15"
        Me.DAT_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_15.Size = New System.Drawing.Size(81, 22)
        Me.DAT_15.TabIndex = 24
        Me.DAT_15.Text = " "
        Me.TT.SetToolTip(Me.DAT_15, "Type A Value")
        'LST_H_METHOD
        Me.LST_H_METHOD.BackColor = System.Drawing.SystemColors.Window
        Me.LST_H_METHOD.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_H_METHOD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_H_METHOD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_H_METHOD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_H_METHOD.Location = New System.Drawing.Point(189, 20)
        Me.LST_H_METHOD.Name = "LST_H_METHOD"
        Me.LST_H_METHOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_H_METHOD.Size = New System.Drawing.Size(269, 22)
        Me.LST_H_METHOD.TabIndex = 1
        Me.TT.SetToolTip(Me.LST_H_METHOD, "Select An Item From The List")
        'DAT_11
        Me.DAT_11.AcceptsReturn = True
        Me.DAT_11.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_11.Location = New System.Drawing.Point(189, 44)
        Me.DAT_11.MaxLength = 0
        Me.DAT_11.Multiline = True
        Me.DAT_11.Name = "DAT_11"
        Me.DAT_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_11.Size = New System.Drawing.Size(81, 22)
        Me.DAT_11.TabIndex = 5
        Me.DAT_11.Text = " "
        Me.TT.SetToolTip(Me.DAT_11, "Type A Value")
        'CK_JT
        Me.CK_JT.BackColor = System.Drawing.SystemColors.Control
        Me.CK_JT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_JT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_JT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_JT.Location = New System.Drawing.Point(476, 24)
        Me.CK_JT.Name = "CK_JT"
        Me.CK_JT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_JT.Size = New System.Drawing.Size(217, 17)
        Me.CK_JT.TabIndex = 2
        Me.CK_JT.Text = "Include Joule-Thomson Cooling"
        Me.TT.SetToolTip(Me.CK_JT, "Select To Include Joule-Thomson Cooling")
        Me.CK_JT.UseVisualStyleBackColor = False
        'DAT_12
        Me.DAT_12.AcceptsReturn = True
        Me.DAT_12.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_12.Location = New System.Drawing.Point(189, 68)
        Me.DAT_12.MaxLength = 0
        Me.DAT_12.Multiline = True
        Me.DAT_12.Name = "DAT_12"
        Me.DAT_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_12.Size = New System.Drawing.Size(81, 22)
        Me.DAT_12.TabIndex = 9
        Me.DAT_12.Text = " "
        Me.TT.SetToolTip(Me.DAT_12, "Type A Value")
        'DAT_13
        Me.DAT_13.AcceptsReturn = True
        Me.DAT_13.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_13.Location = New System.Drawing.Point(189, 92)
        Me.DAT_13.MaxLength = 0
        Me.DAT_13.Multiline = True
        Me.DAT_13.Name = "DAT_13"
        Me.DAT_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_13.Size = New System.Drawing.Size(81, 22)
        Me.DAT_13.TabIndex = 15
        Me.DAT_13.Text = " "
        Me.TT.SetToolTip(Me.DAT_13, "Type A Value")
        'DAT_14
        Me.DAT_14.AcceptsReturn = True
        Me.DAT_14.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_14.Location = New System.Drawing.Point(189, 116)
        Me.DAT_14.MaxLength = 0
        Me.DAT_14.Multiline = True
        Me.DAT_14.Name = "DAT_14"
        Me.DAT_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_14.Size = New System.Drawing.Size(81, 22)
        Me.DAT_14.TabIndex = 19
        Me.DAT_14.Text = " "
        Me.TT.SetToolTip(Me.DAT_14, "Type A Value")
        'UNIT_LST_12
        Me.UNIT_LST_12.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_12.Location = New System.Drawing.Point(276, 68)
        Me.UNIT_LST_12.Name = "UNIT_LST_12"
        Me.UNIT_LST_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_12.Size = New System.Drawing.Size(97, 22)
        Me.UNIT_LST_12.TabIndex = 10
        Me.TT.SetToolTip(Me.UNIT_LST_12, "Dimensional Units - Select A Unit From The List")
        'LBL_18
        Me.LBL_18.AutoSize = True
        Me.LBL_18.BackColor = System.Drawing.Color.Transparent
        Me.LBL_18.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_18.Location = New System.Drawing.Point(16, 216)
        Me.LBL_18.Name = "LBL_18"
        Me.LBL_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_18.Size = New System.Drawing.Size(38, 14)
        Me.LBL_18.TabIndex = 34
        Me.LBL_18.Text = "LBL18"
        Me.LBL_18.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LBL_18.Visible = False
        'UNITS_18
        Me.UNITS_18.AutoSize = True
        Me.UNITS_18.BackColor = System.Drawing.SystemColors.Control
        Me.UNITS_18.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_18.Location = New System.Drawing.Point(280, 216)
        Me.UNITS_18.Name = "UNITS_18"
        Me.UNITS_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_18.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_18.TabIndex = 0
        Me.UNITS_18.Text = "Units"
        Me.UNITS_18.Visible = False
        'LBL_17
        Me.LBL_17.AutoSize = True
        Me.LBL_17.BackColor = System.Drawing.Color.Transparent
        Me.LBL_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_17.Location = New System.Drawing.Point(16, 192)
        Me.LBL_17.Name = "LBL_17"
        Me.LBL_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_17.Size = New System.Drawing.Size(38, 14)
        Me.LBL_17.TabIndex = 30
        Me.LBL_17.Text = "LBL17"
        Me.LBL_17.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LBL_17.Visible = False
        'UNITS_17
        Me.UNITS_17.AutoSize = True
        Me.UNITS_17.BackColor = System.Drawing.SystemColors.Control
        Me.UNITS_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_17.Location = New System.Drawing.Point(280, 192)
        Me.UNITS_17.Name = "UNITS_17"
        Me.UNITS_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_17.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_17.TabIndex = 33
        Me.UNITS_17.Text = "Units"
        Me.UNITS_17.Visible = False
        'LBL_16
        Me.LBL_16.AutoSize = True
        Me.LBL_16.BackColor = System.Drawing.Color.Transparent
        Me.LBL_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_16.Location = New System.Drawing.Point(16, 168)
        Me.LBL_16.Name = "LBL_16"
        Me.LBL_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_16.Size = New System.Drawing.Size(38, 14)
        Me.LBL_16.TabIndex = 26
        Me.LBL_16.Text = "LBL16"
        'UNITS_16
        Me.UNITS_16.AutoSize = True
        Me.UNITS_16.BackColor = System.Drawing.SystemColors.Control
        Me.UNITS_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_16.Location = New System.Drawing.Point(280, 168)
        Me.UNITS_16.Name = "UNITS_16"
        Me.UNITS_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_16.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_16.TabIndex = 29
        Me.UNITS_16.Text = "Units"
        'LBL_15
        Me.LBL_15.AutoSize = True
        Me.LBL_15.BackColor = System.Drawing.Color.Transparent
        Me.LBL_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_15.Location = New System.Drawing.Point(16, 144)
        Me.LBL_15.Name = "LBL_15"
        Me.LBL_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_15.Size = New System.Drawing.Size(38, 14)
        Me.LBL_15.TabIndex = 22
        Me.LBL_15.Text = "LBL15"
        'UNITS_15
        Me.UNITS_15.AutoSize = True
        Me.UNITS_15.BackColor = System.Drawing.SystemColors.Control
        Me.UNITS_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_15.Location = New System.Drawing.Point(280, 144)
        Me.UNITS_15.Name = "UNITS_15"
        Me.UNITS_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_15.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_15.TabIndex = 25
        Me.UNITS_15.Text = "Units"
        'LBL_11
        Me.LBL_11.AutoSize = True
        Me.LBL_11.BackColor = System.Drawing.Color.Transparent
        Me.LBL_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_11.Location = New System.Drawing.Point(16, 48)
        Me.LBL_11.Name = "LBL_11"
        Me.LBL_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_11.Size = New System.Drawing.Size(37, 14)
        Me.LBL_11.TabIndex = 3
        Me.LBL_11.Text = "LBL11"
        'LBL_H_METHOD
        Me.LBL_H_METHOD.AutoSize = True
        Me.LBL_H_METHOD.BackColor = System.Drawing.Color.Transparent
        Me.LBL_H_METHOD.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_H_METHOD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_H_METHOD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_H_METHOD.Location = New System.Drawing.Point(16, 24)
        Me.LBL_H_METHOD.Name = "LBL_H_METHOD"
        Me.LBL_H_METHOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_H_METHOD.Size = New System.Drawing.Size(100, 14)
        Me.LBL_H_METHOD.TabIndex = 0
        Me.LBL_H_METHOD.Text = "Calculation Method:"
        'UNITS_11
        Me.UNITS_11.AutoSize = True
        Me.UNITS_11.BackColor = System.Drawing.SystemColors.Control
        Me.UNITS_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_11.Location = New System.Drawing.Point(280, 48)
        Me.UNITS_11.Name = "UNITS_11"
        Me.UNITS_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_11.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_11.TabIndex = 6
        Me.UNITS_11.Text = "Units"
        'UNITS_13
        Me.UNITS_13.AutoSize = True
        Me.UNITS_13.BackColor = System.Drawing.SystemColors.Control
        Me.UNITS_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_13.Location = New System.Drawing.Point(280, 96)
        Me.UNITS_13.Name = "UNITS_13"
        Me.UNITS_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_13.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_13.TabIndex = 16
        Me.UNITS_13.Text = "Units"
        'UNITS_14
        Me.UNITS_14.AutoSize = True
        Me.UNITS_14.BackColor = System.Drawing.SystemColors.Control
        Me.UNITS_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_14.Location = New System.Drawing.Point(280, 120)
        Me.UNITS_14.Name = "UNITS_14"
        Me.UNITS_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_14.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_14.TabIndex = 21
        Me.UNITS_14.Text = "Units"
        'UNITS_12
        Me.UNITS_12.AutoSize = True
        Me.UNITS_12.BackColor = System.Drawing.SystemColors.Control
        Me.UNITS_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_12.Location = New System.Drawing.Point(280, 72)
        Me.UNITS_12.Name = "UNITS_12"
        Me.UNITS_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_12.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_12.TabIndex = 12
        Me.UNITS_12.Text = "Units"
        'LBL_12
        Me.LBL_12.AutoSize = True
        Me.LBL_12.BackColor = System.Drawing.Color.Transparent
        Me.LBL_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_12.Location = New System.Drawing.Point(16, 72)
        Me.LBL_12.Name = "LBL_12"
        Me.LBL_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_12.Size = New System.Drawing.Size(38, 14)
        Me.LBL_12.TabIndex = 7
        Me.LBL_12.Text = "LBL12"
        'LBL_13
        Me.LBL_13.AutoSize = True
        Me.LBL_13.BackColor = System.Drawing.Color.Transparent
        Me.LBL_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_13.Location = New System.Drawing.Point(16, 96)
        Me.LBL_13.Name = "LBL_13"
        Me.LBL_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_13.Size = New System.Drawing.Size(38, 14)
        Me.LBL_13.TabIndex = 13
        Me.LBL_13.Text = "LBL13"
        'LBL_14
        Me.LBL_14.AutoSize = True
        Me.LBL_14.BackColor = System.Drawing.Color.Transparent
        Me.LBL_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_14.Location = New System.Drawing.Point(16, 120)
        Me.LBL_14.Name = "LBL_14"
        Me.LBL_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_14.Size = New System.Drawing.Size(38, 14)
        Me.LBL_14.TabIndex = 17
        Me.LBL_14.Text = "LBL14"
        'CMD_NOTE
        Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NOTE.Location = New System.Drawing.Point(613, 432)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(116, 25)
        Me.CMD_NOTE.TabIndex = 7
        Me.CMD_NOTE.Text = "No&tes"
        Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
        Me.CMD_NOTE.UseVisualStyleBackColor = False
        'CMD_OPEN
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(153, 460)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(141, 25)
        Me.CMD_OPEN.TabIndex = 9
        Me.CMD_OPEN.Text = "&Open"
        Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
        Me.CMD_OPEN.UseVisualStyleBackColor = False
        'CMD_BASE
        Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BASE.Location = New System.Drawing.Point(250, 432)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(117, 25)
        Me.CMD_BASE.TabIndex = 4
        Me.CMD_BASE.Text = "&Base Conditions"
        Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
        Me.CMD_BASE.UseVisualStyleBackColor = False
        'DAT_PIPESIZE
        Me.DAT_PIPESIZE.AcceptsReturn = True
        Me.DAT_PIPESIZE.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PIPESIZE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PIPESIZE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PIPESIZE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PIPESIZE.Location = New System.Drawing.Point(144, 92)
        Me.DAT_PIPESIZE.MaxLength = 0
        Me.DAT_PIPESIZE.Multiline = True
        Me.DAT_PIPESIZE.Name = "DAT_PIPESIZE"
        Me.DAT_PIPESIZE.ReadOnly = True
        Me.DAT_PIPESIZE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PIPESIZE.Size = New System.Drawing.Size(553, 22)
        Me.DAT_PIPESIZE.TabIndex = 14
        Me.DAT_PIPESIZE.TabStop = False
        Me.TT.SetToolTip(Me.DAT_PIPESIZE, "Calculated Value")
        Me.DAT_PIPESIZE.Visible = False
        'UNIT_LST_VELUS
        Me.UNIT_LST_VELUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VELUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VELUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VELUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VELUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VELUS.Location = New System.Drawing.Point(284, 68)
        Me.UNIT_LST_VELUS.Name = "UNIT_LST_VELUS"
        Me.UNIT_LST_VELUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VELUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_VELUS.TabIndex = 10
        Me.TT.SetToolTip(Me.UNIT_LST_VELUS, "Dimensional Units - Select A Unit From The List")
        'DAT_VEL_MM
        Me.DAT_VEL_MM.AcceptsReturn = True
        Me.DAT_VEL_MM.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VEL_MM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VEL_MM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VEL_MM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VEL_MM.Location = New System.Drawing.Point(144, 68)
        Me.DAT_VEL_MM.MaxLength = 0
        Me.DAT_VEL_MM.Multiline = True
        Me.DAT_VEL_MM.Name = "DAT_VEL_MM"
        Me.DAT_VEL_MM.ReadOnly = True
        Me.DAT_VEL_MM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VEL_MM.Size = New System.Drawing.Size(137, 22)
        Me.DAT_VEL_MM.TabIndex = 9
        Me.DAT_VEL_MM.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VEL_MM, "Calculated Value")
        'DAT_VOL
        Me.DAT_VOL.AcceptsReturn = True
        Me.DAT_VOL.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VOL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VOL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VOL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VOL.Location = New System.Drawing.Point(524, 44)
        Me.DAT_VOL.MaxLength = 0
        Me.DAT_VOL.Multiline = True
        Me.DAT_VOL.Name = "DAT_VOL"
        Me.DAT_VOL.ReadOnly = True
        Me.DAT_VOL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VOL.Size = New System.Drawing.Size(172, 22)
        Me.DAT_VOL.TabIndex = 7
        Me.DAT_VOL.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VOL, "Calculated Value")
        'DAT_PAVG
        Me.DAT_PAVG.AcceptsReturn = True
        Me.DAT_PAVG.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PAVG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PAVG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PAVG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PAVG.Location = New System.Drawing.Point(524, 68)
        Me.DAT_PAVG.MaxLength = 0
        Me.DAT_PAVG.Multiline = True
        Me.DAT_PAVG.Name = "DAT_PAVG"
        Me.DAT_PAVG.ReadOnly = True
        Me.DAT_PAVG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PAVG.Size = New System.Drawing.Size(173, 22)
        Me.DAT_PAVG.TabIndex = 12
        Me.DAT_PAVG.TabStop = False
        Me.TT.SetToolTip(Me.DAT_PAVG, "Calculated Value")
        'DAT_ZCALC
        Me.DAT_ZCALC.AcceptsReturn = True
        Me.DAT_ZCALC.BackColor = System.Drawing.Color.Yellow
        Me.DAT_ZCALC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ZCALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ZCALC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ZCALC.Location = New System.Drawing.Point(524, 20)
        Me.DAT_ZCALC.MaxLength = 0
        Me.DAT_ZCALC.Multiline = True
        Me.DAT_ZCALC.Name = "DAT_ZCALC"
        Me.DAT_ZCALC.ReadOnly = True
        Me.DAT_ZCALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ZCALC.Size = New System.Drawing.Size(172, 22)
        Me.DAT_ZCALC.TabIndex = 3
        Me.DAT_ZCALC.TabStop = False
        Me.TT.SetToolTip(Me.DAT_ZCALC, "Calculated Value")
        'DAT_DP
        Me.DAT_DP.AcceptsReturn = True
        Me.DAT_DP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_DP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DP.Location = New System.Drawing.Point(144, 44)
        Me.DAT_DP.MaxLength = 0
        Me.DAT_DP.Multiline = True
        Me.DAT_DP.Name = "DAT_DP"
        Me.DAT_DP.ReadOnly = True
        Me.DAT_DP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DP.Size = New System.Drawing.Size(229, 22)
        Me.DAT_DP.TabIndex = 5
        Me.DAT_DP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_DP, "Calculated Value")
        'DAT_ID
        Me.DAT_ID.AcceptsReturn = True
        Me.DAT_ID.BackColor = System.Drawing.Color.Yellow
        Me.DAT_ID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ID.Location = New System.Drawing.Point(144, 20)
        Me.DAT_ID.MaxLength = 0
        Me.DAT_ID.Multiline = True
        Me.DAT_ID.Name = "DAT_ID"
        Me.DAT_ID.ReadOnly = True
        Me.DAT_ID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ID.Size = New System.Drawing.Size(229, 22)
        Me.DAT_ID.TabIndex = 1
        Me.DAT_ID.TabStop = False
        Me.TT.SetToolTip(Me.DAT_ID, "Calculated Value")
        'CMD_CALC
        Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 432)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(117, 25)
        Me.CMD_CALC.TabIndex = 2
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        'CMD_PRINT
        Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PRINT.Location = New System.Drawing.Point(443, 460)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(141, 25)
        Me.CMD_PRINT.TabIndex = 11
        Me.CMD_PRINT.Text = "&Print"
        Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print The Current Data & Results")
        Me.CMD_PRINT.UseVisualStyleBackColor = False
        'CMD_SAVE
        Me.CMD_SAVE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SAVE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SAVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SAVE.Location = New System.Drawing.Point(298, 460)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(141, 25)
        Me.CMD_SAVE.TabIndex = 10
        Me.CMD_SAVE.Text = "&Save"
        Me.TT.SetToolTip(Me.CMD_SAVE, "Click To Save The Current Data To A File")
        Me.CMD_SAVE.UseVisualStyleBackColor = False
        'CMD_CLOSE
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(588, 460)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(112, 25)
        Me.CMD_CLOSE.TabIndex = 12
        Me.CMD_CLOSE.Text = "&Close"
        Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        'CMD_SWAP
        Me.CMD_SWAP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SWAP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SWAP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SWAP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SWAP.Location = New System.Drawing.Point(129, 432)
        Me.CMD_SWAP.Name = "CMD_SWAP"
        Me.CMD_SWAP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SWAP.Size = New System.Drawing.Size(117, 25)
        Me.CMD_SWAP.TabIndex = 3
        Me.CMD_SWAP.Text = "S&wap Pressures"
        Me.TT.SetToolTip(Me.CMD_SWAP, "Click To Exchange The Inlet & Outlet Conditions")
        Me.CMD_SWAP.UseVisualStyleBackColor = False
        'CMD_CON_MEN
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(704, 460)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 13
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        'FRM_CALC
        Me.FRM_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_CALC.Controls.Add(Me.DAT_PIPESIZE)
        Me.FRM_CALC.Controls.Add(Me.UNIT_LST_VELUS)
        Me.FRM_CALC.Controls.Add(Me.DAT_VEL_MM)
        Me.FRM_CALC.Controls.Add(Me.DAT_VOL)
        Me.FRM_CALC.Controls.Add(Me.DAT_PAVG)
        Me.FRM_CALC.Controls.Add(Me.DAT_ZCALC)
        Me.FRM_CALC.Controls.Add(Me.DAT_DP)
        Me.FRM_CALC.Controls.Add(Me.DAT_ID)
        Me.FRM_CALC.Controls.Add(Me.LBL_PIPESIZE)
        Me.FRM_CALC.Controls.Add(Me.LBL_VEL_MM)
        Me.FRM_CALC.Controls.Add(Me.LBL_ID)
        Me.FRM_CALC.Controls.Add(Me.LBL_VOL)
        Me.FRM_CALC.Controls.Add(Me.LBL_ZCALC)
        Me.FRM_CALC.Controls.Add(Me.LBL_PAVG)
        Me.FRM_CALC.Controls.Add(Me.LBL_DP)
        Me.FRM_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_CALC.Location = New System.Drawing.Point(8, 292)
        Me.FRM_CALC.Name = "FRM_CALC"
        Me.FRM_CALC.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_CALC.Size = New System.Drawing.Size(721, 133)
        Me.FRM_CALC.TabIndex = 1
        Me.FRM_CALC.TabStop = False
        Me.FRM_CALC.Text = "Calculated Values..."
        'LBL_PIPESIZE
        Me.LBL_PIPESIZE.AutoSize = True
        Me.LBL_PIPESIZE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PIPESIZE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PIPESIZE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PIPESIZE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PIPESIZE.Location = New System.Drawing.Point(16, 96)
        Me.LBL_PIPESIZE.Name = "LBL_PIPESIZE"
        Me.LBL_PIPESIZE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PIPESIZE.Size = New System.Drawing.Size(105, 14)
        Me.LBL_PIPESIZE.TabIndex = 13
        Me.LBL_PIPESIZE.Text = "Selected Pipe Sizes:"
        Me.LBL_PIPESIZE.Visible = False
        'LBL_VEL_MM
        Me.LBL_VEL_MM.AutoSize = True
        Me.LBL_VEL_MM.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VEL_MM.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VEL_MM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VEL_MM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VEL_MM.Location = New System.Drawing.Point(16, 72)
        Me.LBL_VEL_MM.Name = "LBL_VEL_MM"
        Me.LBL_VEL_MM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VEL_MM.Size = New System.Drawing.Size(96, 14)
        Me.LBL_VEL_MM.TabIndex = 8
        Me.LBL_VEL_MM.Text = "Min / Max Velocity:"
        'LBL_ID
        Me.LBL_ID.AutoSize = True
        Me.LBL_ID.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ID.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ID.Location = New System.Drawing.Point(16, 24)
        Me.LBL_ID.Name = "LBL_ID"
        Me.LBL_ID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ID.Size = New System.Drawing.Size(83, 14)
        Me.LBL_ID.TabIndex = 0
        Me.LBL_ID.Text = "Inside Diameter:"
        'LBL_VOL
        Me.LBL_VOL.AutoSize = True
        Me.LBL_VOL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VOL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VOL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VOL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VOL.Location = New System.Drawing.Point(386, 48)
        Me.LBL_VOL.Name = "LBL_VOL"
        Me.LBL_VOL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VOL.Size = New System.Drawing.Size(68, 14)
        Me.LBL_VOL.TabIndex = 6
        Me.LBL_VOL.Text = "Line Volume:"
        'LBL_ZCALC
        Me.LBL_ZCALC.AutoSize = True
        Me.LBL_ZCALC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ZCALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ZCALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ZCALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ZCALC.Location = New System.Drawing.Point(386, 24)
        Me.LBL_ZCALC.Name = "LBL_ZCALC"
        Me.LBL_ZCALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ZCALC.Size = New System.Drawing.Size(131, 14)
        Me.LBL_ZCALC.TabIndex = 2
        Me.LBL_ZCALC.Text = "Compressibility (Flowing):"
        'LBL_PAVG
        Me.LBL_PAVG.AutoSize = True
        Me.LBL_PAVG.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PAVG.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PAVG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PAVG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PAVG.Location = New System.Drawing.Point(386, 72)
        Me.LBL_PAVG.Name = "LBL_PAVG"
        Me.LBL_PAVG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PAVG.Size = New System.Drawing.Size(99, 14)
        Me.LBL_PAVG.TabIndex = 11
        Me.LBL_PAVG.Text = "Average Pressure:"
        'LBL_DP
        Me.LBL_DP.AutoSize = True
        Me.LBL_DP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DP.Location = New System.Drawing.Point(16, 48)
        Me.LBL_DP.Name = "LBL_DP"
        Me.LBL_DP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DP.Size = New System.Drawing.Size(80, 14)
        Me.LBL_DP.TabIndex = 4
        Me.LBL_DP.Text = "Pressure Drop:"
        'CON_MEN
        Me.CON_MEN.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_CALC_TABLE, Me.MENU_OPEN_DUP})
        Me.CON_MEN.Name = "CON_MEN"
        Me.CON_MEN.Size = New System.Drawing.Size(220, 48)
        'MENU_CALC_TABLE
        Me.MENU_CALC_TABLE.Name = "MENU_CALC_TABLE"
        Me.MENU_CALC_TABLE.Size = New System.Drawing.Size(219, 22)
        Me.MENU_CALC_TABLE.Text = "Calculate Table Of Results"
        'MENU_OPEN_DUP
        Me.MENU_OPEN_DUP.Name = "MENU_OPEN_DUP"
        Me.MENU_OPEN_DUP.Size = New System.Drawing.Size(219, 22)
        Me.MENU_OPEN_DUP.Text = "Open Duplicate Calculation"
        'CalcPipeFlow
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(738, 504)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.TAB)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.CMD_BASE)
        Me.Controls.Add(Me.FRM_CALC)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Controls.Add(Me.CMD_SWAP)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(20, 88)
        Me.MaximizeBox = False
        Me.Name = "CalcPipeFlow"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Pipe Flow..."
        Me.TAB.ResumeLayout(False)
        Me.TB_PIPE.ResumeLayout(False)
        Me.FRM_ENDCOND.ResumeLayout(False)
        Me.FRM_ENDCOND.PerformLayout()
        Me.FRM_SEGMENT.ResumeLayout(False)
        Me.FRM_SEGMENT.PerformLayout()
        Me.FRM_EQ.ResumeLayout(False)
        Me.TB_OTHER.ResumeLayout(False)
        Me.FRM_OTHER.ResumeLayout(False)
        Me.FRM_COMP.ResumeLayout(False)
        Me.FRM_COMP.PerformLayout()
        Me.FRM_ZFACTOR.ResumeLayout(False)
        Me.FRM_ZFACTOR.PerformLayout()
        Me.FRM_PIPESIZING.ResumeLayout(False)
        Me.FRM_PIPESIZING.PerformLayout()
        Me.TB_THERM.ResumeLayout(False)
        Me.FRM_THERM.ResumeLayout(False)
        Me.FRM_THERM.PerformLayout()
        Me.FRM_CALC.ResumeLayout(False)
        Me.FRM_CALC.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
