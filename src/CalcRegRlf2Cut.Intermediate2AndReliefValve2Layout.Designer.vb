Partial Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Me.CMD_BACK_INT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK_INT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK_INT2.Location = New System.Drawing.Point(16, 244)
        Me.CMD_BACK_INT2.Name = "CMD_BACK_INT2"
        Me.CMD_BACK_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK_INT2.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK_INT2.TabIndex = 106
        Me.CMD_BACK_INT2.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK_INT2, "Click To Display The Previous Data Tab")
        Me.CMD_BACK_INT2.UseVisualStyleBackColor = False
        '
        'CMD_NEXT_INT2
        '
        Me.CMD_NEXT_INT2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT_INT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT_INT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT_INT2.Location = New System.Drawing.Point(588, 244)
        Me.CMD_NEXT_INT2.Name = "CMD_NEXT_INT2"
        Me.CMD_NEXT_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT_INT2.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT_INT2.TabIndex = 107
        Me.CMD_NEXT_INT2.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT_INT2, "Click To Display The Next Data Tab")
        Me.CMD_NEXT_INT2.UseVisualStyleBackColor = False
        '
        'DAT_LST_EQN_INT2
        '
        Me.DAT_LST_EQN_INT2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_EQN_INT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_EQN_INT2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DAT_LST_EQN_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_EQN_INT2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_EQN_INT2.Location = New System.Drawing.Point(140, 188)
        Me.DAT_LST_EQN_INT2.Name = "DAT_LST_EQN_INT2"
        Me.DAT_LST_EQN_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_EQN_INT2.Size = New System.Drawing.Size(165, 22)
        Me.DAT_LST_EQN_INT2.TabIndex = 105
        Me.TT.SetToolTip(Me.DAT_LST_EQN_INT2, "Select An Item From The List")
        '
        'DAT_MAXVEL_INT2
        '
        Me.DAT_MAXVEL_INT2.AcceptsReturn = True
        Me.DAT_MAXVEL_INT2.BackColor = System.Drawing.Color.Yellow
        Me.DAT_MAXVEL_INT2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAXVEL_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAXVEL_INT2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAXVEL_INT2.Location = New System.Drawing.Point(480, 108)
        Me.DAT_MAXVEL_INT2.MaxLength = 0
        Me.DAT_MAXVEL_INT2.Multiline = True
        Me.DAT_MAXVEL_INT2.Name = "DAT_MAXVEL_INT2"
        Me.DAT_MAXVEL_INT2.ReadOnly = True
        Me.DAT_MAXVEL_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAXVEL_INT2.Size = New System.Drawing.Size(165, 22)
        Me.DAT_MAXVEL_INT2.TabIndex = 261
        Me.DAT_MAXVEL_INT2.TabStop = False
        Me.TT.SetToolTip(Me.DAT_MAXVEL_INT2, "Calculated Value")
        '
        'COMP_INT2
        '
        Me.COMP_INT2.BackColor = System.Drawing.SystemColors.Window
        Me.COMP_INT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.COMP_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMP_INT2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.COMP_INT2.ItemHeight = 14
        Me.COMP_INT2.Location = New System.Drawing.Point(24, 36)
        Me.COMP_INT2.Name = "COMP_INT2"
        Me.COMP_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.COMP_INT2.Size = New System.Drawing.Size(281, 60)
        Me.COMP_INT2.TabIndex = 99
        Me.TT.SetToolTip(Me.COMP_INT2, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        '
        'CMD_ADD_INT2
        '
        Me.CMD_ADD_INT2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_ADD_INT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ADD_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ADD_INT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ADD_INT2.Location = New System.Drawing.Point(24, 104)
        Me.CMD_ADD_INT2.Name = "CMD_ADD_INT2"
        Me.CMD_ADD_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ADD_INT2.Size = New System.Drawing.Size(139, 25)
        Me.CMD_ADD_INT2.TabIndex = 100
        Me.CMD_ADD_INT2.Text = "Add"
        Me.TT.SetToolTip(Me.CMD_ADD_INT2, "Click To Add An Item To The List")
        Me.CMD_ADD_INT2.UseVisualStyleBackColor = False
        '
        'CMD_DEL_INT2
        '
        Me.CMD_DEL_INT2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_DEL_INT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_DEL_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_DEL_INT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_DEL_INT2.Location = New System.Drawing.Point(167, 104)
        Me.CMD_DEL_INT2.Name = "CMD_DEL_INT2"
        Me.CMD_DEL_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_DEL_INT2.Size = New System.Drawing.Size(139, 25)
        Me.CMD_DEL_INT2.TabIndex = 101
        Me.CMD_DEL_INT2.Text = "Delete"
        Me.TT.SetToolTip(Me.CMD_DEL_INT2, "Click To Delete The Selected Item From The List")
        Me.CMD_DEL_INT2.UseVisualStyleBackColor = False
        '
        'CMD_INS_INT2
        '
        Me.CMD_INS_INT2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INS_INT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INS_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INS_INT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INS_INT2.Location = New System.Drawing.Point(24, 132)
        Me.CMD_INS_INT2.Name = "CMD_INS_INT2"
        Me.CMD_INS_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INS_INT2.Size = New System.Drawing.Size(139, 25)
        Me.CMD_INS_INT2.TabIndex = 102
        Me.CMD_INS_INT2.Text = "Insert"
        Me.TT.SetToolTip(Me.CMD_INS_INT2, "Click To Insert An Item To The List")
        Me.CMD_INS_INT2.UseVisualStyleBackColor = False
        '
        'CMD_CLR_INT2
        '
        Me.CMD_CLR_INT2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLR_INT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLR_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLR_INT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLR_INT2.Location = New System.Drawing.Point(167, 132)
        Me.CMD_CLR_INT2.Name = "CMD_CLR_INT2"
        Me.CMD_CLR_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLR_INT2.Size = New System.Drawing.Size(139, 25)
        Me.CMD_CLR_INT2.TabIndex = 103
        Me.CMD_CLR_INT2.Text = "Clear"
        Me.TT.SetToolTip(Me.CMD_CLR_INT2, "Click To Clear The List")
        Me.CMD_CLR_INT2.UseVisualStyleBackColor = False
        '
        'DAT_OUTP_INT2
        '
        Me.DAT_OUTP_INT2.AcceptsReturn = True
        Me.DAT_OUTP_INT2.BackColor = System.Drawing.Color.Yellow
        Me.DAT_OUTP_INT2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_OUTP_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_OUTP_INT2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_OUTP_INT2.Location = New System.Drawing.Point(480, 60)
        Me.DAT_OUTP_INT2.MaxLength = 0
        Me.DAT_OUTP_INT2.Multiline = True
        Me.DAT_OUTP_INT2.Name = "DAT_OUTP_INT2"
        Me.DAT_OUTP_INT2.ReadOnly = True
        Me.DAT_OUTP_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OUTP_INT2.Size = New System.Drawing.Size(165, 22)
        Me.DAT_OUTP_INT2.TabIndex = 260
        Me.DAT_OUTP_INT2.TabStop = False
        Me.TT.SetToolTip(Me.DAT_OUTP_INT2, "Calculated Value")
        '
        'DAT_INP_INT2
        '
        Me.DAT_INP_INT2.AcceptsReturn = True
        Me.DAT_INP_INT2.BackColor = System.Drawing.Color.Yellow
        Me.DAT_INP_INT2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_INP_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_INP_INT2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_INP_INT2.Location = New System.Drawing.Point(480, 36)
        Me.DAT_INP_INT2.MaxLength = 0
        Me.DAT_INP_INT2.Multiline = True
        Me.DAT_INP_INT2.Name = "DAT_INP_INT2"
        Me.DAT_INP_INT2.ReadOnly = True
        Me.DAT_INP_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_INP_INT2.Size = New System.Drawing.Size(165, 22)
        Me.DAT_INP_INT2.TabIndex = 259
        Me.DAT_INP_INT2.TabStop = False
        Me.TT.SetToolTip(Me.DAT_INP_INT2, "Calculated Value")
        '
        'DAT_Q_INT2
        '
        Me.DAT_Q_INT2.AcceptsReturn = True
        Me.DAT_Q_INT2.BackColor = System.Drawing.Color.Yellow
        Me.DAT_Q_INT2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q_INT2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q_INT2.Location = New System.Drawing.Point(480, 84)
        Me.DAT_Q_INT2.MaxLength = 0
        Me.DAT_Q_INT2.Multiline = True
        Me.DAT_Q_INT2.Name = "DAT_Q_INT2"
        Me.DAT_Q_INT2.ReadOnly = True
        Me.DAT_Q_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q_INT2.Size = New System.Drawing.Size(165, 22)
        Me.DAT_Q_INT2.TabIndex = 258
        Me.DAT_Q_INT2.TabStop = False
        Me.TT.SetToolTip(Me.DAT_Q_INT2, "Calculated Value")
        '
        'DAT_EFF_INT2
        '
        Me.DAT_EFF_INT2.AcceptsReturn = True
        Me.DAT_EFF_INT2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_EFF_INT2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_EFF_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_EFF_INT2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_EFF_INT2.Location = New System.Drawing.Point(140, 164)
        Me.DAT_EFF_INT2.MaxLength = 0
        Me.DAT_EFF_INT2.Multiline = True
        Me.DAT_EFF_INT2.Name = "DAT_EFF_INT2"
        Me.DAT_EFF_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_EFF_INT2.Size = New System.Drawing.Size(73, 22)
        Me.DAT_EFF_INT2.TabIndex = 104
        Me.TT.SetToolTip(Me.DAT_EFF_INT2, "Type A Value")
        '
        'LBL_EQN_INT2
        '
        Me.LBL_EQN_INT2.AutoSize = True
        Me.LBL_EQN_INT2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EQN_INT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EQN_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EQN_INT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EQN_INT2.Location = New System.Drawing.Point(24, 192)
        Me.LBL_EQN_INT2.Name = "LBL_EQN_INT2"
        Me.LBL_EQN_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EQN_INT2.Size = New System.Drawing.Size(101, 14)
        Me.LBL_EQN_INT2.TabIndex = 270
        Me.LBL_EQN_INT2.Text = "Pipe Flow Equation:"
        '
        'LBL_MAXVEL_INT2
        '
        Me.LBL_MAXVEL_INT2.AutoSize = True
        Me.LBL_MAXVEL_INT2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXVEL_INT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXVEL_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXVEL_INT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAXVEL_INT2.Location = New System.Drawing.Point(356, 112)
        Me.LBL_MAXVEL_INT2.Name = "LBL_MAXVEL_INT2"
        Me.LBL_MAXVEL_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXVEL_INT2.Size = New System.Drawing.Size(92, 14)
        Me.LBL_MAXVEL_INT2.TabIndex = 269
        Me.LBL_MAXVEL_INT2.Text = "Maximum Velocity"
        '
        'LBL_COMP_INT2
        '
        Me.LBL_COMP_INT2.AutoSize = True
        Me.LBL_COMP_INT2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_COMP_INT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_COMP_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COMP_INT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_COMP_INT2.Location = New System.Drawing.Point(16, 16)
        Me.LBL_COMP_INT2.Name = "LBL_COMP_INT2"
        Me.LBL_COMP_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_COMP_INT2.Size = New System.Drawing.Size(76, 14)
        Me.LBL_COMP_INT2.TabIndex = 268
        Me.LBL_COMP_INT2.Text = "Components..."
        '
        'LBL_OUTP_INT2
        '
        Me.LBL_OUTP_INT2.AutoSize = True
        Me.LBL_OUTP_INT2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OUTP_INT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OUTP_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OUTP_INT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OUTP_INT2.Location = New System.Drawing.Point(356, 64)
        Me.LBL_OUTP_INT2.Name = "LBL_OUTP_INT2"
        Me.LBL_OUTP_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OUTP_INT2.Size = New System.Drawing.Size(85, 14)
        Me.LBL_OUTP_INT2.TabIndex = 267
        Me.LBL_OUTP_INT2.Text = "Outlet Pressure:"
        '
        'LBL_INP_INT2
        '
        Me.LBL_INP_INT2.AutoSize = True
        Me.LBL_INP_INT2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_INP_INT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_INP_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_INP_INT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_INP_INT2.Location = New System.Drawing.Point(356, 40)
        Me.LBL_INP_INT2.Name = "LBL_INP_INT2"
        Me.LBL_INP_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_INP_INT2.Size = New System.Drawing.Size(76, 14)
        Me.LBL_INP_INT2.TabIndex = 266
        Me.LBL_INP_INT2.Text = "Inlet Pressure:"
        '
        'LBL_Q_INT2
        '
        Me.LBL_Q_INT2.AutoSize = True
        Me.LBL_Q_INT2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Q_INT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Q_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Q_INT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Q_INT2.Location = New System.Drawing.Point(356, 88)
        Me.LBL_Q_INT2.Name = "LBL_Q_INT2"
        Me.LBL_Q_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Q_INT2.Size = New System.Drawing.Size(59, 14)
        Me.LBL_Q_INT2.TabIndex = 265
        Me.LBL_Q_INT2.Text = "Flow Rate:"
        '
        'LBL_CALC_INT2
        '
        Me.LBL_CALC_INT2.AutoSize = True
        Me.LBL_CALC_INT2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC_INT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC_INT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC_INT2.Location = New System.Drawing.Point(348, 16)
        Me.LBL_CALC_INT2.Name = "LBL_CALC_INT2"
        Me.LBL_CALC_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC_INT2.Size = New System.Drawing.Size(102, 14)
        Me.LBL_CALC_INT2.TabIndex = 264
        Me.LBL_CALC_INT2.Text = "Calculated Values..."
        '
        'LBL_EFF_INT2
        '
        Me.LBL_EFF_INT2.AutoSize = True
        Me.LBL_EFF_INT2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EFF_INT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EFF_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EFF_INT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EFF_INT2.Location = New System.Drawing.Point(24, 168)
        Me.LBL_EFF_INT2.Name = "LBL_EFF_INT2"
        Me.LBL_EFF_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EFF_INT2.Size = New System.Drawing.Size(81, 14)
        Me.LBL_EFF_INT2.TabIndex = 263
        Me.LBL_EFF_INT2.Text = "Pipe Efficiency:"
        '
        'UNITS_EFF_INT2
        '
        Me.UNITS_EFF_INT2.AutoSize = True
        Me.UNITS_EFF_INT2.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_EFF_INT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_EFF_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_EFF_INT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_EFF_INT2.Location = New System.Drawing.Point(220, 168)
        Me.UNITS_EFF_INT2.Name = "UNITS_EFF_INT2"
        Me.UNITS_EFF_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_EFF_INT2.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_EFF_INT2.TabIndex = 262
        Me.UNITS_EFF_INT2.Text = "Units"
        '
        'ShapeContainer10
        '
        Me.ShapeContainer10.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer10.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer10.Name = "ShapeContainer10"
        Me.ShapeContainer10.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LINE_INT2_1, Me.LINE_INT2_2})
        Me.ShapeContainer10.Size = New System.Drawing.Size(671, 268)
        Me.ShapeContainer10.TabIndex = 271
        Me.ShapeContainer10.TabStop = False
        '
        'LINE_INT2_1
        '
        Me.LINE_INT2_1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LINE_INT2_1.Enabled = False
        Me.LINE_INT2_1.Name = "LINE_INT2_1"
        Me.LINE_INT2_1.X1 = 332
        Me.LINE_INT2_1.X2 = 332
        Me.LINE_INT2_1.Y1 = 3
        Me.LINE_INT2_1.Y2 = 228
        '
        'LINE_INT2_2
        '
        Me.LINE_INT2_2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LINE_INT2_2.Enabled = False
        Me.LINE_INT2_2.Name = "LINE_INT2_2"
        Me.LINE_INT2_2.Visible = False
        Me.LINE_INT2_2.X1 = 342
        Me.LINE_INT2_2.X2 = 648
        Me.LINE_INT2_2.Y1 = 131
        Me.LINE_INT2_2.Y2 = 131
        '
        'TB_RLF2
        '
        Me.TB_RLF2.Controls.Add(Me.FRM_RLF2)
        Me.TB_RLF2.Location = New System.Drawing.Point(4, 4)
        Me.TB_RLF2.Name = "TB_RLF2"
        Me.TB_RLF2.Size = New System.Drawing.Size(681, 290)
        Me.TB_RLF2.TabIndex = 3
        Me.TB_RLF2.Text = "Relief Valve 2"
        '
        'FRM_RLF2
        '
        Me.FRM_RLF2.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_RLF2.Controls.Add(Me.DAT_LST_NO_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.CMD_BACK_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.CMD_NEXT_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.CMD_INFO_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.CMD_SEL_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.UNIT_LST_AUS_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.DAT_FACT_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.DAT_OP_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.DAT_SETP_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.DAT_INP_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.DAT_Q_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.DAT_LST_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.DAT_OUTP_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.UNIT_LST_PUS_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.DAT_BUILD_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.LBL_BUILD_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.LBL_FACTOR_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.LBL_OP_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.LBL_SETP_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.LBL_VLV_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.LBL_CALC_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.LBL_Q_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.LBL_INP_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.LBL_STC_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.LBL_OUTP_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.LBL_NO_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.UNITS_BUILD_RLF2)
        Me.FRM_RLF2.Controls.Add(Me.ShapeContainer11)
        Me.FRM_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_RLF2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_RLF2.Location = New System.Drawing.Point(3, 4)
        Me.FRM_RLF2.Name = "FRM_RLF2"
        Me.FRM_RLF2.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_RLF2.Size = New System.Drawing.Size(671, 281)
        Me.FRM_RLF2.TabIndex = 225
        Me.FRM_RLF2.TabStop = False
        '
        'DAT_LST_NO_RLF2
        '
        Me.DAT_LST_NO_RLF2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_NO_RLF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_NO_RLF2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DAT_LST_NO_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_NO_RLF2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_NO_RLF2.Location = New System.Drawing.Point(132, 132)
        Me.DAT_LST_NO_RLF2.Name = "DAT_LST_NO_RLF2"
        Me.DAT_LST_NO_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_NO_RLF2.Size = New System.Drawing.Size(73, 22)
        Me.DAT_LST_NO_RLF2.TabIndex = 115
        Me.TT.SetToolTip(Me.DAT_LST_NO_RLF2, "Select A Number From The List")
        '
        'CMD_BACK_RLF2
        '
        Me.CMD_BACK_RLF2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK_RLF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK_RLF2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK_RLF2.Location = New System.Drawing.Point(16, 244)
        Me.CMD_BACK_RLF2.Name = "CMD_BACK_RLF2"
        Me.CMD_BACK_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK_RLF2.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK_RLF2.TabIndex = 116
        Me.CMD_BACK_RLF2.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK_RLF2, "Click To Display The Previous Data Tab")
        Me.CMD_BACK_RLF2.UseVisualStyleBackColor = False
        '
        'CMD_NEXT_RLF2
        '
        Me.CMD_NEXT_RLF2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT_RLF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT_RLF2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT_RLF2.Location = New System.Drawing.Point(588, 244)
        Me.CMD_NEXT_RLF2.Name = "CMD_NEXT_RLF2"
        Me.CMD_NEXT_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT_RLF2.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT_RLF2.TabIndex = 117
        Me.CMD_NEXT_RLF2.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT_RLF2, "Click To Display The Next Data Tab")
        Me.CMD_NEXT_RLF2.UseVisualStyleBackColor = False
        '
        'CMD_INFO_RLF2
        '
        Me.CMD_INFO_RLF2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INFO_RLF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INFO_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INFO_RLF2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INFO_RLF2.Location = New System.Drawing.Point(299, 36)
        Me.CMD_INFO_RLF2.Name = "CMD_INFO_RLF2"
        Me.CMD_INFO_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INFO_RLF2.Size = New System.Drawing.Size(13, 20)
        Me.CMD_INFO_RLF2.TabIndex = 110
        Me.CMD_INFO_RLF2.Text = "i"
        Me.TT.SetToolTip(Me.CMD_INFO_RLF2, "Click To Display The Device Data")
        Me.CMD_INFO_RLF2.UseVisualStyleBackColor = False
        '
        'CMD_SEL_RLF2
        '
        Me.CMD_SEL_RLF2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_RLF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_RLF2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_RLF2.Location = New System.Drawing.Point(109, 36)
        Me.CMD_SEL_RLF2.Name = "CMD_SEL_RLF2"
        Me.CMD_SEL_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_RLF2.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_RLF2.TabIndex = 108
        Me.CMD_SEL_RLF2.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_RLF2, "Click To Display A Selection Screen")
        Me.CMD_SEL_RLF2.UseVisualStyleBackColor = False
        '
        'UNIT_LST_AUS_RLF2
        '
        Me.UNIT_LST_AUS_RLF2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_AUS_RLF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_AUS_RLF2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_AUS_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_AUS_RLF2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_AUS_RLF2.Location = New System.Drawing.Point(208, 60)
        Me.UNIT_LST_AUS_RLF2.Name = "UNIT_LST_AUS_RLF2"
        Me.UNIT_LST_AUS_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_AUS_RLF2.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_AUS_RLF2.TabIndex = 111
        Me.TT.SetToolTip(Me.UNIT_LST_AUS_RLF2, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_FACT_RLF2
        '
        Me.DAT_FACT_RLF2.AcceptsReturn = True
        Me.DAT_FACT_RLF2.BackColor = System.Drawing.Color.Yellow
        Me.DAT_FACT_RLF2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_FACT_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_FACT_RLF2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_FACT_RLF2.Location = New System.Drawing.Point(132, 60)
        Me.DAT_FACT_RLF2.MaxLength = 0
        Me.DAT_FACT_RLF2.Multiline = True
        Me.DAT_FACT_RLF2.Name = "DAT_FACT_RLF2"
        Me.DAT_FACT_RLF2.ReadOnly = True
        Me.DAT_FACT_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_FACT_RLF2.Size = New System.Drawing.Size(73, 22)
        Me.DAT_FACT_RLF2.TabIndex = 230
        Me.DAT_FACT_RLF2.TabStop = False
        Me.TT.SetToolTip(Me.DAT_FACT_RLF2, "Calculated Value")
        '
        'DAT_OP_RLF2
        '
        Me.DAT_OP_RLF2.AcceptsReturn = True
        Me.DAT_OP_RLF2.BackColor = System.Drawing.Color.Yellow
        Me.DAT_OP_RLF2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_OP_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_OP_RLF2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_OP_RLF2.Location = New System.Drawing.Point(24, 196)
        Me.DAT_OP_RLF2.MaxLength = 0
        Me.DAT_OP_RLF2.Multiline = True
        Me.DAT_OP_RLF2.Name = "DAT_OP_RLF2"
        Me.DAT_OP_RLF2.ReadOnly = True
        Me.DAT_OP_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OP_RLF2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DAT_OP_RLF2.Size = New System.Drawing.Size(621, 37)
        Me.DAT_OP_RLF2.TabIndex = 229
        Me.DAT_OP_RLF2.TabStop = False
        Me.TT.SetToolTip(Me.DAT_OP_RLF2, "Calculation Details")
        '
        'DAT_SETP_RLF2
        '
        Me.DAT_SETP_RLF2.AcceptsReturn = True
        Me.DAT_SETP_RLF2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_SETP_RLF2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SETP_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SETP_RLF2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SETP_RLF2.Location = New System.Drawing.Point(132, 84)
        Me.DAT_SETP_RLF2.MaxLength = 0
        Me.DAT_SETP_RLF2.Multiline = True
        Me.DAT_SETP_RLF2.Name = "DAT_SETP_RLF2"
        Me.DAT_SETP_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SETP_RLF2.Size = New System.Drawing.Size(73, 22)
        Me.DAT_SETP_RLF2.TabIndex = 112
        Me.TT.SetToolTip(Me.DAT_SETP_RLF2, "Type A Value")
        '
        'DAT_INP_RLF2
        '
        Me.DAT_INP_RLF2.AcceptsReturn = True
        Me.DAT_INP_RLF2.BackColor = System.Drawing.Color.Yellow
        Me.DAT_INP_RLF2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_INP_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_INP_RLF2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_INP_RLF2.Location = New System.Drawing.Point(480, 36)
        Me.DAT_INP_RLF2.MaxLength = 0
        Me.DAT_INP_RLF2.Multiline = True
        Me.DAT_INP_RLF2.Name = "DAT_INP_RLF2"
        Me.DAT_INP_RLF2.ReadOnly = True
        Me.DAT_INP_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_INP_RLF2.Size = New System.Drawing.Size(165, 22)
        Me.DAT_INP_RLF2.TabIndex = 228
        Me.DAT_INP_RLF2.TabStop = False
        Me.TT.SetToolTip(Me.DAT_INP_RLF2, "Calculated Value")
        '
        'DAT_Q_RLF2
        '
        Me.DAT_Q_RLF2.AcceptsReturn = True
        Me.DAT_Q_RLF2.BackColor = System.Drawing.Color.Yellow
        Me.DAT_Q_RLF2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q_RLF2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q_RLF2.Location = New System.Drawing.Point(480, 84)
        Me.DAT_Q_RLF2.MaxLength = 0
        Me.DAT_Q_RLF2.Multiline = True
        Me.DAT_Q_RLF2.Name = "DAT_Q_RLF2"
        Me.DAT_Q_RLF2.ReadOnly = True
        Me.DAT_Q_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q_RLF2.Size = New System.Drawing.Size(165, 22)
        Me.DAT_Q_RLF2.TabIndex = 227
        Me.DAT_Q_RLF2.TabStop = False
        Me.TT.SetToolTip(Me.DAT_Q_RLF2, "Calculated Value")
        '
        'DAT_LST_RLF2
        '
        Me.DAT_LST_RLF2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_RLF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_RLF2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_RLF2.Location = New System.Drawing.Point(124, 36)
        Me.DAT_LST_RLF2.Name = "DAT_LST_RLF2"
        Me.DAT_LST_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_RLF2.Size = New System.Drawing.Size(174, 22)
        Me.DAT_LST_RLF2.TabIndex = 109
        Me.DAT_LST_RLF2.Text = "DAT_LST"
        Me.TT.SetToolTip(Me.DAT_LST_RLF2, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection S" &
        "creen")
        '
        'DAT_OUTP_RLF2
        '
        Me.DAT_OUTP_RLF2.AcceptsReturn = True
        Me.DAT_OUTP_RLF2.BackColor = System.Drawing.Color.Yellow
        Me.DAT_OUTP_RLF2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_OUTP_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_OUTP_RLF2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_OUTP_RLF2.Location = New System.Drawing.Point(480, 60)
        Me.DAT_OUTP_RLF2.MaxLength = 0
        Me.DAT_OUTP_RLF2.Multiline = True
        Me.DAT_OUTP_RLF2.Name = "DAT_OUTP_RLF2"
        Me.DAT_OUTP_RLF2.ReadOnly = True
        Me.DAT_OUTP_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OUTP_RLF2.Size = New System.Drawing.Size(165, 22)
        Me.DAT_OUTP_RLF2.TabIndex = 226
        Me.DAT_OUTP_RLF2.TabStop = False
        Me.TT.SetToolTip(Me.DAT_OUTP_RLF2, "Calculated Value")
        '
        'UNIT_LST_PUS_RLF2
        '
        Me.UNIT_LST_PUS_RLF2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS_RLF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS_RLF2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS_RLF2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS_RLF2.Location = New System.Drawing.Point(208, 84)
        Me.UNIT_LST_PUS_RLF2.Name = "UNIT_LST_PUS_RLF2"
        Me.UNIT_LST_PUS_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS_RLF2.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS_RLF2.Sorted = True
        Me.UNIT_LST_PUS_RLF2.TabIndex = 113
        Me.TT.SetToolTip(Me.UNIT_LST_PUS_RLF2, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_BUILD_RLF2
        '
        Me.DAT_BUILD_RLF2.AcceptsReturn = True
        Me.DAT_BUILD_RLF2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_BUILD_RLF2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_BUILD_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_BUILD_RLF2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_BUILD_RLF2.Location = New System.Drawing.Point(132, 108)
        Me.DAT_BUILD_RLF2.MaxLength = 0
        Me.DAT_BUILD_RLF2.Multiline = True
        Me.DAT_BUILD_RLF2.Name = "DAT_BUILD_RLF2"
        Me.DAT_BUILD_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_BUILD_RLF2.Size = New System.Drawing.Size(73, 22)
        Me.DAT_BUILD_RLF2.TabIndex = 114
        Me.TT.SetToolTip(Me.DAT_BUILD_RLF2, "Type A Value Above The Set Pressure")
        '
        'LBL_BUILD_RLF2
        '
        Me.LBL_BUILD_RLF2.AutoSize = True
        Me.LBL_BUILD_RLF2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_BUILD_RLF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_BUILD_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_BUILD_RLF2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_BUILD_RLF2.Location = New System.Drawing.Point(24, 112)
        Me.LBL_BUILD_RLF2.Name = "LBL_BUILD_RLF2"
        Me.LBL_BUILD_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_BUILD_RLF2.Size = New System.Drawing.Size(93, 14)
        Me.LBL_BUILD_RLF2.TabIndex = 242
        Me.LBL_BUILD_RLF2.Text = "Minimum Build-Up:"
        '
        'LBL_FACTOR_RLF2
        '
        Me.LBL_FACTOR_RLF2.AutoSize = True
        Me.LBL_FACTOR_RLF2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_FACTOR_RLF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_FACTOR_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_FACTOR_RLF2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_FACTOR_RLF2.Location = New System.Drawing.Point(24, 64)
        Me.LBL_FACTOR_RLF2.Name = "LBL_FACTOR_RLF2"
        Me.LBL_FACTOR_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_FACTOR_RLF2.Size = New System.Drawing.Size(73, 14)
        Me.LBL_FACTOR_RLF2.TabIndex = 241
        Me.LBL_FACTOR_RLF2.Text = "Sizing Factor:"
        '
        'LBL_OP_RLF2
        '
        Me.LBL_OP_RLF2.AutoSize = True
        Me.LBL_OP_RLF2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OP_RLF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OP_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OP_RLF2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OP_RLF2.Location = New System.Drawing.Point(16, 176)
        Me.LBL_OP_RLF2.Name = "LBL_OP_RLF2"
        Me.LBL_OP_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OP_RLF2.Size = New System.Drawing.Size(97, 14)
        Me.LBL_OP_RLF2.TabIndex = 240
        Me.LBL_OP_RLF2.Text = "Operating Status..."
        '
        'LBL_SETP_RLF2
        '
        Me.LBL_SETP_RLF2.AutoSize = True
        Me.LBL_SETP_RLF2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SETP_RLF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SETP_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SETP_RLF2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SETP_RLF2.Location = New System.Drawing.Point(24, 88)
        Me.LBL_SETP_RLF2.Name = "LBL_SETP_RLF2"
        Me.LBL_SETP_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SETP_RLF2.Size = New System.Drawing.Size(73, 14)
        Me.LBL_SETP_RLF2.TabIndex = 239
        Me.LBL_SETP_RLF2.Text = "Set Pressure:"
        '
        'LBL_VLV_RLF2
        '
        Me.LBL_VLV_RLF2.AutoSize = True
        Me.LBL_VLV_RLF2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VLV_RLF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VLV_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VLV_RLF2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VLV_RLF2.Location = New System.Drawing.Point(16, 16)
        Me.LBL_VLV_RLF2.Name = "LBL_VLV_RLF2"
        Me.LBL_VLV_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VLV_RLF2.Size = New System.Drawing.Size(98, 14)
        Me.LBL_VLV_RLF2.TabIndex = 238
        Me.LBL_VLV_RLF2.Text = "Relief Valve Data..."
        '
        'LBL_CALC_RLF2
        '
        Me.LBL_CALC_RLF2.AutoSize = True
        Me.LBL_CALC_RLF2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC_RLF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC_RLF2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC_RLF2.Location = New System.Drawing.Point(348, 16)
        Me.LBL_CALC_RLF2.Name = "LBL_CALC_RLF2"
        Me.LBL_CALC_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC_RLF2.Size = New System.Drawing.Size(102, 14)
        Me.LBL_CALC_RLF2.TabIndex = 237
        Me.LBL_CALC_RLF2.Text = "Calculated Values..."
        '
        'LBL_Q_RLF2
        '
        Me.LBL_Q_RLF2.AutoSize = True
        Me.LBL_Q_RLF2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Q_RLF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Q_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Q_RLF2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Q_RLF2.Location = New System.Drawing.Point(356, 88)
        Me.LBL_Q_RLF2.Name = "LBL_Q_RLF2"
        Me.LBL_Q_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Q_RLF2.Size = New System.Drawing.Size(59, 14)
        Me.LBL_Q_RLF2.TabIndex = 236
        Me.LBL_Q_RLF2.Text = "Flow Rate:"
        '
        'LBL_INP_RLF2
        '
        Me.LBL_INP_RLF2.AutoSize = True
        Me.LBL_INP_RLF2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_INP_RLF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_INP_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_INP_RLF2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_INP_RLF2.Location = New System.Drawing.Point(356, 40)
        Me.LBL_INP_RLF2.Name = "LBL_INP_RLF2"
        Me.LBL_INP_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_INP_RLF2.Size = New System.Drawing.Size(76, 14)
        Me.LBL_INP_RLF2.TabIndex = 235
        Me.LBL_INP_RLF2.Text = "Inlet Pressure:"
        '
        'LBL_STC_RLF2
        '
        Me.LBL_STC_RLF2.AutoSize = True
        Me.LBL_STC_RLF2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_STC_RLF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_STC_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_STC_RLF2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_STC_RLF2.Location = New System.Drawing.Point(24, 40)
        Me.LBL_STC_RLF2.Name = "LBL_STC_RLF2"
        Me.LBL_STC_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_STC_RLF2.Size = New System.Drawing.Size(57, 14)
        Me.LBL_STC_RLF2.TabIndex = 234
        Me.LBL_STC_RLF2.Text = "Size/Type:"
        '
        'LBL_OUTP_RLF2
        '
        Me.LBL_OUTP_RLF2.AutoSize = True
        Me.LBL_OUTP_RLF2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OUTP_RLF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OUTP_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OUTP_RLF2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OUTP_RLF2.Location = New System.Drawing.Point(356, 64)
        Me.LBL_OUTP_RLF2.Name = "LBL_OUTP_RLF2"
        Me.LBL_OUTP_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OUTP_RLF2.Size = New System.Drawing.Size(85, 14)
        Me.LBL_OUTP_RLF2.TabIndex = 233
        Me.LBL_OUTP_RLF2.Text = "Outlet Pressure:"
        '
        'LBL_NO_RLF2
        '
        Me.LBL_NO_RLF2.AutoSize = True
        Me.LBL_NO_RLF2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_NO_RLF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_NO_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_NO_RLF2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_NO_RLF2.Location = New System.Drawing.Point(24, 136)
        Me.LBL_NO_RLF2.Name = "LBL_NO_RLF2"
        Me.LBL_NO_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_NO_RLF2.Size = New System.Drawing.Size(98, 14)
        Me.LBL_NO_RLF2.TabIndex = 232
        Me.LBL_NO_RLF2.Text = "Number Of Valves:"
        '
        'UNITS_BUILD_RLF2
        '
        Me.UNITS_BUILD_RLF2.AutoSize = True
        Me.UNITS_BUILD_RLF2.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_BUILD_RLF2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_BUILD_RLF2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_BUILD_RLF2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_BUILD_RLF2.Location = New System.Drawing.Point(212, 112)
        Me.UNITS_BUILD_RLF2.Name = "UNITS_BUILD_RLF2"
        Me.UNITS_BUILD_RLF2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_BUILD_RLF2.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_BUILD_RLF2.TabIndex = 231
        Me.UNITS_BUILD_RLF2.Text = "Units"
        '
        'ShapeContainer11
        '
        Me.ShapeContainer11.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer11.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer11.Name = "ShapeContainer11"
        Me.ShapeContainer11.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LN_RLF2_1, Me.LN_RLF2_2})
        Me.ShapeContainer11.Size = New System.Drawing.Size(671, 268)
        Me.ShapeContainer11.TabIndex = 243
        Me.ShapeContainer11.TabStop = False
        '
        'LN_RLF2_1
        '
        Me.LN_RLF2_1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_RLF2_1.Enabled = False
        Me.LN_RLF2_1.Name = "LN_RLF2_1"
        Me.LN_RLF2_1.X1 = 12
        Me.LN_RLF2_1.X2 = 648
        Me.LN_RLF2_1.Y1 = 155
        Me.LN_RLF2_1.Y2 = 155
        '
        'LN_RLF2_2
        '
        Me.LN_RLF2_2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_RLF2_2.Enabled = False
        Me.LN_RLF2_2.Name = "LN_RLF2_2"
        Me.LN_RLF2_2.X1 = 332
        Me.LN_RLF2_2.X2 = 332
        Me.LN_RLF2_2.Y1 = 3
        Me.LN_RLF2_2.Y2 = 145
        '
        'TB_STK2
        '
        Me.TB_STK2.Controls.Add(Me.FRM_STK2)
        Me.TB_STK2.Location = New System.Drawing.Point(4, 4)
        Me.TB_STK2.Name = "TB_STK2"
        Me.TB_STK2.Size = New System.Drawing.Size(681, 290)
        Me.TB_STK2.TabIndex = 4
        Me.TB_STK2.Text = "Stack Piping 2"
        '
        'FRM_STK2
        '
        Me.FRM_STK2.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_STK2.Controls.Add(Me.CMD_BACK_STK2)
        Me.FRM_STK2.Controls.Add(Me.CMD_NEXT_STK2)
        Me.FRM_STK2.Controls.Add(Me.DAT_Q_STK2)
        Me.FRM_STK2.Controls.Add(Me.DAT_INP_STK2)
        Me.FRM_STK2.Controls.Add(Me.DAT_MAXVEL_STK2)
        Me.FRM_STK2.Controls.Add(Me.CMD_CLR_STK2)
        Me.FRM_STK2.Controls.Add(Me.CMD_INS_STK2)
        Me.FRM_STK2.Controls.Add(Me.CMD_DEL_STK2)
        Me.FRM_STK2.Controls.Add(Me.CMD_ADD_STK2)
        Me.FRM_STK2.Controls.Add(Me.COMP_STK2)
        Me.FRM_STK2.Controls.Add(Me.CK_ATMP_STK2)
        Me.FRM_STK2.Controls.Add(Me.DAT_QOUTP_STK2)
        Me.FRM_STK2.Controls.Add(Me.DAT_OUTP_STK2)
        Me.FRM_STK2.Controls.Add(Me.LBL_QCOND_STK2)
        Me.FRM_STK2.Controls.Add(Me.LBL_Q_STK2)
        Me.FRM_STK2.Controls.Add(Me.LBL_INP_STK2)
        Me.FRM_STK2.Controls.Add(Me.LBL_MAXVEL_STK2)
        Me.FRM_STK2.Controls.Add(Me.LBL_COMP_STK2)
        Me.FRM_STK2.Controls.Add(Me.UNITS_PUS_STK2)
        Me.FRM_STK2.Controls.Add(Me.LBL_QOUTP_STK2)
        Me.FRM_STK2.Controls.Add(Me.LBL_CALC_STK2)
        Me.FRM_STK2.Controls.Add(Me.LBL_OUTP_STK2)
        Me.FRM_STK2.Controls.Add(Me.ShapeContainer12)
        Me.FRM_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_STK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_STK2.Location = New System.Drawing.Point(3, 4)
        Me.FRM_STK2.Name = "FRM_STK2"
        Me.FRM_STK2.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_STK2.Size = New System.Drawing.Size(671, 281)
        Me.FRM_STK2.TabIndex = 243
        Me.FRM_STK2.TabStop = False
        '
        'CMD_BACK_STK2
        '
        Me.CMD_BACK_STK2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK_STK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK_STK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK_STK2.Location = New System.Drawing.Point(16, 244)
        Me.CMD_BACK_STK2.Name = "CMD_BACK_STK2"
        Me.CMD_BACK_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK_STK2.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK_STK2.TabIndex = 125
        Me.CMD_BACK_STK2.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK_STK2, "Click To Display The Previous Data Tab")
        Me.CMD_BACK_STK2.UseVisualStyleBackColor = False
        '
        'CMD_NEXT_STK2
        '
        Me.CMD_NEXT_STK2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT_STK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT_STK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT_STK2.Location = New System.Drawing.Point(588, 244)
        Me.CMD_NEXT_STK2.Name = "CMD_NEXT_STK2"
        Me.CMD_NEXT_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT_STK2.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT_STK2.TabIndex = 126
        Me.CMD_NEXT_STK2.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT_STK2, "Click To Display The Next Data Tab")
        Me.CMD_NEXT_STK2.UseVisualStyleBackColor = False
        '
        'DAT_Q_STK2
        '
        Me.DAT_Q_STK2.AcceptsReturn = True
        Me.DAT_Q_STK2.BackColor = System.Drawing.Color.Yellow
        Me.DAT_Q_STK2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q_STK2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q_STK2.Location = New System.Drawing.Point(480, 180)
        Me.DAT_Q_STK2.MaxLength = 0
        Me.DAT_Q_STK2.Multiline = True
        Me.DAT_Q_STK2.Name = "DAT_Q_STK2"
        Me.DAT_Q_STK2.ReadOnly = True
        Me.DAT_Q_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q_STK2.Size = New System.Drawing.Size(165, 22)
        Me.DAT_Q_STK2.TabIndex = 247
        Me.DAT_Q_STK2.TabStop = False
        Me.TT.SetToolTip(Me.DAT_Q_STK2, "Calculated Value")
        '
        'DAT_INP_STK2
        '
        Me.DAT_INP_STK2.AcceptsReturn = True
        Me.DAT_INP_STK2.BackColor = System.Drawing.Color.Yellow
        Me.DAT_INP_STK2.Cursor = System.Windows.Forms.Cursors.IBeam
    End Sub

End Class
