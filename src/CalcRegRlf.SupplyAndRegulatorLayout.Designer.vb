Partial Class CalcRegRlf
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Me.LBL_DATE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DATE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DATE.Location = New System.Drawing.Point(16, 208)
        Me.LBL_DATE.Name = "LBL_DATE"
        Me.LBL_DATE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DATE.Size = New System.Drawing.Size(72, 14)
        Me.LBL_DATE.TabIndex = 13
        Me.LBL_DATE.Text = "Review Date:"
        '
        'LBL_NEXT
        '
        Me.LBL_NEXT.AutoSize = True
        Me.LBL_NEXT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_NEXT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_NEXT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_NEXT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_NEXT.Location = New System.Drawing.Point(288, 232)
        Me.LBL_NEXT.Name = "LBL_NEXT"
        Me.LBL_NEXT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_NEXT.Size = New System.Drawing.Size(72, 14)
        Me.LBL_NEXT.TabIndex = 19
        Me.LBL_NEXT.Text = "Next Review:"
        '
        'LBL_BY
        '
        Me.LBL_BY.AutoSize = True
        Me.LBL_BY.BackColor = System.Drawing.Color.Transparent
        Me.LBL_BY.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_BY.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_BY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_BY.Location = New System.Drawing.Point(288, 208)
        Me.LBL_BY.Name = "LBL_BY"
        Me.LBL_BY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_BY.Size = New System.Drawing.Size(75, 14)
        Me.LBL_BY.TabIndex = 17
        Me.LBL_BY.Text = "Reviewed By:"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._Line1_19, Me._Line1_9})
        Me.ShapeContainer2.Size = New System.Drawing.Size(733, 315)
        Me.ShapeContainer2.TabIndex = 0
        Me.ShapeContainer2.TabStop = False
        '
        '_Line1_19
        '
        Me._Line1_19.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line1_19.Enabled = False
        Me._Line1_19.Name = "_Line1_19"
        Me._Line1_19.X1 = 12
        Me._Line1_19.X2 = 712
        Me._Line1_19.Y1 = 39
        Me._Line1_19.Y2 = 39
        '
        '_Line1_9
        '
        Me._Line1_9.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line1_9.Enabled = False
        Me._Line1_9.Name = "_Line1_9"
        Me._Line1_9.X1 = 12
        Me._Line1_9.X2 = 712
        Me._Line1_9.Y1 = 179
        Me._Line1_9.Y2 = 179
        '
        'TB_SUPPLY
        '
        Me.TB_SUPPLY.Controls.Add(Me.FRM_SUPPLY)
        Me.TB_SUPPLY.Location = New System.Drawing.Point(4, 22)
        Me.TB_SUPPLY.Name = "TB_SUPPLY"
        Me.TB_SUPPLY.Size = New System.Drawing.Size(747, 339)
        Me.TB_SUPPLY.TabIndex = 1
        Me.TB_SUPPLY.Text = "Supply Piping"
        '
        'FRM_SUPPLY
        '
        Me.FRM_SUPPLY.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_SUPPLY.Controls.Add(Me.DAT_Q_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.UNIT_LST_EUS)
        Me.FRM_SUPPLY.Controls.Add(Me.DAT_EFF_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.CMD_CLR_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.CMD_INS_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.CMD_DEL_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.CMD_ADD_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.COMP_SUPPLY)
        Me.FRM_SUPPLY.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_SUPPLY.Controls.Add(Me.DAT_T_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.DAT_Z)
        Me.FRM_SUPPLY.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_SUPPLY.Controls.Add(Me.DAT_PMAX_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.UNIT_LST_PUS1)
        Me.FRM_SUPPLY.Controls.Add(Me.DAT_POUT_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.DAT_LST_EQ_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.DAT_VEL_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.UNIT_LST_VELUS)
        Me.FRM_SUPPLY.Controls.Add(Me.DAT_PMIN_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.DAT_PIN_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.CMD_BACK2)
        Me.FRM_SUPPLY.Controls.Add(Me.CMD_NEXT2)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_Q_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_EFF_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_COMP_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_POUT_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_COND_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_T_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_Z)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_PMAX_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_EQ_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_CALC_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_VEL_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_PMIN_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.UNITS_PMAX)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_PIN_SUP)
        Me.FRM_SUPPLY.Controls.Add(Me.ShapeContainer3)
        Me.FRM_SUPPLY.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_SUPPLY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_SUPPLY.Location = New System.Drawing.Point(8, 4)
        Me.FRM_SUPPLY.Name = "FRM_SUPPLY"
        Me.FRM_SUPPLY.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_SUPPLY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_SUPPLY.Size = New System.Drawing.Size(733, 328)
        Me.FRM_SUPPLY.TabIndex = 0
        Me.FRM_SUPPLY.TabStop = False
        '
        'DAT_Q_SUP
        '
        Me.DAT_Q_SUP.AcceptsReturn = True
        Me.DAT_Q_SUP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_Q_SUP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q_SUP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q_SUP.Location = New System.Drawing.Point(524, 212)
        Me.DAT_Q_SUP.MaxLength = 0
        Me.DAT_Q_SUP.Multiline = True
        Me.DAT_Q_SUP.Name = "DAT_Q_SUP"
        Me.DAT_Q_SUP.ReadOnly = True
        Me.DAT_Q_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q_SUP.Size = New System.Drawing.Size(185, 22)
        Me.DAT_Q_SUP.TabIndex = 31
        Me.DAT_Q_SUP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_Q_SUP, "Calculated Value")
        '
        'UNIT_LST_EUS
        '
        Me.UNIT_LST_EUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_EUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_EUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_EUS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_EUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_EUS.Location = New System.Drawing.Point(216, 164)
        Me.UNIT_LST_EUS.Name = "UNIT_LST_EUS"
        Me.UNIT_LST_EUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_EUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_EUS.TabIndex = 9
        Me.TT.SetToolTip(Me.UNIT_LST_EUS, "Dimensionsal Units - Select A Unit From The List")
        '
        'DAT_EFF_SUP
        '
        Me.DAT_EFF_SUP.AcceptsReturn = True
        Me.DAT_EFF_SUP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_EFF_SUP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_EFF_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_EFF_SUP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_EFF_SUP.Location = New System.Drawing.Point(140, 164)
        Me.DAT_EFF_SUP.MaxLength = 0
        Me.DAT_EFF_SUP.Multiline = True
        Me.DAT_EFF_SUP.Name = "DAT_EFF_SUP"
        Me.DAT_EFF_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_EFF_SUP.Size = New System.Drawing.Size(73, 22)
        Me.DAT_EFF_SUP.TabIndex = 8
        Me.TT.SetToolTip(Me.DAT_EFF_SUP, "Type A Value")
        '
        'CMD_CLR_SUP
        '
        Me.CMD_CLR_SUP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLR_SUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLR_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLR_SUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLR_SUP.Location = New System.Drawing.Point(167, 132)
        Me.CMD_CLR_SUP.Name = "CMD_CLR_SUP"
        Me.CMD_CLR_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLR_SUP.Size = New System.Drawing.Size(139, 25)
        Me.CMD_CLR_SUP.TabIndex = 6
        Me.CMD_CLR_SUP.Text = "Clear"
        Me.TT.SetToolTip(Me.CMD_CLR_SUP, "Click To Clear The List")
        Me.CMD_CLR_SUP.UseVisualStyleBackColor = False
        '
        'CMD_INS_SUP
        '
        Me.CMD_INS_SUP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INS_SUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INS_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INS_SUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INS_SUP.Location = New System.Drawing.Point(24, 132)
        Me.CMD_INS_SUP.Name = "CMD_INS_SUP"
        Me.CMD_INS_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INS_SUP.Size = New System.Drawing.Size(139, 25)
        Me.CMD_INS_SUP.TabIndex = 5
        Me.CMD_INS_SUP.Text = "Insert"
        Me.TT.SetToolTip(Me.CMD_INS_SUP, "Click To Insert An Item To The List")
        Me.CMD_INS_SUP.UseVisualStyleBackColor = False
        '
        'CMD_DEL_SUP
        '
        Me.CMD_DEL_SUP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_DEL_SUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_DEL_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_DEL_SUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_DEL_SUP.Location = New System.Drawing.Point(167, 104)
        Me.CMD_DEL_SUP.Name = "CMD_DEL_SUP"
        Me.CMD_DEL_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_DEL_SUP.Size = New System.Drawing.Size(139, 25)
        Me.CMD_DEL_SUP.TabIndex = 4
        Me.CMD_DEL_SUP.Text = "Delete"
        Me.TT.SetToolTip(Me.CMD_DEL_SUP, "Click To Delete The Selected Item From The List")
        Me.CMD_DEL_SUP.UseVisualStyleBackColor = False
        '
        'CMD_ADD_SUP
        '
        Me.CMD_ADD_SUP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_ADD_SUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ADD_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ADD_SUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ADD_SUP.Location = New System.Drawing.Point(24, 104)
        Me.CMD_ADD_SUP.Name = "CMD_ADD_SUP"
        Me.CMD_ADD_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ADD_SUP.Size = New System.Drawing.Size(139, 25)
        Me.CMD_ADD_SUP.TabIndex = 3
        Me.CMD_ADD_SUP.Text = "Add"
        Me.TT.SetToolTip(Me.CMD_ADD_SUP, "Click To Add An Item To The List")
        Me.CMD_ADD_SUP.UseVisualStyleBackColor = False
        '
        'COMP_SUPPLY
        '
        Me.COMP_SUPPLY.BackColor = System.Drawing.SystemColors.Window
        Me.COMP_SUPPLY.Cursor = System.Windows.Forms.Cursors.Default
        Me.COMP_SUPPLY.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMP_SUPPLY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.COMP_SUPPLY.ItemHeight = 14
        Me.COMP_SUPPLY.Location = New System.Drawing.Point(24, 36)
        Me.COMP_SUPPLY.Name = "COMP_SUPPLY"
        Me.COMP_SUPPLY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.COMP_SUPPLY.Size = New System.Drawing.Size(281, 60)
        Me.COMP_SUPPLY.TabIndex = 2
        Me.TT.SetToolTip(Me.COMP_SUPPLY, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        '
        'UNIT_LST_TUS
        '
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(620, 108)
        Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
        Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_TUS.TabIndex = 24
        Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensionsal Units - Select A Unit From The List")
        '
        'DAT_T_SUP
        '
        Me.DAT_T_SUP.AcceptsReturn = True
        Me.DAT_T_SUP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_T_SUP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T_SUP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T_SUP.Location = New System.Drawing.Point(540, 108)
        Me.DAT_T_SUP.MaxLength = 0
        Me.DAT_T_SUP.Multiline = True
        Me.DAT_T_SUP.Name = "DAT_T_SUP"
        Me.DAT_T_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T_SUP.Size = New System.Drawing.Size(77, 22)
        Me.DAT_T_SUP.TabIndex = 23
        Me.TT.SetToolTip(Me.DAT_T_SUP, "Type A Value")
        '
        'DAT_Z
        '
        Me.DAT_Z.AcceptsReturn = True
        Me.DAT_Z.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z.Location = New System.Drawing.Point(540, 84)
        Me.DAT_Z.MaxLength = 0
        Me.DAT_Z.Multiline = True
        Me.DAT_Z.Name = "DAT_Z"
        Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z.Size = New System.Drawing.Size(77, 22)
        Me.DAT_Z.TabIndex = 20
        Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
        '
        'UNIT_LST_ZUS
        '
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(620, 84)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_ZUS.TabIndex = 21
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensionsal Units - Select A Unit From The List")
        '
        'DAT_PMAX_SUP
        '
        Me.DAT_PMAX_SUP.AcceptsReturn = True
        Me.DAT_PMAX_SUP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PMAX_SUP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PMAX_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PMAX_SUP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PMAX_SUP.Location = New System.Drawing.Point(540, 60)
        Me.DAT_PMAX_SUP.MaxLength = 0
        Me.DAT_PMAX_SUP.Multiline = True
        Me.DAT_PMAX_SUP.Name = "DAT_PMAX_SUP"
        Me.DAT_PMAX_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PMAX_SUP.Size = New System.Drawing.Size(77, 22)
        Me.DAT_PMAX_SUP.TabIndex = 17
        Me.TT.SetToolTip(Me.DAT_PMAX_SUP, "Type A Value")
        '
        'UNIT_LST_PUS1
        '
        Me.UNIT_LST_PUS1.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS1.Location = New System.Drawing.Point(620, 36)
        Me.UNIT_LST_PUS1.Name = "UNIT_LST_PUS1"
        Me.UNIT_LST_PUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS1.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS1.Sorted = True
        Me.UNIT_LST_PUS1.TabIndex = 15
        Me.TT.SetToolTip(Me.UNIT_LST_PUS1, "Dimensionsal Units - Select A Unit From The List")
        '
        'DAT_POUT_SUP
        '
        Me.DAT_POUT_SUP.AcceptsReturn = True
        Me.DAT_POUT_SUP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_POUT_SUP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_POUT_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_POUT_SUP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_POUT_SUP.Location = New System.Drawing.Point(524, 188)
        Me.DAT_POUT_SUP.MaxLength = 0
        Me.DAT_POUT_SUP.Multiline = True
        Me.DAT_POUT_SUP.Name = "DAT_POUT_SUP"
        Me.DAT_POUT_SUP.ReadOnly = True
        Me.DAT_POUT_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_POUT_SUP.Size = New System.Drawing.Size(185, 22)
        Me.DAT_POUT_SUP.TabIndex = 29
        Me.DAT_POUT_SUP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_POUT_SUP, "Calculated Value")
        '
        'DAT_LST_EQ_SUP
        '
        Me.DAT_LST_EQ_SUP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_EQ_SUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_EQ_SUP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DAT_LST_EQ_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_EQ_SUP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_EQ_SUP.Location = New System.Drawing.Point(140, 188)
        Me.DAT_LST_EQ_SUP.Name = "DAT_LST_EQ_SUP"
        Me.DAT_LST_EQ_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_EQ_SUP.Size = New System.Drawing.Size(165, 22)
        Me.DAT_LST_EQ_SUP.TabIndex = 11
        Me.TT.SetToolTip(Me.DAT_LST_EQ_SUP, "Select An Item From The List")
        '
        'DAT_VEL_SUP
        '
        Me.DAT_VEL_SUP.AcceptsReturn = True
        Me.DAT_VEL_SUP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VEL_SUP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VEL_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VEL_SUP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VEL_SUP.Location = New System.Drawing.Point(524, 236)
        Me.DAT_VEL_SUP.MaxLength = 0
        Me.DAT_VEL_SUP.Multiline = True
        Me.DAT_VEL_SUP.Name = "DAT_VEL_SUP"
        Me.DAT_VEL_SUP.ReadOnly = True
        Me.DAT_VEL_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VEL_SUP.Size = New System.Drawing.Size(93, 22)
        Me.DAT_VEL_SUP.TabIndex = 33
        Me.DAT_VEL_SUP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VEL_SUP, "Calculated Value")
        '
        'UNIT_LST_VELUS
        '
        Me.UNIT_LST_VELUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VELUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VELUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VELUS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VELUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VELUS.Location = New System.Drawing.Point(620, 236)
        Me.UNIT_LST_VELUS.Name = "UNIT_LST_VELUS"
        Me.UNIT_LST_VELUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VELUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_VELUS.TabIndex = 34
        Me.TT.SetToolTip(Me.UNIT_LST_VELUS, "Dimensionsal Units - Select A Unit From The List")
        '
        'DAT_PMIN_SUP
        '
        Me.DAT_PMIN_SUP.AcceptsReturn = True
        Me.DAT_PMIN_SUP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PMIN_SUP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PMIN_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PMIN_SUP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PMIN_SUP.Location = New System.Drawing.Point(540, 36)
        Me.DAT_PMIN_SUP.MaxLength = 0
        Me.DAT_PMIN_SUP.Multiline = True
        Me.DAT_PMIN_SUP.Name = "DAT_PMIN_SUP"
        Me.DAT_PMIN_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PMIN_SUP.Size = New System.Drawing.Size(77, 22)
        Me.DAT_PMIN_SUP.TabIndex = 14
        Me.TT.SetToolTip(Me.DAT_PMIN_SUP, "Type A Value")
        '
        'DAT_PIN_SUP
        '
        Me.DAT_PIN_SUP.AcceptsReturn = True
        Me.DAT_PIN_SUP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PIN_SUP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PIN_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PIN_SUP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PIN_SUP.Location = New System.Drawing.Point(524, 164)
        Me.DAT_PIN_SUP.MaxLength = 0
        Me.DAT_PIN_SUP.Multiline = True
        Me.DAT_PIN_SUP.Name = "DAT_PIN_SUP"
        Me.DAT_PIN_SUP.ReadOnly = True
        Me.DAT_PIN_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PIN_SUP.Size = New System.Drawing.Size(185, 22)
        Me.DAT_PIN_SUP.TabIndex = 27
        Me.DAT_PIN_SUP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_PIN_SUP, "Calculated Value")
        '
        'CMD_BACK2
        '
        Me.CMD_BACK2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK2.Location = New System.Drawing.Point(16, 292)
        Me.CMD_BACK2.Name = "CMD_BACK2"
        Me.CMD_BACK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK2.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK2.TabIndex = 35
        Me.CMD_BACK2.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK2, "Click To Display The Previous Data Tab")
        Me.CMD_BACK2.UseVisualStyleBackColor = False
        '
        'CMD_NEXT2
        '
        Me.CMD_NEXT2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT2.Location = New System.Drawing.Point(652, 292)
        Me.CMD_NEXT2.Name = "CMD_NEXT2"
        Me.CMD_NEXT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT2.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT2.TabIndex = 36
        Me.CMD_NEXT2.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT2, "Click To Display The Next Data Tab")
        Me.CMD_NEXT2.UseVisualStyleBackColor = False
        '
        'LBL_Q_SUP
        '
        Me.LBL_Q_SUP.AutoSize = True
        Me.LBL_Q_SUP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Q_SUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Q_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Q_SUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Q_SUP.Location = New System.Drawing.Point(390, 216)
        Me.LBL_Q_SUP.Name = "LBL_Q_SUP"
        Me.LBL_Q_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Q_SUP.Size = New System.Drawing.Size(59, 14)
        Me.LBL_Q_SUP.TabIndex = 30
        Me.LBL_Q_SUP.Text = "Flow Rate:"
        '
        'LBL_EFF_SUP
        '
        Me.LBL_EFF_SUP.AutoSize = True
        Me.LBL_EFF_SUP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EFF_SUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EFF_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EFF_SUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EFF_SUP.Location = New System.Drawing.Point(24, 168)
        Me.LBL_EFF_SUP.Name = "LBL_EFF_SUP"
        Me.LBL_EFF_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EFF_SUP.Size = New System.Drawing.Size(81, 14)
        Me.LBL_EFF_SUP.TabIndex = 7
        Me.LBL_EFF_SUP.Text = "Pipe Efficiency:"
        '
        'LBL_COMP_SUP
        '
        Me.LBL_COMP_SUP.AutoSize = True
        Me.LBL_COMP_SUP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_COMP_SUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_COMP_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COMP_SUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_COMP_SUP.Location = New System.Drawing.Point(16, 16)
        Me.LBL_COMP_SUP.Name = "LBL_COMP_SUP"
        Me.LBL_COMP_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_COMP_SUP.Size = New System.Drawing.Size(76, 14)
        Me.LBL_COMP_SUP.TabIndex = 1
        Me.LBL_COMP_SUP.Text = "Components..."
        '
        'LBL_POUT_SUP
        '
        Me.LBL_POUT_SUP.AutoSize = True
        Me.LBL_POUT_SUP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_POUT_SUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_POUT_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_POUT_SUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_POUT_SUP.Location = New System.Drawing.Point(390, 192)
        Me.LBL_POUT_SUP.Name = "LBL_POUT_SUP"
        Me.LBL_POUT_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_POUT_SUP.Size = New System.Drawing.Size(85, 14)
        Me.LBL_POUT_SUP.TabIndex = 28
        Me.LBL_POUT_SUP.Text = "Outlet Pressure:"
        '
        'LBL_COND_SUP
        '
        Me.LBL_COND_SUP.AutoSize = True
        Me.LBL_COND_SUP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_COND_SUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_COND_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COND_SUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_COND_SUP.Location = New System.Drawing.Point(382, 16)
        Me.LBL_COND_SUP.Name = "LBL_COND_SUP"
        Me.LBL_COND_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_COND_SUP.Size = New System.Drawing.Size(93, 14)
        Me.LBL_COND_SUP.TabIndex = 12
        Me.LBL_COND_SUP.Text = "Flow Conditions..."
        '
        'LBL_T_SUP
        '
        Me.LBL_T_SUP.AutoSize = True
        Me.LBL_T_SUP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_T_SUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_T_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_T_SUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_T_SUP.Location = New System.Drawing.Point(390, 112)
        Me.LBL_T_SUP.Name = "LBL_T_SUP"
        Me.LBL_T_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_T_SUP.Size = New System.Drawing.Size(70, 14)
        Me.LBL_T_SUP.TabIndex = 22
        Me.LBL_T_SUP.Text = "Temperature:"
        '
        'LBL_Z
        '
        Me.LBL_Z.AutoSize = True
        Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z.Location = New System.Drawing.Point(390, 88)
        Me.LBL_Z.Name = "LBL_Z"
        Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
        Me.LBL_Z.TabIndex = 19
        Me.LBL_Z.Text = "Elevation:"
        '
        'LBL_PMAX_SUP
        '
        Me.LBL_PMAX_SUP.AutoSize = True
        Me.LBL_PMAX_SUP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PMAX_SUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PMAX_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PMAX_SUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PMAX_SUP.Location = New System.Drawing.Point(390, 64)
        Me.LBL_PMAX_SUP.Name = "LBL_PMAX_SUP"
        Me.LBL_PMAX_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PMAX_SUP.Size = New System.Drawing.Size(123, 14)
        Me.LBL_PMAX_SUP.TabIndex = 16
        Me.LBL_PMAX_SUP.Text = "Maximum Inlet Pressure:"
        '
        'LBL_EQ_SUP
        '
        Me.LBL_EQ_SUP.AutoSize = True
        Me.LBL_EQ_SUP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EQ_SUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EQ_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EQ_SUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EQ_SUP.Location = New System.Drawing.Point(24, 192)
        Me.LBL_EQ_SUP.Name = "LBL_EQ_SUP"
        Me.LBL_EQ_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EQ_SUP.Size = New System.Drawing.Size(101, 14)
        Me.LBL_EQ_SUP.TabIndex = 10
        Me.LBL_EQ_SUP.Text = "Pipe Flow Equation:"
        '
        'LBL_CALC_SUP
        '
        Me.LBL_CALC_SUP.AutoSize = True
        Me.LBL_CALC_SUP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC_SUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC_SUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC_SUP.Location = New System.Drawing.Point(382, 148)
        Me.LBL_CALC_SUP.Name = "LBL_CALC_SUP"
        Me.LBL_CALC_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC_SUP.Size = New System.Drawing.Size(102, 14)
        Me.LBL_CALC_SUP.TabIndex = 25
        Me.LBL_CALC_SUP.Text = "Calculated Values..."
        '
        'LBL_VEL_SUP
        '
        Me.LBL_VEL_SUP.AutoSize = True
        Me.LBL_VEL_SUP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VEL_SUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VEL_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VEL_SUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VEL_SUP.Location = New System.Drawing.Point(390, 240)
        Me.LBL_VEL_SUP.Name = "LBL_VEL_SUP"
        Me.LBL_VEL_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VEL_SUP.Size = New System.Drawing.Size(95, 14)
        Me.LBL_VEL_SUP.TabIndex = 32
        Me.LBL_VEL_SUP.Text = "Maximum Velocity:"
        '
        'LBL_PMIN_SUP
        '
        Me.LBL_PMIN_SUP.AutoSize = True
        Me.LBL_PMIN_SUP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PMIN_SUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PMIN_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PMIN_SUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PMIN_SUP.Location = New System.Drawing.Point(390, 40)
        Me.LBL_PMIN_SUP.Name = "LBL_PMIN_SUP"
        Me.LBL_PMIN_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PMIN_SUP.Size = New System.Drawing.Size(119, 14)
        Me.LBL_PMIN_SUP.TabIndex = 13
        Me.LBL_PMIN_SUP.Text = "Minimum Inlet Pressure:"
        '
        'UNITS_PMAX
        '
        Me.UNITS_PMAX.AutoSize = True
        Me.UNITS_PMAX.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_PMAX.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_PMAX.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_PMAX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_PMAX.Location = New System.Drawing.Point(624, 64)
        Me.UNITS_PMAX.Name = "UNITS_PMAX"
        Me.UNITS_PMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_PMAX.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_PMAX.TabIndex = 18
        Me.UNITS_PMAX.Text = "Units"
        '
        'LBL_PIN_SUP
        '
        Me.LBL_PIN_SUP.AutoSize = True
        Me.LBL_PIN_SUP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PIN_SUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PIN_SUP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PIN_SUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PIN_SUP.Location = New System.Drawing.Point(390, 168)
        Me.LBL_PIN_SUP.Name = "LBL_PIN_SUP"
        Me.LBL_PIN_SUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PIN_SUP.Size = New System.Drawing.Size(76, 14)
        Me.LBL_PIN_SUP.TabIndex = 26
        Me.LBL_PIN_SUP.Text = "Inlet Pressure:"
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._Line1_0, Me._Line1_2})
        Me.ShapeContainer3.Size = New System.Drawing.Size(733, 315)
        Me.ShapeContainer3.TabIndex = 0
        Me.ShapeContainer3.TabStop = False
        '
        '_Line1_0
        '
        Me._Line1_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line1_0.Enabled = False
        Me._Line1_0.Name = "_Line1_0"
        Me._Line1_0.X1 = 354
        Me._Line1_0.X2 = 354
        Me._Line1_0.Y1 = 3
        Me._Line1_0.Y2 = 251
        '
        '_Line1_2
        '
        Me._Line1_2.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line1_2.Enabled = False
        Me._Line1_2.Name = "_Line1_2"
        Me._Line1_2.X1 = 364
        Me._Line1_2.X2 = 714
        Me._Line1_2.Y1 = 127
        Me._Line1_2.Y2 = 127
        '
        'TB_REG
        '
        Me.TB_REG.Controls.Add(Me.FRM_REG)
        Me.TB_REG.Location = New System.Drawing.Point(4, 22)
        Me.TB_REG.Name = "TB_REG"
        Me.TB_REG.Size = New System.Drawing.Size(747, 339)
        Me.TB_REG.TabIndex = 2
        Me.TB_REG.Text = "Regulator"
        '
        'FRM_REG
        '
        Me.FRM_REG.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_REG.Controls.Add(Me.DAT_POUT_REG)
        Me.FRM_REG.Controls.Add(Me.DAT_PIN_REG)
        Me.FRM_REG.Controls.Add(Me.DAT_Q_REG)
        Me.FRM_REG.Controls.Add(Me.DAT_LST_REG)
        Me.FRM_REG.Controls.Add(Me.DAT_CGRATE)
        Me.FRM_REG.Controls.Add(Me.DAT_PSET_REG)
        Me.FRM_REG.Controls.Add(Me.CMD_SEL_REG)
        Me.FRM_REG.Controls.Add(Me.UNIT_LST_PUS2)
        Me.FRM_REG.Controls.Add(Me.DAT_VEL_REG)
        Me.FRM_REG.Controls.Add(Me.DAT_T_REG)
        Me.FRM_REG.Controls.Add(Me.DAT_SOUND_REG)
        Me.FRM_REG.Controls.Add(Me.DAT_CGCALC)
        Me.FRM_REG.Controls.Add(Me.DAT_CGRATIO)
        Me.FRM_REG.Controls.Add(Me.CMD_REG_INFO)
        Me.FRM_REG.Controls.Add(Me.DAT_MODE_REG)
        Me.FRM_REG.Controls.Add(Me.CMD_BACK3)
        Me.FRM_REG.Controls.Add(Me.CMD_NEXT3)
        Me.FRM_REG.Controls.Add(Me.LBL_POUT_REG)
        Me.FRM_REG.Controls.Add(Me.LBL_DATA_REG)
        Me.FRM_REG.Controls.Add(Me.LBL_CALC_REG)
        Me.FRM_REG.Controls.Add(Me.LBL_Q_REG)
        Me.FRM_REG.Controls.Add(Me.LBL_PIN_REG)
        Me.FRM_REG.Controls.Add(Me.LBL_CGRATE)
        Me.FRM_REG.Controls.Add(Me.LBL_PSET_REG)
        Me.FRM_REG.Controls.Add(Me.LBL_ST_REG)
        Me.FRM_REG.Controls.Add(Me.LBL_VEL_REG)
        Me.FRM_REG.Controls.Add(Me.LBL_T_REG)
        Me.FRM_REG.Controls.Add(Me.LBL_SOUND_REG)
        Me.FRM_REG.Controls.Add(Me.LBL_CGCALC)
        Me.FRM_REG.Controls.Add(Me.LBL_CGRATIO)
        Me.FRM_REG.Controls.Add(Me.LBL_MODE_REG)
        Me.FRM_REG.Controls.Add(Me.ShapeContainer4)
        Me.FRM_REG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_REG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_REG.Location = New System.Drawing.Point(8, 4)
        Me.FRM_REG.Name = "FRM_REG"
        Me.FRM_REG.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_REG.Size = New System.Drawing.Size(733, 328)
        Me.FRM_REG.TabIndex = 0
        Me.FRM_REG.TabStop = False
        '
        'DAT_POUT_REG
        '
        Me.DAT_POUT_REG.AcceptsReturn = True
        Me.DAT_POUT_REG.BackColor = System.Drawing.Color.Yellow
        Me.DAT_POUT_REG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_POUT_REG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_POUT_REG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_POUT_REG.Location = New System.Drawing.Point(524, 60)
        Me.DAT_POUT_REG.MaxLength = 0
        Me.DAT_POUT_REG.Multiline = True
        Me.DAT_POUT_REG.Name = "DAT_POUT_REG"
        Me.DAT_POUT_REG.ReadOnly = True
        Me.DAT_POUT_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_POUT_REG.Size = New System.Drawing.Size(185, 22)
        Me.DAT_POUT_REG.TabIndex = 19
        Me.DAT_POUT_REG.TabStop = False
        Me.TT.SetToolTip(Me.DAT_POUT_REG, "Calculated Value")
        '
        'DAT_PIN_REG
        '
        Me.DAT_PIN_REG.AcceptsReturn = True
        Me.DAT_PIN_REG.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PIN_REG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PIN_REG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PIN_REG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PIN_REG.Location = New System.Drawing.Point(524, 36)
        Me.DAT_PIN_REG.MaxLength = 0
        Me.DAT_PIN_REG.Multiline = True
        Me.DAT_PIN_REG.Name = "DAT_PIN_REG"
        Me.DAT_PIN_REG.ReadOnly = True
        Me.DAT_PIN_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PIN_REG.Size = New System.Drawing.Size(185, 22)
        Me.DAT_PIN_REG.TabIndex = 17
        Me.DAT_PIN_REG.TabStop = False
        Me.TT.SetToolTip(Me.DAT_PIN_REG, "Calculated Value")
        '
        'DAT_Q_REG
        '
        Me.DAT_Q_REG.AcceptsReturn = True
        Me.DAT_Q_REG.BackColor = System.Drawing.Color.Yellow
        Me.DAT_Q_REG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q_REG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q_REG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q_REG.Location = New System.Drawing.Point(524, 108)
        Me.DAT_Q_REG.MaxLength = 0
        Me.DAT_Q_REG.Multiline = True
        Me.DAT_Q_REG.Name = "DAT_Q_REG"
        Me.DAT_Q_REG.ReadOnly = True
        Me.DAT_Q_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q_REG.Size = New System.Drawing.Size(185, 22)
        Me.DAT_Q_REG.TabIndex = 23
        Me.DAT_Q_REG.TabStop = False
        Me.TT.SetToolTip(Me.DAT_Q_REG, "Calculated Value")
        '
        'DAT_LST_REG
        '
        Me.DAT_LST_REG.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_REG.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_REG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_REG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_REG.Location = New System.Drawing.Point(128, 36)
        Me.DAT_LST_REG.Name = "DAT_LST_REG"
        Me.DAT_LST_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_REG.Size = New System.Drawing.Size(174, 22)
        Me.DAT_LST_REG.TabIndex = 4
        Me.DAT_LST_REG.Text = "DAT_LST"
        Me.TT.SetToolTip(Me.DAT_LST_REG, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection " &
        "Screen")
        '
        'DAT_CGRATE
        '
        Me.DAT_CGRATE.AcceptsReturn = True
        Me.DAT_CGRATE.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CGRATE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CGRATE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CGRATE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CGRATE.Location = New System.Drawing.Point(176, 60)
        Me.DAT_CGRATE.MaxLength = 0
        Me.DAT_CGRATE.Multiline = True
        Me.DAT_CGRATE.Name = "DAT_CGRATE"
        Me.DAT_CGRATE.ReadOnly = True
        Me.DAT_CGRATE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CGRATE.Size = New System.Drawing.Size(125, 22)
        Me.DAT_CGRATE.TabIndex = 7
        Me.DAT_CGRATE.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CGRATE, "Calculated Value")
        '
        'DAT_PSET_REG
        '
        Me.DAT_PSET_REG.AcceptsReturn = True
        Me.DAT_PSET_REG.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PSET_REG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PSET_REG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PSET_REG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PSET_REG.Location = New System.Drawing.Point(128, 132)
        Me.DAT_PSET_REG.MaxLength = 0
        Me.DAT_PSET_REG.Multiline = True
        Me.DAT_PSET_REG.Name = "DAT_PSET_REG"
        Me.DAT_PSET_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PSET_REG.Size = New System.Drawing.Size(77, 22)
        Me.DAT_PSET_REG.TabIndex = 13
        Me.TT.SetToolTip(Me.DAT_PSET_REG, "Type A Value")
        '
        'CMD_SEL_REG
        '
        Me.CMD_SEL_REG.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_REG.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_REG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_REG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_REG.Location = New System.Drawing.Point(113, 36)
        Me.CMD_SEL_REG.Name = "CMD_SEL_REG"
        Me.CMD_SEL_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_REG.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_REG.TabIndex = 3
        Me.CMD_SEL_REG.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_REG, "Click To Display A Selection Screen")
        Me.CMD_SEL_REG.UseVisualStyleBackColor = False
        '
        'UNIT_LST_PUS2
        '
        Me.UNIT_LST_PUS2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS2.Location = New System.Drawing.Point(208, 132)
        Me.UNIT_LST_PUS2.Name = "UNIT_LST_PUS2"
        Me.UNIT_LST_PUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS2.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_PUS2.TabIndex = 14
        Me.TT.SetToolTip(Me.UNIT_LST_PUS2, "Dimensionsal Units - Select A Unit From The List")
        '
        'DAT_VEL_REG
        '
        Me.DAT_VEL_REG.AcceptsReturn = True
        Me.DAT_VEL_REG.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VEL_REG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VEL_REG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VEL_REG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VEL_REG.Location = New System.Drawing.Point(524, 156)
        Me.DAT_VEL_REG.MaxLength = 0
        Me.DAT_VEL_REG.Multiline = True
        Me.DAT_VEL_REG.Name = "DAT_VEL_REG"
        Me.DAT_VEL_REG.ReadOnly = True
        Me.DAT_VEL_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VEL_REG.Size = New System.Drawing.Size(185, 22)
        Me.DAT_VEL_REG.TabIndex = 27
        Me.DAT_VEL_REG.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VEL_REG, "Calculated Value")
        '
        'DAT_T_REG
        '
        Me.DAT_T_REG.AcceptsReturn = True
        Me.DAT_T_REG.BackColor = System.Drawing.Color.Yellow
        Me.DAT_T_REG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T_REG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T_REG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T_REG.Location = New System.Drawing.Point(524, 84)
        Me.DAT_T_REG.MaxLength = 0
        Me.DAT_T_REG.Multiline = True
        Me.DAT_T_REG.Name = "DAT_T_REG"
        Me.DAT_T_REG.ReadOnly = True
        Me.DAT_T_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T_REG.Size = New System.Drawing.Size(185, 22)
        Me.DAT_T_REG.TabIndex = 21
        Me.DAT_T_REG.TabStop = False
        Me.TT.SetToolTip(Me.DAT_T_REG, "Calculated Value")
        '
        'DAT_SOUND_REG
        '
        Me.DAT_SOUND_REG.AcceptsReturn = True
        Me.DAT_SOUND_REG.BackColor = System.Drawing.Color.Yellow
        Me.DAT_SOUND_REG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SOUND_REG.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SOUND_REG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SOUND_REG.Location = New System.Drawing.Point(524, 180)
        Me.DAT_SOUND_REG.MaxLength = 0
        Me.DAT_SOUND_REG.Multiline = True
        Me.DAT_SOUND_REG.Name = "DAT_SOUND_REG"
        Me.DAT_SOUND_REG.ReadOnly = True
        Me.DAT_SOUND_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SOUND_REG.Size = New System.Drawing.Size(185, 22)
        Me.DAT_SOUND_REG.TabIndex = 29
        Me.DAT_SOUND_REG.TabStop = False
        Me.TT.SetToolTip(Me.DAT_SOUND_REG, "Calculated Value")
        Me.DAT_SOUND_REG.Visible = False
        '
        'DAT_CGCALC
        '
        Me.DAT_CGCALC.AcceptsReturn = True
        Me.DAT_CGCALC.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CGCALC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CGCALC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CGCALC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CGCALC.Location = New System.Drawing.Point(176, 84)
        Me.DAT_CGCALC.MaxLength = 0
        Me.DAT_CGCALC.Multiline = True
        Me.DAT_CGCALC.Name = "DAT_CGCALC"
        Me.DAT_CGCALC.ReadOnly = True
        Me.DAT_CGCALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CGCALC.Size = New System.Drawing.Size(125, 22)
        Me.DAT_CGCALC.TabIndex = 9
        Me.DAT_CGCALC.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CGCALC, "Calculated Value")
        '
        'DAT_CGRATIO
        '
        Me.DAT_CGRATIO.AcceptsReturn = True
        Me.DAT_CGRATIO.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CGRATIO.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CGRATIO.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CGRATIO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CGRATIO.Location = New System.Drawing.Point(176, 108)
        Me.DAT_CGRATIO.MaxLength = 0
        Me.DAT_CGRATIO.Multiline = True
        Me.DAT_CGRATIO.Name = "DAT_CGRATIO"
        Me.DAT_CGRATIO.ReadOnly = True
        Me.DAT_CGRATIO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CGRATIO.Size = New System.Drawing.Size(125, 22)
        Me.DAT_CGRATIO.TabIndex = 11
        Me.DAT_CGRATIO.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CGRATIO, "Calculated Value")
        '
        'CMD_REG_INFO
        '
        Me.CMD_REG_INFO.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_REG_INFO.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_REG_INFO.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_REG_INFO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_REG_INFO.Location = New System.Drawing.Point(303, 36)
        Me.CMD_REG_INFO.Name = "CMD_REG_INFO"
        Me.CMD_REG_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_REG_INFO.Size = New System.Drawing.Size(13, 20)
        Me.CMD_REG_INFO.TabIndex = 5
        Me.CMD_REG_INFO.Text = "i"
        Me.TT.SetToolTip(Me.CMD_REG_INFO, "Click To Display The Device Data")
        Me.CMD_REG_INFO.UseVisualStyleBackColor = False
        '
        'DAT_MODE_REG
        '
        Me.DAT_MODE_REG.AcceptsReturn = True
        Me.DAT_MODE_REG.BackColor = System.Drawing.Color.Yellow
        Me.DAT_MODE_REG.Cursor = System.Windows.Forms.Cursors.IBeam
    End Sub

End Class
