Partial Class CalcRegRlf
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        DAT_MODE_REG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_MODE_REG.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_MODE_REG.Location = New System.Drawing.Point(472, 132)
        DAT_MODE_REG.MaxLength = 0
        DAT_MODE_REG.Multiline = True
        DAT_MODE_REG.Name = "DAT_MODE_REG"
        DAT_MODE_REG.ReadOnly = True
        DAT_MODE_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_MODE_REG.Size = New System.Drawing.Size(237, 22)
        DAT_MODE_REG.TabIndex = 25
        DAT_MODE_REG.TabStop = False
        TT.SetToolTip(Me.DAT_MODE_REG, "Calculated Value")
        CMD_BACK3.BackColor = System.Drawing.SystemColors.Control
        CMD_BACK3.Cursor = System.Windows.Forms.Cursors.Default
        CMD_BACK3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CMD_BACK3.ForeColor = System.Drawing.SystemColors.ControlText
        CMD_BACK3.Location = New System.Drawing.Point(16, 292)
        CMD_BACK3.Name = "CMD_BACK3"
        CMD_BACK3.RightToLeft = System.Windows.Forms.RightToLeft.No
        CMD_BACK3.Size = New System.Drawing.Size(57, 25)
        CMD_BACK3.TabIndex = 30
        CMD_BACK3.Text = "<Bac&k"
        TT.SetToolTip(Me.CMD_BACK3, "Click To Display The Previous Data Tab")
        CMD_BACK3.UseVisualStyleBackColor = False
        CMD_NEXT3.BackColor = System.Drawing.SystemColors.Control
        CMD_NEXT3.Cursor = System.Windows.Forms.Cursors.Default
        CMD_NEXT3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CMD_NEXT3.ForeColor = System.Drawing.SystemColors.ControlText
        CMD_NEXT3.Location = New System.Drawing.Point(652, 292)
        CMD_NEXT3.Name = "CMD_NEXT3"
        CMD_NEXT3.RightToLeft = System.Windows.Forms.RightToLeft.No
        CMD_NEXT3.Size = New System.Drawing.Size(57, 25)
        CMD_NEXT3.TabIndex = 31
        CMD_NEXT3.Text = "Ne&xt>"
        TT.SetToolTip(Me.CMD_NEXT3, "Click To Display The Next Data Tab")
        CMD_NEXT3.UseVisualStyleBackColor = False
        LBL_POUT_REG.AutoSize = True
        LBL_POUT_REG.BackColor = System.Drawing.Color.Transparent
        LBL_POUT_REG.Cursor = System.Windows.Forms.Cursors.Default
        LBL_POUT_REG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_POUT_REG.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_POUT_REG.Location = New System.Drawing.Point(390, 64)
        LBL_POUT_REG.Name = "LBL_POUT_REG"
        LBL_POUT_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_POUT_REG.Size = New System.Drawing.Size(85, 14)
        LBL_POUT_REG.TabIndex = 18
        LBL_POUT_REG.Text = "Outlet Pressure:"
        LBL_DATA_REG.AutoSize = True
        LBL_DATA_REG.BackColor = System.Drawing.Color.Transparent
        LBL_DATA_REG.Cursor = System.Windows.Forms.Cursors.Default
        LBL_DATA_REG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_DATA_REG.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_DATA_REG.Location = New System.Drawing.Point(16, 16)
        LBL_DATA_REG.Name = "LBL_DATA_REG"
        LBL_DATA_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_DATA_REG.Size = New System.Drawing.Size(87, 14)
        LBL_DATA_REG.TabIndex = 1
        LBL_DATA_REG.Text = "Regulator Data..."
        LBL_CALC_REG.AutoSize = True
        LBL_CALC_REG.BackColor = System.Drawing.Color.Transparent
        LBL_CALC_REG.Cursor = System.Windows.Forms.Cursors.Default
        LBL_CALC_REG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_CALC_REG.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_CALC_REG.Location = New System.Drawing.Point(382, 16)
        LBL_CALC_REG.Name = "LBL_CALC_REG"
        LBL_CALC_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_CALC_REG.Size = New System.Drawing.Size(102, 14)
        LBL_CALC_REG.TabIndex = 15
        LBL_CALC_REG.Text = "Calculated Values..."
        LBL_Q_REG.AutoSize = True
        LBL_Q_REG.BackColor = System.Drawing.Color.Transparent
        LBL_Q_REG.Cursor = System.Windows.Forms.Cursors.Default
        LBL_Q_REG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_Q_REG.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_Q_REG.Location = New System.Drawing.Point(390, 112)
        LBL_Q_REG.Name = "LBL_Q_REG"
        LBL_Q_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_Q_REG.Size = New System.Drawing.Size(59, 14)
        LBL_Q_REG.TabIndex = 22
        LBL_Q_REG.Text = "Flow Rate:"
        LBL_PIN_REG.AutoSize = True
        LBL_PIN_REG.BackColor = System.Drawing.Color.Transparent
        LBL_PIN_REG.Cursor = System.Windows.Forms.Cursors.Default
        LBL_PIN_REG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_PIN_REG.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_PIN_REG.Location = New System.Drawing.Point(390, 40)
        LBL_PIN_REG.Name = "LBL_PIN_REG"
        LBL_PIN_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_PIN_REG.Size = New System.Drawing.Size(76, 14)
        LBL_PIN_REG.TabIndex = 16
        LBL_PIN_REG.Text = "Inlet Pressure:"
        LBL_CGRATE.AutoSize = True
        LBL_CGRATE.BackColor = System.Drawing.Color.Transparent
        LBL_CGRATE.Cursor = System.Windows.Forms.Cursors.Default
        LBL_CGRATE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_CGRATE.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_CGRATE.Location = New System.Drawing.Point(24, 64)
        LBL_CGRATE.Name = "LBL_CGRATE"
        LBL_CGRATE.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_CGRATE.Size = New System.Drawing.Size(102, 14)
        LBL_CGRATE.TabIndex = 6
        LBL_CGRATE.Text = "Rated Valve Factor:"
        LBL_PSET_REG.AutoSize = True
        LBL_PSET_REG.BackColor = System.Drawing.Color.Transparent
        LBL_PSET_REG.Cursor = System.Windows.Forms.Cursors.Default
        LBL_PSET_REG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_PSET_REG.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_PSET_REG.Location = New System.Drawing.Point(24, 136)
        LBL_PSET_REG.Name = "LBL_PSET_REG"
        LBL_PSET_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_PSET_REG.Size = New System.Drawing.Size(73, 14)
        LBL_PSET_REG.TabIndex = 12
        LBL_PSET_REG.Text = "Set Pressure:"
        LBL_ST_REG.AutoSize = True
        LBL_ST_REG.BackColor = System.Drawing.Color.Transparent
        LBL_ST_REG.Cursor = System.Windows.Forms.Cursors.Default
        LBL_ST_REG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_ST_REG.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_ST_REG.Location = New System.Drawing.Point(24, 40)
        LBL_ST_REG.Name = "LBL_ST_REG"
        LBL_ST_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_ST_REG.Size = New System.Drawing.Size(57, 14)
        LBL_ST_REG.TabIndex = 2
        LBL_ST_REG.Text = "Size/Type:"
        LBL_VEL_REG.AutoSize = True
        LBL_VEL_REG.BackColor = System.Drawing.Color.Transparent
        LBL_VEL_REG.Cursor = System.Windows.Forms.Cursors.Default
        LBL_VEL_REG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_VEL_REG.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_VEL_REG.Location = New System.Drawing.Point(390, 160)
        LBL_VEL_REG.Name = "LBL_VEL_REG"
        LBL_VEL_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_VEL_REG.Size = New System.Drawing.Size(79, 14)
        LBL_VEL_REG.TabIndex = 26
        LBL_VEL_REG.Text = "Outlet Velocity:"
        LBL_T_REG.AutoSize = True
        LBL_T_REG.BackColor = System.Drawing.Color.Transparent
        LBL_T_REG.Cursor = System.Windows.Forms.Cursors.Default
        LBL_T_REG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_T_REG.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_T_REG.Location = New System.Drawing.Point(390, 88)
        LBL_T_REG.Name = "LBL_T_REG"
        LBL_T_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_T_REG.Size = New System.Drawing.Size(101, 14)
        LBL_T_REG.TabIndex = 20
        LBL_T_REG.Text = "Outlet Temperature:"
        LBL_SOUND_REG.AutoSize = True
        LBL_SOUND_REG.BackColor = System.Drawing.Color.Transparent
        LBL_SOUND_REG.Cursor = System.Windows.Forms.Cursors.Default
        LBL_SOUND_REG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_SOUND_REG.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_SOUND_REG.Location = New System.Drawing.Point(390, 184)
        LBL_SOUND_REG.Name = "LBL_SOUND_REG"
        LBL_SOUND_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_SOUND_REG.Size = New System.Drawing.Size(70, 14)
        LBL_SOUND_REG.TabIndex = 28
        LBL_SOUND_REG.Text = "Sound Level:"
        LBL_SOUND_REG.Visible = False
        LBL_CGCALC.AutoSize = True
        LBL_CGCALC.BackColor = System.Drawing.Color.Transparent
        LBL_CGCALC.Cursor = System.Windows.Forms.Cursors.Default
        LBL_CGCALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_CGCALC.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_CGCALC.Location = New System.Drawing.Point(24, 88)
        LBL_CGCALC.Name = "LBL_CGCALC"
        LBL_CGCALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_CGCALC.Size = New System.Drawing.Size(117, 14)
        LBL_CGCALC.TabIndex = 8
        LBL_CGCALC.Text = "Required Valve Factor:"
        LBL_CGRATIO.AutoSize = True
        LBL_CGRATIO.BackColor = System.Drawing.Color.Transparent
        LBL_CGRATIO.Cursor = System.Windows.Forms.Cursors.Default
        LBL_CGRATIO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_CGRATIO.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_CGRATIO.Location = New System.Drawing.Point(24, 112)
        LBL_CGRATIO.Name = "LBL_CGRATIO"
        LBL_CGRATIO.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_CGRATIO.Size = New System.Drawing.Size(68, 14)
        LBL_CGRATIO.TabIndex = 10
        LBL_CGRATIO.Text = "Factor Ratio:"
        LBL_MODE_REG.AutoSize = True
        LBL_MODE_REG.BackColor = System.Drawing.Color.Transparent
        LBL_MODE_REG.Cursor = System.Windows.Forms.Cursors.Default
        LBL_MODE_REG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_MODE_REG.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_MODE_REG.Location = New System.Drawing.Point(390, 136)
        LBL_MODE_REG.Name = "LBL_MODE_REG"
        LBL_MODE_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_MODE_REG.Size = New System.Drawing.Size(63, 14)
        LBL_MODE_REG.TabIndex = 24
        LBL_MODE_REG.Text = "Flow Mode:"
        ShapeContainer4.Location = New System.Drawing.Point(0, 13)
        ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        ShapeContainer4.Name = "ShapeContainer4"
        ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {_ln_3})
        ShapeContainer4.Size = New System.Drawing.Size(733, 315)
        ShapeContainer4.TabIndex = 0
        ShapeContainer4.TabStop = False
        _ln_3.BorderColor = System.Drawing.SystemColors.WindowText
        _ln_3.Enabled = False
        _ln_3.Name = "_ln_3"
        _ln_3.X1 = 354
        _ln_3.X2 = 354
        _ln_3.Y1 = 3
        _ln_3.Y2 = 251
        TB_INT.Controls.Add(FRM_INT)
        TB_INT.Location = New System.Drawing.Point(4, 22)
        TB_INT.Name = "TB_INT"
        TB_INT.Size = New System.Drawing.Size(747, 339)
        TB_INT.TabIndex = 3
        TB_INT.Text = "Intermediate Piping"
        FRM_INT.BackColor = System.Drawing.SystemColors.Control
        FRM_INT.Controls.Add(DAT_Q_INT)
        FRM_INT.Controls.Add(DAT_PIN_INT)
        FRM_INT.Controls.Add(DAT_POUT_INT)
        FRM_INT.Controls.Add(CMD_CLR_INT)
        FRM_INT.Controls.Add(CMD_INS_INT)
        FRM_INT.Controls.Add(CMD_DEL_INT)
        FRM_INT.Controls.Add(CMD_ADD_INT)
        FRM_INT.Controls.Add(COMP_INT)
        FRM_INT.Controls.Add(DAT_LST_EQ_INT)
        FRM_INT.Controls.Add(DAT_VEL_INT)
        FRM_INT.Controls.Add(DAT_EFF_INT)
        FRM_INT.Controls.Add(DAT_T_INT)
        FRM_INT.Controls.Add(CMD_BACK4)
        FRM_INT.Controls.Add(CMD_NEXT4)
        FRM_INT.Controls.Add(LBL_CALC_INT)
        FRM_INT.Controls.Add(LBL_Q_INT)
        FRM_INT.Controls.Add(LBL_PIN_INT)
        FRM_INT.Controls.Add(LBL_POUT_INT)
        FRM_INT.Controls.Add(LBL_COMP_INT)
        FRM_INT.Controls.Add(LBL_EQ_INT)
        FRM_INT.Controls.Add(LBL_VEL_INT)
        FRM_INT.Controls.Add(LBL_EFF_INT)
        FRM_INT.Controls.Add(LBL_T_INT)
        FRM_INT.Controls.Add(UNITS_EFF_INT)
        FRM_INT.Controls.Add(ShapeContainer5)
        FRM_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        FRM_INT.ForeColor = System.Drawing.SystemColors.ControlText
        FRM_INT.Location = New System.Drawing.Point(8, 4)
        FRM_INT.Name = "FRM_INT"
        FRM_INT.Padding = New System.Windows.Forms.Padding(0)
        FRM_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        FRM_INT.Size = New System.Drawing.Size(733, 328)
        FRM_INT.TabIndex = 0
        FRM_INT.TabStop = False
        DAT_Q_INT.AcceptsReturn = True
        DAT_Q_INT.BackColor = System.Drawing.Color.Yellow
        DAT_Q_INT.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_Q_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_Q_INT.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_Q_INT.Location = New System.Drawing.Point(524, 108)
        DAT_Q_INT.MaxLength = 0
        DAT_Q_INT.Multiline = True
        DAT_Q_INT.Name = "DAT_Q_INT"
        DAT_Q_INT.ReadOnly = True
        DAT_Q_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_Q_INT.Size = New System.Drawing.Size(185, 22)
        DAT_Q_INT.TabIndex = 20
        DAT_Q_INT.TabStop = False
        TT.SetToolTip(Me.DAT_Q_INT, "Calculated Value")
        DAT_PIN_INT.AcceptsReturn = True
        DAT_PIN_INT.BackColor = System.Drawing.Color.Yellow
        DAT_PIN_INT.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_PIN_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_PIN_INT.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_PIN_INT.Location = New System.Drawing.Point(524, 36)
        DAT_PIN_INT.MaxLength = 0
        DAT_PIN_INT.Multiline = True
        DAT_PIN_INT.Name = "DAT_PIN_INT"
        DAT_PIN_INT.ReadOnly = True
        DAT_PIN_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_PIN_INT.Size = New System.Drawing.Size(185, 22)
        DAT_PIN_INT.TabIndex = 14
        DAT_PIN_INT.TabStop = False
        TT.SetToolTip(Me.DAT_PIN_INT, "Calculated Value")
        DAT_POUT_INT.AcceptsReturn = True
        DAT_POUT_INT.BackColor = System.Drawing.Color.Yellow
        DAT_POUT_INT.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_POUT_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_POUT_INT.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_POUT_INT.Location = New System.Drawing.Point(524, 60)
        DAT_POUT_INT.MaxLength = 0
        DAT_POUT_INT.Multiline = True
        DAT_POUT_INT.Name = "DAT_POUT_INT"
        DAT_POUT_INT.ReadOnly = True
        DAT_POUT_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_POUT_INT.Size = New System.Drawing.Size(185, 22)
        DAT_POUT_INT.TabIndex = 16
        DAT_POUT_INT.TabStop = False
        TT.SetToolTip(Me.DAT_POUT_INT, "Calculated Value")
        CMD_CLR_INT.BackColor = System.Drawing.SystemColors.Control
        CMD_CLR_INT.Cursor = System.Windows.Forms.Cursors.Default
        CMD_CLR_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CMD_CLR_INT.ForeColor = System.Drawing.SystemColors.ControlText
        CMD_CLR_INT.Location = New System.Drawing.Point(167, 132)
        CMD_CLR_INT.Name = "CMD_CLR_INT"
        CMD_CLR_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        CMD_CLR_INT.Size = New System.Drawing.Size(139, 25)
        CMD_CLR_INT.TabIndex = 6
        CMD_CLR_INT.Text = "Clear"
        TT.SetToolTip(Me.CMD_CLR_INT, "Click To Clear The List")
        CMD_CLR_INT.UseVisualStyleBackColor = False
        CMD_INS_INT.BackColor = System.Drawing.SystemColors.Control
        CMD_INS_INT.Cursor = System.Windows.Forms.Cursors.Default
        CMD_INS_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CMD_INS_INT.ForeColor = System.Drawing.SystemColors.ControlText
        CMD_INS_INT.Location = New System.Drawing.Point(24, 132)
        CMD_INS_INT.Name = "CMD_INS_INT"
        CMD_INS_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        CMD_INS_INT.Size = New System.Drawing.Size(139, 25)
        CMD_INS_INT.TabIndex = 5
        CMD_INS_INT.Text = "Insert"
        TT.SetToolTip(Me.CMD_INS_INT, "Click To Insert An Item To The List")
        CMD_INS_INT.UseVisualStyleBackColor = False
        CMD_DEL_INT.BackColor = System.Drawing.SystemColors.Control
        CMD_DEL_INT.Cursor = System.Windows.Forms.Cursors.Default
        CMD_DEL_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CMD_DEL_INT.ForeColor = System.Drawing.SystemColors.ControlText
        CMD_DEL_INT.Location = New System.Drawing.Point(167, 104)
        CMD_DEL_INT.Name = "CMD_DEL_INT"
        CMD_DEL_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        CMD_DEL_INT.Size = New System.Drawing.Size(139, 25)
        CMD_DEL_INT.TabIndex = 4
        CMD_DEL_INT.Text = "Delete"
        TT.SetToolTip(Me.CMD_DEL_INT, "Click To Delete The Selected Item From The List")
        CMD_DEL_INT.UseVisualStyleBackColor = False
        CMD_ADD_INT.BackColor = System.Drawing.SystemColors.Control
        CMD_ADD_INT.Cursor = System.Windows.Forms.Cursors.Default
        CMD_ADD_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CMD_ADD_INT.ForeColor = System.Drawing.SystemColors.ControlText
        CMD_ADD_INT.Location = New System.Drawing.Point(24, 104)
        CMD_ADD_INT.Name = "CMD_ADD_INT"
        CMD_ADD_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        CMD_ADD_INT.Size = New System.Drawing.Size(139, 25)
        CMD_ADD_INT.TabIndex = 3
        CMD_ADD_INT.Text = "Add"
        TT.SetToolTip(Me.CMD_ADD_INT, "Click To Add An Item To The List")
        CMD_ADD_INT.UseVisualStyleBackColor = False
        COMP_INT.BackColor = System.Drawing.SystemColors.Window
        COMP_INT.Cursor = System.Windows.Forms.Cursors.Default
        COMP_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        COMP_INT.ForeColor = System.Drawing.SystemColors.WindowText
        COMP_INT.ItemHeight = 14
        COMP_INT.Location = New System.Drawing.Point(24, 36)
        COMP_INT.Name = "COMP_INT"
        COMP_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        COMP_INT.Size = New System.Drawing.Size(281, 60)
        COMP_INT.TabIndex = 2
        TT.SetToolTip(Me.COMP_INT, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        DAT_LST_EQ_INT.BackColor = System.Drawing.SystemColors.Window
        DAT_LST_EQ_INT.Cursor = System.Windows.Forms.Cursors.Default
        DAT_LST_EQ_INT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        DAT_LST_EQ_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_LST_EQ_INT.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_LST_EQ_INT.Location = New System.Drawing.Point(140, 188)
        DAT_LST_EQ_INT.Name = "DAT_LST_EQ_INT"
        DAT_LST_EQ_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_LST_EQ_INT.Size = New System.Drawing.Size(165, 22)
        DAT_LST_EQ_INT.TabIndex = 11
        TT.SetToolTip(Me.DAT_LST_EQ_INT, "Select An Item From The List")
        DAT_VEL_INT.AcceptsReturn = True
        DAT_VEL_INT.BackColor = System.Drawing.Color.Yellow
        DAT_VEL_INT.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_VEL_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_VEL_INT.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_VEL_INT.Location = New System.Drawing.Point(524, 132)
        DAT_VEL_INT.MaxLength = 0
        DAT_VEL_INT.Multiline = True
        DAT_VEL_INT.Name = "DAT_VEL_INT"
        DAT_VEL_INT.ReadOnly = True
        DAT_VEL_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_VEL_INT.Size = New System.Drawing.Size(185, 22)
        DAT_VEL_INT.TabIndex = 22
        DAT_VEL_INT.TabStop = False
        TT.SetToolTip(Me.DAT_VEL_INT, "Calculated Value")
        DAT_EFF_INT.AcceptsReturn = True
        DAT_EFF_INT.BackColor = System.Drawing.SystemColors.Window
        DAT_EFF_INT.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_EFF_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_EFF_INT.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_EFF_INT.Location = New System.Drawing.Point(140, 164)
        DAT_EFF_INT.MaxLength = 0
        DAT_EFF_INT.Multiline = True
        DAT_EFF_INT.Name = "DAT_EFF_INT"
        DAT_EFF_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_EFF_INT.Size = New System.Drawing.Size(73, 22)
        DAT_EFF_INT.TabIndex = 8
        TT.SetToolTip(Me.DAT_EFF_INT, "Type A Value")
        DAT_T_INT.AcceptsReturn = True
        DAT_T_INT.BackColor = System.Drawing.Color.Yellow
        DAT_T_INT.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_T_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_T_INT.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_T_INT.Location = New System.Drawing.Point(524, 84)
        DAT_T_INT.MaxLength = 0
        DAT_T_INT.Multiline = True
        DAT_T_INT.Name = "DAT_T_INT"
        DAT_T_INT.ReadOnly = True
        DAT_T_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_T_INT.Size = New System.Drawing.Size(185, 22)
        DAT_T_INT.TabIndex = 18
        DAT_T_INT.TabStop = False
        TT.SetToolTip(Me.DAT_T_INT, "Calculated Value")
        CMD_BACK4.BackColor = System.Drawing.SystemColors.Control
        CMD_BACK4.Cursor = System.Windows.Forms.Cursors.Default
        CMD_BACK4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CMD_BACK4.ForeColor = System.Drawing.SystemColors.ControlText
        CMD_BACK4.Location = New System.Drawing.Point(16, 292)
        CMD_BACK4.Name = "CMD_BACK4"
        CMD_BACK4.RightToLeft = System.Windows.Forms.RightToLeft.No
        CMD_BACK4.Size = New System.Drawing.Size(57, 25)
        CMD_BACK4.TabIndex = 23
        CMD_BACK4.Text = "<Bac&k"
        TT.SetToolTip(Me.CMD_BACK4, "Click To Display The Previous Data Tab")
        CMD_BACK4.UseVisualStyleBackColor = False
        CMD_NEXT4.BackColor = System.Drawing.SystemColors.Control
        CMD_NEXT4.Cursor = System.Windows.Forms.Cursors.Default
        CMD_NEXT4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CMD_NEXT4.ForeColor = System.Drawing.SystemColors.ControlText
        CMD_NEXT4.Location = New System.Drawing.Point(652, 292)
        CMD_NEXT4.Name = "CMD_NEXT4"
        CMD_NEXT4.RightToLeft = System.Windows.Forms.RightToLeft.No
        CMD_NEXT4.Size = New System.Drawing.Size(57, 25)
        CMD_NEXT4.TabIndex = 24
        CMD_NEXT4.Text = "Ne&xt>"
        TT.SetToolTip(Me.CMD_NEXT4, "Click To Display The Next Data Tab")
        CMD_NEXT4.UseVisualStyleBackColor = False
        LBL_CALC_INT.AutoSize = True
        LBL_CALC_INT.BackColor = System.Drawing.Color.Transparent
        LBL_CALC_INT.Cursor = System.Windows.Forms.Cursors.Default
        LBL_CALC_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_CALC_INT.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_CALC_INT.Location = New System.Drawing.Point(382, 16)
        LBL_CALC_INT.Name = "LBL_CALC_INT"
        LBL_CALC_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_CALC_INT.Size = New System.Drawing.Size(102, 14)
        LBL_CALC_INT.TabIndex = 12
        LBL_CALC_INT.Text = "Calculated Values..."
        LBL_Q_INT.AutoSize = True
        LBL_Q_INT.BackColor = System.Drawing.Color.Transparent
        LBL_Q_INT.Cursor = System.Windows.Forms.Cursors.Default
        LBL_Q_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_Q_INT.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_Q_INT.Location = New System.Drawing.Point(390, 112)
        LBL_Q_INT.Name = "LBL_Q_INT"
        LBL_Q_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_Q_INT.Size = New System.Drawing.Size(59, 14)
        LBL_Q_INT.TabIndex = 19
        LBL_Q_INT.Text = "Flow Rate:"
        LBL_PIN_INT.AutoSize = True
        LBL_PIN_INT.BackColor = System.Drawing.Color.Transparent
        LBL_PIN_INT.Cursor = System.Windows.Forms.Cursors.Default
        LBL_PIN_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_PIN_INT.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_PIN_INT.Location = New System.Drawing.Point(390, 40)
        LBL_PIN_INT.Name = "LBL_PIN_INT"
        LBL_PIN_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_PIN_INT.Size = New System.Drawing.Size(76, 14)
        LBL_PIN_INT.TabIndex = 13
        LBL_PIN_INT.Text = "Inlet Pressure:"
        LBL_POUT_INT.AutoSize = True
        LBL_POUT_INT.BackColor = System.Drawing.Color.Transparent
        LBL_POUT_INT.Cursor = System.Windows.Forms.Cursors.Default
        LBL_POUT_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_POUT_INT.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_POUT_INT.Location = New System.Drawing.Point(390, 64)
        LBL_POUT_INT.Name = "LBL_POUT_INT"
        LBL_POUT_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_POUT_INT.Size = New System.Drawing.Size(85, 14)
        LBL_POUT_INT.TabIndex = 15
        LBL_POUT_INT.Text = "Outlet Pressure:"
        LBL_COMP_INT.AutoSize = True
        LBL_COMP_INT.BackColor = System.Drawing.Color.Transparent
        LBL_COMP_INT.Cursor = System.Windows.Forms.Cursors.Default
        LBL_COMP_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_COMP_INT.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_COMP_INT.Location = New System.Drawing.Point(16, 16)
        LBL_COMP_INT.Name = "LBL_COMP_INT"
        LBL_COMP_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_COMP_INT.Size = New System.Drawing.Size(76, 14)
        LBL_COMP_INT.TabIndex = 1
        LBL_COMP_INT.Text = "Components..."
        LBL_EQ_INT.AutoSize = True
        LBL_EQ_INT.BackColor = System.Drawing.Color.Transparent
        LBL_EQ_INT.Cursor = System.Windows.Forms.Cursors.Default
        LBL_EQ_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_EQ_INT.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_EQ_INT.Location = New System.Drawing.Point(24, 192)
        LBL_EQ_INT.Name = "LBL_EQ_INT"
        LBL_EQ_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_EQ_INT.Size = New System.Drawing.Size(101, 14)
        LBL_EQ_INT.TabIndex = 10
        LBL_EQ_INT.Text = "Pipe Flow Equation:"
        LBL_VEL_INT.AutoSize = True
        LBL_VEL_INT.BackColor = System.Drawing.Color.Transparent
        LBL_VEL_INT.Cursor = System.Windows.Forms.Cursors.Default
        LBL_VEL_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_VEL_INT.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_VEL_INT.Location = New System.Drawing.Point(390, 136)
        LBL_VEL_INT.Name = "LBL_VEL_INT"
        LBL_VEL_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_VEL_INT.Size = New System.Drawing.Size(95, 14)
        LBL_VEL_INT.TabIndex = 21
        LBL_VEL_INT.Text = "Maximum Velocity:"
        LBL_EFF_INT.AutoSize = True
        LBL_EFF_INT.BackColor = System.Drawing.Color.Transparent
        LBL_EFF_INT.Cursor = System.Windows.Forms.Cursors.Default
        LBL_EFF_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_EFF_INT.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_EFF_INT.Location = New System.Drawing.Point(24, 168)
        LBL_EFF_INT.Name = "LBL_EFF_INT"
        LBL_EFF_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_EFF_INT.Size = New System.Drawing.Size(81, 14)
        LBL_EFF_INT.TabIndex = 7
        LBL_EFF_INT.Text = "Pipe Efficiency:"
        LBL_T_INT.AutoSize = True
        LBL_T_INT.BackColor = System.Drawing.Color.Transparent
        LBL_T_INT.Cursor = System.Windows.Forms.Cursors.Default
        LBL_T_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_T_INT.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_T_INT.Location = New System.Drawing.Point(390, 88)
        LBL_T_INT.Name = "LBL_T_INT"
        LBL_T_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_T_INT.Size = New System.Drawing.Size(111, 14)
        LBL_T_INT.TabIndex = 17
        LBL_T_INT.Text = "Flowing Temperature:"
        UNITS_EFF_INT.AutoSize = True
        UNITS_EFF_INT.BackColor = System.Drawing.Color.Transparent
        UNITS_EFF_INT.Cursor = System.Windows.Forms.Cursors.Default
        UNITS_EFF_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UNITS_EFF_INT.ForeColor = System.Drawing.SystemColors.ControlText
        UNITS_EFF_INT.Location = New System.Drawing.Point(220, 168)
        UNITS_EFF_INT.Name = "UNITS_EFF_INT"
        UNITS_EFF_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        UNITS_EFF_INT.Size = New System.Drawing.Size(31, 14)
        UNITS_EFF_INT.TabIndex = 9
        UNITS_EFF_INT.Text = "Units"
        ShapeContainer5.Location = New System.Drawing.Point(0, 13)
        ShapeContainer5.Margin = New System.Windows.Forms.Padding(0)
        ShapeContainer5.Name = "ShapeContainer5"
        ShapeContainer5.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {_Line1_1})
        ShapeContainer5.Size = New System.Drawing.Size(733, 315)
        ShapeContainer5.TabIndex = 0
        ShapeContainer5.TabStop = False
        _Line1_1.BorderColor = System.Drawing.SystemColors.WindowText
        _Line1_1.Enabled = False
        _Line1_1.Name = "_Line1_1"
        _Line1_1.X1 = 354
        _Line1_1.X2 = 354
        _Line1_1.Y1 = 3
        _Line1_1.Y2 = 251
        TB_RLF.Controls.Add(FRM_RLF)
        TB_RLF.Location = New System.Drawing.Point(4, 22)
        TB_RLF.Name = "TB_RLF"
        TB_RLF.Size = New System.Drawing.Size(747, 339)
        TB_RLF.TabIndex = 4
        TB_RLF.Text = "Relief Valve"
        FRM_RLF.BackColor = System.Drawing.SystemColors.Control
        FRM_RLF.Controls.Add(DAT_LST_NV)
        FRM_RLF.Controls.Add(DAT_POUT_RLF)
        FRM_RLF.Controls.Add(DAT_LST_RLF)
        FRM_RLF.Controls.Add(DAT_Q_RLF)
        FRM_RLF.Controls.Add(DAT_PIN_RLF)
        FRM_RLF.Controls.Add(DAT_PSET_RLF)
        FRM_RLF.Controls.Add(DAT_STATUS)
        FRM_RLF.Controls.Add(DAT_CG_RLF)
        FRM_RLF.Controls.Add(UNIT_LST_AUS)
        FRM_RLF.Controls.Add(DAT_BUILDUP)
        FRM_RLF.Controls.Add(CMD_SEL_RLF)
        FRM_RLF.Controls.Add(UNIT_LST_PUS3)
        FRM_RLF.Controls.Add(DAT_VEL_RLF)
        FRM_RLF.Controls.Add(DAT_T_RLF)
        FRM_RLF.Controls.Add(DAT_SOUND_RLF)
        FRM_RLF.Controls.Add(CMD_RLF_INFO)
        FRM_RLF.Controls.Add(CMD_BACK5)
        FRM_RLF.Controls.Add(CMD_NEXT5)
        FRM_RLF.Controls.Add(LBL_POUT_RLF)
        FRM_RLF.Controls.Add(LBL_PIN_RLF)
        FRM_RLF.Controls.Add(LBL_Q_RLF)
        FRM_RLF.Controls.Add(LBL_CALC_RLF)
        FRM_RLF.Controls.Add(LBL_DATA_RLF)
        FRM_RLF.Controls.Add(LBL_PSET_RLF)
        FRM_RLF.Controls.Add(LBL_STATUS)
        FRM_RLF.Controls.Add(LBL_CG_RLF)
        FRM_RLF.Controls.Add(LBL_NV)
        FRM_RLF.Controls.Add(UNITS_BUILDUP)
        FRM_RLF.Controls.Add(LBL_BUILDUP)
        FRM_RLF.Controls.Add(LBL_ST_RLF)
        FRM_RLF.Controls.Add(LBL_VEL_RLF)
        FRM_RLF.Controls.Add(LBL_T_RLF)
        FRM_RLF.Controls.Add(LBL_SOUND_RLF)
        FRM_RLF.Controls.Add(ShapeContainer6)
        FRM_RLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        FRM_RLF.ForeColor = System.Drawing.SystemColors.ControlText
        FRM_RLF.Location = New System.Drawing.Point(8, 4)
        FRM_RLF.Name = "FRM_RLF"
        FRM_RLF.Padding = New System.Windows.Forms.Padding(0)
        FRM_RLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        FRM_RLF.Size = New System.Drawing.Size(733, 328)
        FRM_RLF.TabIndex = 0
        FRM_RLF.TabStop = False
        DAT_LST_NV.BackColor = System.Drawing.SystemColors.Window
        DAT_LST_NV.Cursor = System.Windows.Forms.Cursors.Default
        DAT_LST_NV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        DAT_LST_NV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_LST_NV.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_LST_NV.Location = New System.Drawing.Point(140, 132)
        DAT_LST_NV.Name = "DAT_LST_NV"
        DAT_LST_NV.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_LST_NV.Size = New System.Drawing.Size(81, 22)
        DAT_LST_NV.TabIndex = 16
        TT.SetToolTip(Me.DAT_LST_NV, "Select A Number From The List")
        DAT_POUT_RLF.AcceptsReturn = True
        DAT_POUT_RLF.BackColor = System.Drawing.Color.Yellow
        DAT_POUT_RLF.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_POUT_RLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_POUT_RLF.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_POUT_RLF.Location = New System.Drawing.Point(524, 60)
        DAT_POUT_RLF.MaxLength = 0
        DAT_POUT_RLF.Multiline = True
        DAT_POUT_RLF.Name = "DAT_POUT_RLF"
        DAT_POUT_RLF.ReadOnly = True
        DAT_POUT_RLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_POUT_RLF.Size = New System.Drawing.Size(185, 22)
        DAT_POUT_RLF.TabIndex = 21
        DAT_POUT_RLF.TabStop = False
        TT.SetToolTip(Me.DAT_POUT_RLF, "Calculated Value")
        DAT_LST_RLF.BackColor = System.Drawing.SystemColors.Window
        DAT_LST_RLF.Cursor = System.Windows.Forms.Cursors.Default
        DAT_LST_RLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_LST_RLF.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_LST_RLF.Location = New System.Drawing.Point(140, 36)
        DAT_LST_RLF.Name = "DAT_LST_RLF"
        DAT_LST_RLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_LST_RLF.Size = New System.Drawing.Size(174, 22)
        DAT_LST_RLF.TabIndex = 4
        DAT_LST_RLF.Text = "DAT_LST"
        TT.SetToolTip(Me.DAT_LST_RLF, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection S" &
        "creen")
        DAT_Q_RLF.AcceptsReturn = True
        DAT_Q_RLF.BackColor = System.Drawing.Color.Yellow
        DAT_Q_RLF.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_Q_RLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_Q_RLF.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_Q_RLF.Location = New System.Drawing.Point(524, 108)
        DAT_Q_RLF.MaxLength = 0
        DAT_Q_RLF.Multiline = True
        DAT_Q_RLF.Name = "DAT_Q_RLF"
        DAT_Q_RLF.ReadOnly = True
        DAT_Q_RLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_Q_RLF.Size = New System.Drawing.Size(185, 22)
        DAT_Q_RLF.TabIndex = 25
        DAT_Q_RLF.TabStop = False
        TT.SetToolTip(Me.DAT_Q_RLF, "Calculated Value")
        DAT_PIN_RLF.AcceptsReturn = True
        DAT_PIN_RLF.BackColor = System.Drawing.Color.Yellow
        DAT_PIN_RLF.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_PIN_RLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_PIN_RLF.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_PIN_RLF.Location = New System.Drawing.Point(524, 36)
        DAT_PIN_RLF.MaxLength = 0
        DAT_PIN_RLF.Multiline = True
        DAT_PIN_RLF.Name = "DAT_PIN_RLF"
        DAT_PIN_RLF.ReadOnly = True
        DAT_PIN_RLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_PIN_RLF.Size = New System.Drawing.Size(185, 22)
        DAT_PIN_RLF.TabIndex = 19
        DAT_PIN_RLF.TabStop = False
        TT.SetToolTip(Me.DAT_PIN_RLF, "Calculated Value")
        DAT_PSET_RLF.AcceptsReturn = True
        DAT_PSET_RLF.BackColor = System.Drawing.SystemColors.Window
        DAT_PSET_RLF.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_PSET_RLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_PSET_RLF.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_PSET_RLF.Location = New System.Drawing.Point(140, 84)
        DAT_PSET_RLF.MaxLength = 0
        DAT_PSET_RLF.Multiline = True
        DAT_PSET_RLF.Name = "DAT_PSET_RLF"
        DAT_PSET_RLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_PSET_RLF.Size = New System.Drawing.Size(81, 22)
        DAT_PSET_RLF.TabIndex = 10
        TT.SetToolTip(Me.DAT_PSET_RLF, "Type A Value")
        DAT_STATUS.AcceptsReturn = True
        DAT_STATUS.BackColor = System.Drawing.Color.Yellow
        DAT_STATUS.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_STATUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_STATUS.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_STATUS.Location = New System.Drawing.Point(24, 216)
        DAT_STATUS.MaxLength = 0
        DAT_STATUS.Multiline = True
        DAT_STATUS.Name = "DAT_STATUS"
        DAT_STATUS.ReadOnly = True
        DAT_STATUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_STATUS.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        DAT_STATUS.Size = New System.Drawing.Size(693, 45)
        DAT_STATUS.TabIndex = 31
        DAT_STATUS.TabStop = False
        TT.SetToolTip(Me.DAT_STATUS, "Calculation Details")
        DAT_CG_RLF.AcceptsReturn = True
        DAT_CG_RLF.BackColor = System.Drawing.Color.Yellow
        DAT_CG_RLF.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_CG_RLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_CG_RLF.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_CG_RLF.Location = New System.Drawing.Point(140, 60)
        DAT_CG_RLF.MaxLength = 0
        DAT_CG_RLF.Multiline = True
        DAT_CG_RLF.Name = "DAT_CG_RLF"
        DAT_CG_RLF.ReadOnly = True
        DAT_CG_RLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_CG_RLF.Size = New System.Drawing.Size(81, 22)
        DAT_CG_RLF.TabIndex = 7
        DAT_CG_RLF.TabStop = False
        TT.SetToolTip(Me.DAT_CG_RLF, "Calculated Value")
        UNIT_LST_AUS.BackColor = System.Drawing.SystemColors.Window
        UNIT_LST_AUS.Cursor = System.Windows.Forms.Cursors.Default
        UNIT_LST_AUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        UNIT_LST_AUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UNIT_LST_AUS.ForeColor = System.Drawing.SystemColors.WindowText
        UNIT_LST_AUS.Location = New System.Drawing.Point(224, 60)
        UNIT_LST_AUS.Name = "UNIT_LST_AUS"
        UNIT_LST_AUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        UNIT_LST_AUS.Size = New System.Drawing.Size(89, 22)
        UNIT_LST_AUS.TabIndex = 8
        TT.SetToolTip(Me.UNIT_LST_AUS, "Dimensionsal Units - Select A Unit From The List")
        DAT_BUILDUP.AcceptsReturn = True
        DAT_BUILDUP.BackColor = System.Drawing.SystemColors.Window
        DAT_BUILDUP.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_BUILDUP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_BUILDUP.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_BUILDUP.Location = New System.Drawing.Point(140, 108)
        DAT_BUILDUP.MaxLength = 0
        DAT_BUILDUP.Multiline = True
        DAT_BUILDUP.Name = "DAT_BUILDUP"
        DAT_BUILDUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_BUILDUP.Size = New System.Drawing.Size(81, 22)
        DAT_BUILDUP.TabIndex = 13
        TT.SetToolTip(Me.DAT_BUILDUP, "Type A Value Above The Set Pressure")
        CMD_SEL_RLF.BackColor = System.Drawing.SystemColors.Control
        CMD_SEL_RLF.Cursor = System.Windows.Forms.Cursors.Default
        CMD_SEL_RLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CMD_SEL_RLF.ForeColor = System.Drawing.SystemColors.ControlText
        CMD_SEL_RLF.Location = New System.Drawing.Point(125, 36)
        CMD_SEL_RLF.Name = "CMD_SEL_RLF"
        CMD_SEL_RLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        CMD_SEL_RLF.Size = New System.Drawing.Size(13, 20)
        CMD_SEL_RLF.TabIndex = 3
        CMD_SEL_RLF.Text = "?"
        TT.SetToolTip(Me.CMD_SEL_RLF, "Click To Display A Selection Screen")
        CMD_SEL_RLF.UseVisualStyleBackColor = False
        UNIT_LST_PUS3.BackColor = System.Drawing.SystemColors.Window
        UNIT_LST_PUS3.Cursor = System.Windows.Forms.Cursors.Default
        UNIT_LST_PUS3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        UNIT_LST_PUS3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UNIT_LST_PUS3.ForeColor = System.Drawing.SystemColors.WindowText
        UNIT_LST_PUS3.Location = New System.Drawing.Point(224, 84)
        UNIT_LST_PUS3.Name = "UNIT_LST_PUS3"
        UNIT_LST_PUS3.RightToLeft = System.Windows.Forms.RightToLeft.No
        UNIT_LST_PUS3.Size = New System.Drawing.Size(89, 22)
        UNIT_LST_PUS3.TabIndex = 11
        TT.SetToolTip(Me.UNIT_LST_PUS3, "Dimensionsal Units - Select A Unit From The List")
        DAT_VEL_RLF.AcceptsReturn = True
        DAT_VEL_RLF.BackColor = System.Drawing.Color.Yellow
        DAT_VEL_RLF.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_VEL_RLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_VEL_RLF.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_VEL_RLF.Location = New System.Drawing.Point(524, 132)
        DAT_VEL_RLF.MaxLength = 0
        DAT_VEL_RLF.Multiline = True
        DAT_VEL_RLF.Name = "DAT_VEL_RLF"
        DAT_VEL_RLF.ReadOnly = True
        DAT_VEL_RLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_VEL_RLF.Size = New System.Drawing.Size(185, 22)
        DAT_VEL_RLF.TabIndex = 27
        DAT_VEL_RLF.TabStop = False
        TT.SetToolTip(Me.DAT_VEL_RLF, "Calculated Value")
        DAT_T_RLF.AcceptsReturn = True
        DAT_T_RLF.BackColor = System.Drawing.Color.Yellow
        DAT_T_RLF.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_T_RLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_T_RLF.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_T_RLF.Location = New System.Drawing.Point(524, 84)
        DAT_T_RLF.MaxLength = 0
        DAT_T_RLF.Multiline = True
        DAT_T_RLF.Name = "DAT_T_RLF"
        DAT_T_RLF.ReadOnly = True
        DAT_T_RLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_T_RLF.Size = New System.Drawing.Size(185, 22)
        DAT_T_RLF.TabIndex = 23
        DAT_T_RLF.TabStop = False
        TT.SetToolTip(Me.DAT_T_RLF, "Calculated Value")
        DAT_SOUND_RLF.AcceptsReturn = True
        DAT_SOUND_RLF.BackColor = System.Drawing.Color.Yellow
        DAT_SOUND_RLF.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_SOUND_RLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_SOUND_RLF.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_SOUND_RLF.Location = New System.Drawing.Point(524, 156)
        DAT_SOUND_RLF.MaxLength = 0
        DAT_SOUND_RLF.Multiline = True
        DAT_SOUND_RLF.Name = "DAT_SOUND_RLF"
        DAT_SOUND_RLF.ReadOnly = True
        DAT_SOUND_RLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_SOUND_RLF.Size = New System.Drawing.Size(185, 22)
        DAT_SOUND_RLF.TabIndex = 29
        DAT_SOUND_RLF.TabStop = False
        TT.SetToolTip(Me.DAT_SOUND_RLF, "Calculated Value")
        DAT_SOUND_RLF.Visible = False
    End Sub
#End Region
End Class
