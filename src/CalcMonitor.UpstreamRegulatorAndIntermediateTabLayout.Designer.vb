Partial Class CalcMonitor
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        DAT_POUT_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_POUT_UP.Size = New System.Drawing.Size(169, 22)
        DAT_POUT_UP.TabIndex = 25
        DAT_POUT_UP.TabStop = False
        TT.SetToolTip(DAT_POUT_UP, "Calculated Value")
        CMD_SEL_UP.BackColor = System.Drawing.SystemColors.Control
        CMD_SEL_UP.Cursor = System.Windows.Forms.Cursors.Default
        CMD_SEL_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CMD_SEL_UP.ForeColor = System.Drawing.SystemColors.ControlText
        CMD_SEL_UP.Location = New System.Drawing.Point(149, 36)
        CMD_SEL_UP.Name = "CMD_SEL_UP"
        CMD_SEL_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        CMD_SEL_UP.Size = New System.Drawing.Size(13, 20)
        CMD_SEL_UP.TabIndex = 3
        CMD_SEL_UP.Text = "?"
        TT.SetToolTip(CMD_SEL_UP, "Click To Display A Selection Screen")
        CMD_SEL_UP.UseVisualStyleBackColor = False
        DAT_PMON_UP.AcceptsReturn = True
        DAT_PMON_UP.BackColor = System.Drawing.SystemColors.Window
        DAT_PMON_UP.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_PMON_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_PMON_UP.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_PMON_UP.Location = New System.Drawing.Point(540, 60)
        DAT_PMON_UP.MaxLength = 0
        DAT_PMON_UP.Multiline = True
        DAT_PMON_UP.Name = "DAT_PMON_UP"
        DAT_PMON_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_PMON_UP.Size = New System.Drawing.Size(77, 22)
        DAT_PMON_UP.TabIndex = 19
        TT.SetToolTip(DAT_PMON_UP, "Type A Value")
        UNIT_LST_PUS4.BackColor = System.Drawing.SystemColors.Window
        UNIT_LST_PUS4.Cursor = System.Windows.Forms.Cursors.Default
        UNIT_LST_PUS4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        UNIT_LST_PUS4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UNIT_LST_PUS4.ForeColor = System.Drawing.SystemColors.WindowText
        UNIT_LST_PUS4.Location = New System.Drawing.Point(620, 60)
        UNIT_LST_PUS4.Name = "UNIT_LST_PUS4"
        UNIT_LST_PUS4.RightToLeft = System.Windows.Forms.RightToLeft.No
        UNIT_LST_PUS4.Size = New System.Drawing.Size(89, 22)
        UNIT_LST_PUS4.Sorted = True
        UNIT_LST_PUS4.TabIndex = 20
        TT.SetToolTip(UNIT_LST_PUS4, "Dimensional Units - Select A Unit From The List")
        DAT_MODE_UP.AcceptsReturn = True
        DAT_MODE_UP.BackColor = System.Drawing.Color.Yellow
        DAT_MODE_UP.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_MODE_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_MODE_UP.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_MODE_UP.Location = New System.Drawing.Point(464, 220)
        DAT_MODE_UP.MaxLength = 0
        DAT_MODE_UP.Multiline = True
        DAT_MODE_UP.Name = "DAT_MODE_UP"
        DAT_MODE_UP.ReadOnly = True
        DAT_MODE_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_MODE_UP.Size = New System.Drawing.Size(245, 22)
        DAT_MODE_UP.TabIndex = 33
        DAT_MODE_UP.TabStop = False
        TT.SetToolTip(DAT_MODE_UP, "Calculated Value")
        DAT_VEL_UP.AcceptsReturn = True
        DAT_VEL_UP.BackColor = System.Drawing.Color.Yellow
        DAT_VEL_UP.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_VEL_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_VEL_UP.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_VEL_UP.Location = New System.Drawing.Point(540, 196)
        DAT_VEL_UP.MaxLength = 0
        DAT_VEL_UP.Multiline = True
        DAT_VEL_UP.Name = "DAT_VEL_UP"
        DAT_VEL_UP.ReadOnly = True
        DAT_VEL_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_VEL_UP.Size = New System.Drawing.Size(169, 22)
        DAT_VEL_UP.TabIndex = 31
        DAT_VEL_UP.TabStop = False
        TT.SetToolTip(DAT_VEL_UP, "Calculated Value")
        DAT_T_UP.AcceptsReturn = True
        DAT_T_UP.BackColor = System.Drawing.Color.Yellow
        DAT_T_UP.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_T_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_T_UP.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_T_UP.Location = New System.Drawing.Point(168, 244)
        DAT_T_UP.MaxLength = 0
        DAT_T_UP.Multiline = True
        DAT_T_UP.Name = "DAT_T_UP"
        DAT_T_UP.ReadOnly = True
        DAT_T_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_T_UP.Size = New System.Drawing.Size(169, 22)
        DAT_T_UP.TabIndex = 27
        DAT_T_UP.TabStop = False
        TT.SetToolTip(DAT_T_UP, "Calculated Value")
        DAT_SOUND_UP.AcceptsReturn = True
        DAT_SOUND_UP.BackColor = System.Drawing.Color.Yellow
        DAT_SOUND_UP.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_SOUND_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_SOUND_UP.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_SOUND_UP.Location = New System.Drawing.Point(540, 244)
        DAT_SOUND_UP.MaxLength = 0
        DAT_SOUND_UP.Multiline = True
        DAT_SOUND_UP.Name = "DAT_SOUND_UP"
        DAT_SOUND_UP.ReadOnly = True
        DAT_SOUND_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_SOUND_UP.Size = New System.Drawing.Size(169, 22)
        DAT_SOUND_UP.TabIndex = 35
        DAT_SOUND_UP.TabStop = False
        TT.SetToolTip(DAT_SOUND_UP, "Calculated Value")
        DAT_SOUND_UP.Visible = False
        CMD_UP_INFO.BackColor = System.Drawing.SystemColors.Control
        CMD_UP_INFO.Cursor = System.Windows.Forms.Cursors.Default
        CMD_UP_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CMD_UP_INFO.ForeColor = System.Drawing.SystemColors.ControlText
        CMD_UP_INFO.Location = New System.Drawing.Point(339, 36)
        CMD_UP_INFO.Name = "CMD_UP_INFO"
        CMD_UP_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
        CMD_UP_INFO.Size = New System.Drawing.Size(13, 20)
        CMD_UP_INFO.TabIndex = 5
        CMD_UP_INFO.Text = "i"
        TT.SetToolTip(CMD_UP_INFO, "Click To Display The Device Data")
        CMD_UP_INFO.UseVisualStyleBackColor = False
        LBL_MDL.AutoSize = True
        LBL_MDL.BackColor = System.Drawing.Color.Transparent
        LBL_MDL.Cursor = System.Windows.Forms.Cursors.Default
        LBL_MDL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_MDL.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_MDL.Location = New System.Drawing.Point(24, 136)
        LBL_MDL.Name = "LBL_MDL"
        LBL_MDL.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_MDL.Size = New System.Drawing.Size(149, 14)
        LBL_MDL.TabIndex = 12
        LBL_MDL.Text = "Minimum Differential Location:"
        LBL_REQ_UP.AutoSize = True
        LBL_REQ_UP.BackColor = System.Drawing.Color.Transparent
        LBL_REQ_UP.Cursor = System.Windows.Forms.Cursors.Default
        LBL_REQ_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_REQ_UP.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_REQ_UP.Location = New System.Drawing.Point(24, 88)
        LBL_REQ_UP.Name = "LBL_REQ_UP"
        LBL_REQ_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_REQ_UP.Size = New System.Drawing.Size(117, 14)
        LBL_REQ_UP.TabIndex = 8
        LBL_REQ_UP.Text = "Required Valve Factor:"
        LBL_FACTR_UP.AutoSize = True
        LBL_FACTR_UP.BackColor = System.Drawing.Color.Transparent
        LBL_FACTR_UP.Cursor = System.Windows.Forms.Cursors.Default
        LBL_FACTR_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_FACTR_UP.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_FACTR_UP.Location = New System.Drawing.Point(24, 112)
        LBL_FACTR_UP.Name = "LBL_FACTR_UP"
        LBL_FACTR_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_FACTR_UP.Size = New System.Drawing.Size(68, 14)
        LBL_FACTR_UP.TabIndex = 10
        LBL_FACTR_UP.Text = "Factor Ratio:"
        LBL_RATE_UP.AutoSize = True
        LBL_RATE_UP.BackColor = System.Drawing.Color.Transparent
        LBL_RATE_UP.Cursor = System.Windows.Forms.Cursors.Default
        LBL_RATE_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_RATE_UP.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_RATE_UP.Location = New System.Drawing.Point(24, 64)
        LBL_RATE_UP.Name = "LBL_RATE_UP"
        LBL_RATE_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_RATE_UP.Size = New System.Drawing.Size(102, 14)
        LBL_RATE_UP.TabIndex = 6
        LBL_RATE_UP.Text = "Rated Valve Factor:"
        LBL_PSET_UP.AutoSize = True
        LBL_PSET_UP.BackColor = System.Drawing.Color.Transparent
        LBL_PSET_UP.Cursor = System.Windows.Forms.Cursors.Default
        LBL_PSET_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_PSET_UP.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_PSET_UP.Location = New System.Drawing.Point(392, 40)
        LBL_PSET_UP.Name = "LBL_PSET_UP"
        LBL_PSET_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_PSET_UP.Size = New System.Drawing.Size(73, 14)
        LBL_PSET_UP.TabIndex = 15
        LBL_PSET_UP.Text = "Set Pressure:"
        LBL_PIN_UP.AutoSize = True
        LBL_PIN_UP.BackColor = System.Drawing.Color.Transparent
        LBL_PIN_UP.Cursor = System.Windows.Forms.Cursors.Default
        LBL_PIN_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_PIN_UP.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_PIN_UP.Location = New System.Drawing.Point(24, 200)
        LBL_PIN_UP.Name = "LBL_PIN_UP"
        LBL_PIN_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_PIN_UP.Size = New System.Drawing.Size(76, 14)
        LBL_PIN_UP.TabIndex = 22
        LBL_PIN_UP.Text = "Inlet Pressure:"
        LBL_Q_UP.AutoSize = True
        LBL_Q_UP.BackColor = System.Drawing.Color.Transparent
        LBL_Q_UP.Cursor = System.Windows.Forms.Cursors.Default
        LBL_Q_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_Q_UP.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_Q_UP.Location = New System.Drawing.Point(24, 272)
        LBL_Q_UP.Name = "LBL_Q_UP"
        LBL_Q_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_Q_UP.Size = New System.Drawing.Size(59, 14)
        LBL_Q_UP.TabIndex = 28
        LBL_Q_UP.Text = "Flow Rate:"
        LBL_COND_UP.AutoSize = True
        LBL_COND_UP.BackColor = System.Drawing.Color.Transparent
        LBL_COND_UP.Cursor = System.Windows.Forms.Cursors.Default
        LBL_COND_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_COND_UP.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_COND_UP.Location = New System.Drawing.Point(384, 16)
        LBL_COND_UP.Name = "LBL_COND_UP"
        LBL_COND_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_COND_UP.Size = New System.Drawing.Size(93, 14)
        LBL_COND_UP.TabIndex = 14
        LBL_COND_UP.Text = "Flow Conditions..."
        LBL_DATA_UP.AutoSize = True
        LBL_DATA_UP.BackColor = System.Drawing.Color.Transparent
        LBL_DATA_UP.Cursor = System.Windows.Forms.Cursors.Default
        LBL_DATA_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_DATA_UP.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_DATA_UP.Location = New System.Drawing.Point(16, 16)
        LBL_DATA_UP.Name = "LBL_DATA_UP"
        LBL_DATA_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_DATA_UP.Size = New System.Drawing.Size(87, 14)
        LBL_DATA_UP.TabIndex = 1
        LBL_DATA_UP.Text = "Regulator Data..."
        LBL_POUT_UP.AutoSize = True
        LBL_POUT_UP.BackColor = System.Drawing.Color.Transparent
        LBL_POUT_UP.Cursor = System.Windows.Forms.Cursors.Default
        LBL_POUT_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_POUT_UP.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_POUT_UP.Location = New System.Drawing.Point(24, 224)
        LBL_POUT_UP.Name = "LBL_POUT_UP"
        LBL_POUT_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_POUT_UP.Size = New System.Drawing.Size(85, 14)
        LBL_POUT_UP.TabIndex = 24
        LBL_POUT_UP.Text = "Outlet Pressure:"
        LBL_PMON_UP.AutoSize = True
        LBL_PMON_UP.BackColor = System.Drawing.Color.Transparent
        LBL_PMON_UP.Cursor = System.Windows.Forms.Cursors.Default
        LBL_PMON_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_PMON_UP.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_PMON_UP.Location = New System.Drawing.Point(392, 64)
        LBL_PMON_UP.Name = "LBL_PMON_UP"
        LBL_PMON_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_PMON_UP.Size = New System.Drawing.Size(92, 14)
        LBL_PMON_UP.TabIndex = 18
        LBL_PMON_UP.Text = "Monitor Pressure:"
        LBL_MODE_UP.AutoSize = True
        LBL_MODE_UP.BackColor = System.Drawing.Color.Transparent
        LBL_MODE_UP.Cursor = System.Windows.Forms.Cursors.Default
        LBL_MODE_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_MODE_UP.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_MODE_UP.Location = New System.Drawing.Point(388, 224)
        LBL_MODE_UP.Name = "LBL_MODE_UP"
        LBL_MODE_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_MODE_UP.Size = New System.Drawing.Size(63, 14)
        LBL_MODE_UP.TabIndex = 32
        LBL_MODE_UP.Text = "Flow Mode:"
        LBL_ST_UP.AutoSize = True
        LBL_ST_UP.BackColor = System.Drawing.Color.Transparent
        LBL_ST_UP.Cursor = System.Windows.Forms.Cursors.Default
        LBL_ST_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_ST_UP.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_ST_UP.Location = New System.Drawing.Point(24, 40)
        LBL_ST_UP.Name = "LBL_ST_UP"
        LBL_ST_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_ST_UP.Size = New System.Drawing.Size(57, 14)
        LBL_ST_UP.TabIndex = 2
        LBL_ST_UP.Text = "Size/Type:"
        LBL_CALC_UP.AutoSize = True
        LBL_CALC_UP.BackColor = System.Drawing.Color.Transparent
        LBL_CALC_UP.Cursor = System.Windows.Forms.Cursors.Default
        LBL_CALC_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_CALC_UP.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_CALC_UP.Location = New System.Drawing.Point(16, 180)
        LBL_CALC_UP.Name = "LBL_CALC_UP"
        LBL_CALC_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_CALC_UP.Size = New System.Drawing.Size(102, 14)
        LBL_CALC_UP.TabIndex = 21
        LBL_CALC_UP.Text = "Calculated Values..."
        LBL_VEL_UP.AutoSize = True
        LBL_VEL_UP.BackColor = System.Drawing.Color.Transparent
        LBL_VEL_UP.Cursor = System.Windows.Forms.Cursors.Default
        LBL_VEL_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_VEL_UP.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_VEL_UP.Location = New System.Drawing.Point(388, 200)
        LBL_VEL_UP.Name = "LBL_VEL_UP"
        LBL_VEL_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_VEL_UP.Size = New System.Drawing.Size(79, 14)
        LBL_VEL_UP.TabIndex = 30
        LBL_VEL_UP.Text = "Outlet Velocity:"
        LBL_TOUT_UP.AutoSize = True
        LBL_TOUT_UP.BackColor = System.Drawing.Color.Transparent
        LBL_TOUT_UP.Cursor = System.Windows.Forms.Cursors.Default
        LBL_TOUT_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_TOUT_UP.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_TOUT_UP.Location = New System.Drawing.Point(24, 248)
        LBL_TOUT_UP.Name = "LBL_TOUT_UP"
        LBL_TOUT_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_TOUT_UP.Size = New System.Drawing.Size(101, 14)
        LBL_TOUT_UP.TabIndex = 26
        LBL_TOUT_UP.Text = "Outlet Temperature:"
        LBL_SOUND_UP.AutoSize = True
        LBL_SOUND_UP.BackColor = System.Drawing.Color.Transparent
        LBL_SOUND_UP.Cursor = System.Windows.Forms.Cursors.Default
        LBL_SOUND_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_SOUND_UP.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_SOUND_UP.Location = New System.Drawing.Point(388, 248)
        LBL_SOUND_UP.Name = "LBL_SOUND_UP"
        LBL_SOUND_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_SOUND_UP.Size = New System.Drawing.Size(70, 14)
        LBL_SOUND_UP.TabIndex = 34
        LBL_SOUND_UP.Text = "Sound Level:"
        LBL_SOUND_UP.Visible = False
        ShapeContainer4.Location = New System.Drawing.Point(0, 13)
        ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        ShapeContainer4.Name = "ShapeContainer4"
        ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {_ln_3, _ln_6})
        ShapeContainer4.Size = New System.Drawing.Size(733, 343)
        ShapeContainer4.TabIndex = 0
        ShapeContainer4.TabStop = False
        _ln_3.BorderColor = System.Drawing.SystemColors.WindowText
        _ln_3.Enabled = False
        _ln_3.Name = "_ln_3"
        _ln_3.X1 = 362
        _ln_3.X2 = 362
        _ln_3.Y1 = 3
        _ln_3.Y2 = 145
        _ln_6.BorderColor = System.Drawing.SystemColors.WindowText
        _ln_6.Enabled = False
        _ln_6.Name = "_ln_6"
        _ln_6.X1 = 12
        _ln_6.X2 = 713
        _ln_6.Y1 = 155
        _ln_6.Y2 = 155
        TB_INT.Controls.Add(FRM_INT)
        TB_INT.Location = New System.Drawing.Point(4, 22)
        TB_INT.Name = "TB_INT"
        TB_INT.Size = New System.Drawing.Size(747, 367)
        TB_INT.TabIndex = 3
        TB_INT.Text = "Intermediate Piping"
        FRM_INT.BackColor = System.Drawing.SystemColors.Control
        FRM_INT.Controls.Add(CMD_BACK4)
        FRM_INT.Controls.Add(CMD_NEXT4)
        FRM_INT.Controls.Add(COMP_INT)
        FRM_INT.Controls.Add(CMD_ADD_I)
        FRM_INT.Controls.Add(CMD_DEL_I)
        FRM_INT.Controls.Add(CMD_INS_I)
        FRM_INT.Controls.Add(CMD_CLR_I)
        FRM_INT.Controls.Add(DAT_POUT_I)
        FRM_INT.Controls.Add(DAT_PIN_I)
        FRM_INT.Controls.Add(DAT_Q_I)
        FRM_INT.Controls.Add(DAT_VEL_I)
        FRM_INT.Controls.Add(DAT_TF_I)
        FRM_INT.Controls.Add(DAT_EFF_I)
        FRM_INT.Controls.Add(DAT_LST_EQ_I)
        FRM_INT.Controls.Add(LBL_COMP_I)
        FRM_INT.Controls.Add(LBL_POUT_I)
        FRM_INT.Controls.Add(LBL_PIN_I)
        FRM_INT.Controls.Add(LBL_Q_I)
        FRM_INT.Controls.Add(LBL_CALC_I)
        FRM_INT.Controls.Add(LBL_VEL_I)
        FRM_INT.Controls.Add(LBL_TF_I)
        FRM_INT.Controls.Add(LBL_EFF_I)
        FRM_INT.Controls.Add(LBL_EQ_I)
        FRM_INT.Controls.Add(UNITS_E_INT)
        FRM_INT.Controls.Add(ShapeContainer5)
        FRM_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        FRM_INT.ForeColor = System.Drawing.SystemColors.ControlText
        FRM_INT.Location = New System.Drawing.Point(8, 4)
        FRM_INT.Name = "FRM_INT"
        FRM_INT.Padding = New System.Windows.Forms.Padding(0)
        FRM_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        FRM_INT.Size = New System.Drawing.Size(733, 356)
        FRM_INT.TabIndex = 0
        FRM_INT.TabStop = False
        CMD_BACK4.BackColor = System.Drawing.SystemColors.Control
        CMD_BACK4.Cursor = System.Windows.Forms.Cursors.Default
        CMD_BACK4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CMD_BACK4.ForeColor = System.Drawing.SystemColors.ControlText
        CMD_BACK4.Location = New System.Drawing.Point(16, 320)
        CMD_BACK4.Name = "CMD_BACK4"
        CMD_BACK4.RightToLeft = System.Windows.Forms.RightToLeft.No
        CMD_BACK4.Size = New System.Drawing.Size(57, 25)
        CMD_BACK4.TabIndex = 23
        CMD_BACK4.Text = "<Bac&k"
        TT.SetToolTip(CMD_BACK4, "Click To Display The Previous Data Tab")
        CMD_BACK4.UseVisualStyleBackColor = False
        CMD_NEXT4.BackColor = System.Drawing.SystemColors.Control
        CMD_NEXT4.Cursor = System.Windows.Forms.Cursors.Default
        CMD_NEXT4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CMD_NEXT4.ForeColor = System.Drawing.SystemColors.ControlText
        CMD_NEXT4.Location = New System.Drawing.Point(652, 320)
        CMD_NEXT4.Name = "CMD_NEXT4"
        CMD_NEXT4.RightToLeft = System.Windows.Forms.RightToLeft.No
        CMD_NEXT4.Size = New System.Drawing.Size(57, 25)
        CMD_NEXT4.TabIndex = 24
        CMD_NEXT4.Text = "Ne&xt>"
        TT.SetToolTip(CMD_NEXT4, "Click To Display The Next Data Tab")
        CMD_NEXT4.UseVisualStyleBackColor = False
        COMP_INT.BackColor = System.Drawing.SystemColors.Window
        COMP_INT.Cursor = System.Windows.Forms.Cursors.Default
        COMP_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        COMP_INT.ForeColor = System.Drawing.SystemColors.WindowText
        COMP_INT.ItemHeight = 14
        COMP_INT.Location = New System.Drawing.Point(24, 36)
        COMP_INT.Name = "COMP_INT"
        COMP_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        COMP_INT.Size = New System.Drawing.Size(309, 74)
        COMP_INT.TabIndex = 2
        TT.SetToolTip(COMP_INT, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        CMD_ADD_I.BackColor = System.Drawing.SystemColors.Control
        CMD_ADD_I.Cursor = System.Windows.Forms.Cursors.Default
        CMD_ADD_I.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CMD_ADD_I.ForeColor = System.Drawing.SystemColors.ControlText
        CMD_ADD_I.Location = New System.Drawing.Point(24, 119)
        CMD_ADD_I.Name = "CMD_ADD_I"
        CMD_ADD_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        CMD_ADD_I.Size = New System.Drawing.Size(153, 25)
        CMD_ADD_I.TabIndex = 3
        CMD_ADD_I.Text = "Add"
        TT.SetToolTip(CMD_ADD_I, "Click To Add An Item To The List")
        CMD_ADD_I.UseVisualStyleBackColor = False
        CMD_DEL_I.BackColor = System.Drawing.SystemColors.Control
        CMD_DEL_I.Cursor = System.Windows.Forms.Cursors.Default
        CMD_DEL_I.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CMD_DEL_I.ForeColor = System.Drawing.SystemColors.ControlText
        CMD_DEL_I.Location = New System.Drawing.Point(181, 119)
        CMD_DEL_I.Name = "CMD_DEL_I"
        CMD_DEL_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        CMD_DEL_I.Size = New System.Drawing.Size(153, 25)
        CMD_DEL_I.TabIndex = 4
        CMD_DEL_I.Text = "Delete"
        TT.SetToolTip(CMD_DEL_I, "Click To Delete The Selected Item From The List")
        CMD_DEL_I.UseVisualStyleBackColor = False
        CMD_INS_I.BackColor = System.Drawing.SystemColors.Control
        CMD_INS_I.Cursor = System.Windows.Forms.Cursors.Default
        CMD_INS_I.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CMD_INS_I.ForeColor = System.Drawing.SystemColors.ControlText
        CMD_INS_I.Location = New System.Drawing.Point(24, 144)
        CMD_INS_I.Name = "CMD_INS_I"
        CMD_INS_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        CMD_INS_I.Size = New System.Drawing.Size(153, 25)
        CMD_INS_I.TabIndex = 5
        CMD_INS_I.Text = "Insert"
        TT.SetToolTip(CMD_INS_I, "Click To Insert An Item To The List")
        CMD_INS_I.UseVisualStyleBackColor = False
        CMD_CLR_I.BackColor = System.Drawing.SystemColors.Control
        CMD_CLR_I.Cursor = System.Windows.Forms.Cursors.Default
        CMD_CLR_I.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CMD_CLR_I.ForeColor = System.Drawing.SystemColors.ControlText
        CMD_CLR_I.Location = New System.Drawing.Point(181, 144)
        CMD_CLR_I.Name = "CMD_CLR_I"
        CMD_CLR_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        CMD_CLR_I.Size = New System.Drawing.Size(153, 25)
        CMD_CLR_I.TabIndex = 6
        CMD_CLR_I.Text = "Clear"
        TT.SetToolTip(CMD_CLR_I, "Click To Clear The List")
        CMD_CLR_I.UseVisualStyleBackColor = False
        DAT_POUT_I.AcceptsReturn = True
        DAT_POUT_I.BackColor = System.Drawing.Color.Yellow
        DAT_POUT_I.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_POUT_I.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_POUT_I.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_POUT_I.Location = New System.Drawing.Point(164, 244)
        DAT_POUT_I.MaxLength = 0
        DAT_POUT_I.Multiline = True
        DAT_POUT_I.Name = "DAT_POUT_I"
        DAT_POUT_I.ReadOnly = True
        DAT_POUT_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_POUT_I.Size = New System.Drawing.Size(169, 22)
        DAT_POUT_I.TabIndex = 16
        DAT_POUT_I.TabStop = False
        TT.SetToolTip(DAT_POUT_I, "Calculated Value")
        DAT_PIN_I.AcceptsReturn = True
        DAT_PIN_I.BackColor = System.Drawing.Color.Yellow
        DAT_PIN_I.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_PIN_I.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_PIN_I.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_PIN_I.Location = New System.Drawing.Point(164, 220)
        DAT_PIN_I.MaxLength = 0
        DAT_PIN_I.Multiline = True
        DAT_PIN_I.Name = "DAT_PIN_I"
        DAT_PIN_I.ReadOnly = True
        DAT_PIN_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_PIN_I.Size = New System.Drawing.Size(169, 22)
        DAT_PIN_I.TabIndex = 14
        DAT_PIN_I.TabStop = False
        TT.SetToolTip(DAT_PIN_I, "Calculated Value")
        DAT_Q_I.AcceptsReturn = True
        DAT_Q_I.BackColor = System.Drawing.Color.Yellow
        DAT_Q_I.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_Q_I.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_Q_I.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_Q_I.Location = New System.Drawing.Point(164, 292)
        DAT_Q_I.MaxLength = 0
        DAT_Q_I.Multiline = True
        DAT_Q_I.Name = "DAT_Q_I"
        DAT_Q_I.ReadOnly = True
        DAT_Q_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_Q_I.Size = New System.Drawing.Size(169, 22)
        DAT_Q_I.TabIndex = 20
        DAT_Q_I.TabStop = False
        TT.SetToolTip(DAT_Q_I, "Calculated Value")
        DAT_VEL_I.AcceptsReturn = True
        DAT_VEL_I.BackColor = System.Drawing.Color.Yellow
        DAT_VEL_I.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_VEL_I.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_VEL_I.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_VEL_I.Location = New System.Drawing.Point(540, 220)
        DAT_VEL_I.MaxLength = 0
        DAT_VEL_I.Multiline = True
        DAT_VEL_I.Name = "DAT_VEL_I"
        DAT_VEL_I.ReadOnly = True
        DAT_VEL_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_VEL_I.Size = New System.Drawing.Size(169, 22)
        DAT_VEL_I.TabIndex = 22
        DAT_VEL_I.TabStop = False
        TT.SetToolTip(DAT_VEL_I, "Calculated Value")
        DAT_TF_I.AcceptsReturn = True
        DAT_TF_I.BackColor = System.Drawing.Color.Yellow
        DAT_TF_I.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_TF_I.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_TF_I.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_TF_I.Location = New System.Drawing.Point(164, 268)
        DAT_TF_I.MaxLength = 0
        DAT_TF_I.Multiline = True
        DAT_TF_I.Name = "DAT_TF_I"
        DAT_TF_I.ReadOnly = True
        DAT_TF_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_TF_I.Size = New System.Drawing.Size(169, 22)
        DAT_TF_I.TabIndex = 18
        DAT_TF_I.TabStop = False
        TT.SetToolTip(DAT_TF_I, "Calculated Value")
        DAT_EFF_I.AcceptsReturn = True
        DAT_EFF_I.BackColor = System.Drawing.SystemColors.Window
        DAT_EFF_I.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_EFF_I.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_EFF_I.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_EFF_I.Location = New System.Drawing.Point(540, 36)
        DAT_EFF_I.MaxLength = 0
        DAT_EFF_I.Multiline = True
        DAT_EFF_I.Name = "DAT_EFF_I"
        DAT_EFF_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_EFF_I.Size = New System.Drawing.Size(77, 22)
        DAT_EFF_I.TabIndex = 8
        TT.SetToolTip(DAT_EFF_I, "Type A Value")
        DAT_LST_EQ_I.BackColor = System.Drawing.SystemColors.Window
        DAT_LST_EQ_I.Cursor = System.Windows.Forms.Cursors.Default
        DAT_LST_EQ_I.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        DAT_LST_EQ_I.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_LST_EQ_I.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_LST_EQ_I.Location = New System.Drawing.Point(540, 60)
        DAT_LST_EQ_I.Name = "DAT_LST_EQ_I"
        DAT_LST_EQ_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_LST_EQ_I.Size = New System.Drawing.Size(169, 22)
        DAT_LST_EQ_I.TabIndex = 11
        TT.SetToolTip(DAT_LST_EQ_I, "Select An Item From The List")
        LBL_COMP_I.AutoSize = True
        LBL_COMP_I.BackColor = System.Drawing.Color.Transparent
        LBL_COMP_I.Cursor = System.Windows.Forms.Cursors.Default
        LBL_COMP_I.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_COMP_I.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_COMP_I.Location = New System.Drawing.Point(16, 16)
        LBL_COMP_I.Name = "LBL_COMP_I"
        LBL_COMP_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_COMP_I.Size = New System.Drawing.Size(76, 14)
        LBL_COMP_I.TabIndex = 1
        LBL_COMP_I.Text = "Components..."
        LBL_POUT_I.AutoSize = True
        LBL_POUT_I.BackColor = System.Drawing.Color.Transparent
        LBL_POUT_I.Cursor = System.Windows.Forms.Cursors.Default
        LBL_POUT_I.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_POUT_I.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_POUT_I.Location = New System.Drawing.Point(24, 248)
        LBL_POUT_I.Name = "LBL_POUT_I"
        LBL_POUT_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_POUT_I.Size = New System.Drawing.Size(85, 14)
        LBL_POUT_I.TabIndex = 15
        LBL_POUT_I.Text = "Outlet Pressure:"
        LBL_PIN_I.AutoSize = True
        LBL_PIN_I.BackColor = System.Drawing.Color.Transparent
        LBL_PIN_I.Cursor = System.Windows.Forms.Cursors.Default
        LBL_PIN_I.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_PIN_I.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_PIN_I.Location = New System.Drawing.Point(24, 224)
        LBL_PIN_I.Name = "LBL_PIN_I"
        LBL_PIN_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_PIN_I.Size = New System.Drawing.Size(76, 14)
        LBL_PIN_I.TabIndex = 13
        LBL_PIN_I.Text = "Inlet Pressure:"
        LBL_Q_I.AutoSize = True
        LBL_Q_I.BackColor = System.Drawing.Color.Transparent
        LBL_Q_I.Cursor = System.Windows.Forms.Cursors.Default
        LBL_Q_I.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_Q_I.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_Q_I.Location = New System.Drawing.Point(24, 296)
        LBL_Q_I.Name = "LBL_Q_I"
        LBL_Q_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_Q_I.Size = New System.Drawing.Size(59, 14)
        LBL_Q_I.TabIndex = 19
        LBL_Q_I.Text = "Flow Rate:"
        LBL_CALC_I.AutoSize = True
        LBL_CALC_I.BackColor = System.Drawing.Color.Transparent
        LBL_CALC_I.Cursor = System.Windows.Forms.Cursors.Default
        LBL_CALC_I.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_CALC_I.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_CALC_I.Location = New System.Drawing.Point(16, 204)
        LBL_CALC_I.Name = "LBL_CALC_I"
        LBL_CALC_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_CALC_I.Size = New System.Drawing.Size(102, 14)
        LBL_CALC_I.TabIndex = 12
        LBL_CALC_I.Text = "Calculated Values..."
        LBL_VEL_I.AutoSize = True
        LBL_VEL_I.BackColor = System.Drawing.Color.Transparent
        LBL_VEL_I.Cursor = System.Windows.Forms.Cursors.Default
        LBL_VEL_I.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_VEL_I.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_VEL_I.Location = New System.Drawing.Point(392, 224)
        LBL_VEL_I.Name = "LBL_VEL_I"
        LBL_VEL_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_VEL_I.Size = New System.Drawing.Size(95, 14)
        LBL_VEL_I.TabIndex = 21
        LBL_VEL_I.Text = "Maximum Velocity:"
        LBL_TF_I.AutoSize = True
        LBL_TF_I.BackColor = System.Drawing.Color.Transparent
        LBL_TF_I.Cursor = System.Windows.Forms.Cursors.Default
        LBL_TF_I.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_TF_I.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_TF_I.Location = New System.Drawing.Point(24, 272)
        LBL_TF_I.Name = "LBL_TF_I"
        LBL_TF_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_TF_I.Size = New System.Drawing.Size(111, 14)
        LBL_TF_I.TabIndex = 17
        LBL_TF_I.Text = "Flowing Temperature:"
        LBL_EFF_I.AutoSize = True
        LBL_EFF_I.BackColor = System.Drawing.Color.Transparent
        LBL_EFF_I.Cursor = System.Windows.Forms.Cursors.Default
        LBL_EFF_I.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_EFF_I.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_EFF_I.Location = New System.Drawing.Point(392, 40)
        LBL_EFF_I.Name = "LBL_EFF_I"
        LBL_EFF_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_EFF_I.Size = New System.Drawing.Size(81, 14)
        LBL_EFF_I.TabIndex = 7
        LBL_EFF_I.Text = "Pipe Efficiency:"
        LBL_EQ_I.AutoSize = True
        LBL_EQ_I.BackColor = System.Drawing.Color.Transparent
        LBL_EQ_I.Cursor = System.Windows.Forms.Cursors.Default
        LBL_EQ_I.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LBL_EQ_I.ForeColor = System.Drawing.SystemColors.ControlText
        LBL_EQ_I.Location = New System.Drawing.Point(392, 64)
        LBL_EQ_I.Name = "LBL_EQ_I"
        LBL_EQ_I.RightToLeft = System.Windows.Forms.RightToLeft.No
        LBL_EQ_I.Size = New System.Drawing.Size(101, 14)
        LBL_EQ_I.TabIndex = 10
        LBL_EQ_I.Text = "Pipe Flow Equation:"
        UNITS_E_INT.AutoSize = True
        UNITS_E_INT.BackColor = System.Drawing.Color.Transparent
        UNITS_E_INT.Cursor = System.Windows.Forms.Cursors.Default
        UNITS_E_INT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UNITS_E_INT.ForeColor = System.Drawing.SystemColors.ControlText
        UNITS_E_INT.Location = New System.Drawing.Point(624, 40)
        UNITS_E_INT.Name = "UNITS_E_INT"
        UNITS_E_INT.RightToLeft = System.Windows.Forms.RightToLeft.No
        UNITS_E_INT.Size = New System.Drawing.Size(31, 14)
        UNITS_E_INT.TabIndex = 9
        UNITS_E_INT.Text = "Units"
        ShapeContainer5.Location = New System.Drawing.Point(0, 13)
        ShapeContainer5.Margin = New System.Windows.Forms.Padding(0)
        ShapeContainer5.Name = "ShapeContainer5"
        ShapeContainer5.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {_ln_11, _ln_19})
        ShapeContainer5.Size = New System.Drawing.Size(733, 343)
        ShapeContainer5.TabIndex = 0
        ShapeContainer5.TabStop = False
        _ln_11.BorderColor = System.Drawing.SystemColors.WindowText
        _ln_11.Enabled = False
        _ln_11.Name = "_ln_11"
        _ln_11.X1 = 362
        _ln_11.X2 = 362
        _ln_11.Y1 = 3
        _ln_11.Y2 = 169
        _ln_19.BorderColor = System.Drawing.SystemColors.WindowText
        _ln_19.Enabled = False
        _ln_19.Name = "_ln_19"
        _ln_19.X1 = 12
        _ln_19.X2 = 713
        _ln_19.Y1 = 179
        _ln_19.Y2 = 179
        TB_DNREG.Controls.Add(FRM_DNREG)
        TB_DNREG.Location = New System.Drawing.Point(4, 22)
        TB_DNREG.Name = "TB_DNREG"
        TB_DNREG.Size = New System.Drawing.Size(747, 367)
        TB_DNREG.TabIndex = 4
        TB_DNREG.Text = "Downstream Regulator"
        FRM_DNREG.BackColor = System.Drawing.SystemColors.Control
        FRM_DNREG.Controls.Add(CMD_BACK5)
        FRM_DNREG.Controls.Add(CMD_NEXT5)
        FRM_DNREG.Controls.Add(DAT_RATIO_DN)
        FRM_DNREG.Controls.Add(DAT_CGRATE_DN)
        FRM_DNREG.Controls.Add(DAT_CGCALC_DN)
        FRM_DNREG.Controls.Add(UNIT_LST_PUS3)
        FRM_DNREG.Controls.Add(DAT_OPCONFIG)
        FRM_DNREG.Controls.Add(DAT_PSET_DN)
        FRM_DNREG.Controls.Add(DAT_PIN_DN)
        FRM_DNREG.Controls.Add(DAT_Q_DN)
        FRM_DNREG.Controls.Add(DAT_LST_DNREG)
        FRM_DNREG.Controls.Add(DAT_POUT_DN)
        FRM_DNREG.Controls.Add(CMD_SEL_DN)
        FRM_DNREG.Controls.Add(DAT_MODE_DN)
        FRM_DNREG.Controls.Add(DAT_VEL_DN)
        FRM_DNREG.Controls.Add(DAT_T_DN)
        FRM_DNREG.Controls.Add(DAT_SOUND_DN)
        FRM_DNREG.Controls.Add(CMD_DN_INFO)
        FRM_DNREG.Controls.Add(LBL_RATE_DN)
        FRM_DNREG.Controls.Add(LBL_FACTR_DN)
        FRM_DNREG.Controls.Add(LBL_REQ_DN)
        FRM_DNREG.Controls.Add(LBL_OPCONFIG)
        FRM_DNREG.Controls.Add(LBL_PSET_DN)
        FRM_DNREG.Controls.Add(LBL_DATA_DN)
        FRM_DNREG.Controls.Add(LBL_COND_DN)
        FRM_DNREG.Controls.Add(LBL_Q_DN)
        FRM_DNREG.Controls.Add(LBL_PIN_DN)
        FRM_DNREG.Controls.Add(LBL_POUT_DN)
        FRM_DNREG.Controls.Add(LBL_MODE_DN)
        FRM_DNREG.Controls.Add(LBL_ST_DN)
        FRM_DNREG.Controls.Add(LBL_CALC_DN)
        FRM_DNREG.Controls.Add(LBL_VEL_DN)
        FRM_DNREG.Controls.Add(LBL_T_DN)
        FRM_DNREG.Controls.Add(LBL_SOUND_DN)
        FRM_DNREG.Controls.Add(ShapeContainer6)
        FRM_DNREG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        FRM_DNREG.ForeColor = System.Drawing.SystemColors.ControlText
        FRM_DNREG.Location = New System.Drawing.Point(8, 4)
        FRM_DNREG.Name = "FRM_DNREG"
        FRM_DNREG.Padding = New System.Windows.Forms.Padding(0)
        FRM_DNREG.RightToLeft = System.Windows.Forms.RightToLeft.No
        FRM_DNREG.Size = New System.Drawing.Size(733, 356)
        FRM_DNREG.TabIndex = 0
        FRM_DNREG.TabStop = False
        CMD_BACK5.BackColor = System.Drawing.SystemColors.Control
        CMD_BACK5.Cursor = System.Windows.Forms.Cursors.Default
        CMD_BACK5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CMD_BACK5.ForeColor = System.Drawing.SystemColors.ControlText
        CMD_BACK5.Location = New System.Drawing.Point(16, 320)
        CMD_BACK5.Name = "CMD_BACK5"
        CMD_BACK5.RightToLeft = System.Windows.Forms.RightToLeft.No
        CMD_BACK5.Size = New System.Drawing.Size(57, 25)
        CMD_BACK5.TabIndex = 33
        CMD_BACK5.Text = "<Bac&k"
        TT.SetToolTip(CMD_BACK5, "Click To Display The Previous Data Tab")
        CMD_BACK5.UseVisualStyleBackColor = False
        CMD_NEXT5.BackColor = System.Drawing.SystemColors.Control
        CMD_NEXT5.Cursor = System.Windows.Forms.Cursors.Default
        CMD_NEXT5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CMD_NEXT5.ForeColor = System.Drawing.SystemColors.ControlText
        CMD_NEXT5.Location = New System.Drawing.Point(652, 320)
        CMD_NEXT5.Name = "CMD_NEXT5"
        CMD_NEXT5.RightToLeft = System.Windows.Forms.RightToLeft.No
        CMD_NEXT5.Size = New System.Drawing.Size(57, 25)
        CMD_NEXT5.TabIndex = 34
        CMD_NEXT5.Text = "Ne&xt>"
        TT.SetToolTip(CMD_NEXT5, "Click To Display The Next Data Tab")
        CMD_NEXT5.UseVisualStyleBackColor = False
        DAT_RATIO_DN.AcceptsReturn = True
        DAT_RATIO_DN.BackColor = System.Drawing.Color.Yellow
        DAT_RATIO_DN.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_RATIO_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_RATIO_DN.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_RATIO_DN.Location = New System.Drawing.Point(164, 108)
        DAT_RATIO_DN.MaxLength = 0
        DAT_RATIO_DN.Multiline = True
        DAT_RATIO_DN.Name = "DAT_RATIO_DN"
        DAT_RATIO_DN.ReadOnly = True
        DAT_RATIO_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_RATIO_DN.Size = New System.Drawing.Size(173, 22)
        DAT_RATIO_DN.TabIndex = 11
        DAT_RATIO_DN.TabStop = False
        TT.SetToolTip(DAT_RATIO_DN, "Calculated Value")
        DAT_CGRATE_DN.AcceptsReturn = True
        DAT_CGRATE_DN.BackColor = System.Drawing.Color.Yellow
        DAT_CGRATE_DN.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_CGRATE_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_CGRATE_DN.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_CGRATE_DN.Location = New System.Drawing.Point(164, 60)
        DAT_CGRATE_DN.MaxLength = 0
        DAT_CGRATE_DN.Multiline = True
        DAT_CGRATE_DN.Name = "DAT_CGRATE_DN"
        DAT_CGRATE_DN.ReadOnly = True
        DAT_CGRATE_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_CGRATE_DN.Size = New System.Drawing.Size(173, 22)
        DAT_CGRATE_DN.TabIndex = 7
        DAT_CGRATE_DN.TabStop = False
        TT.SetToolTip(DAT_CGRATE_DN, "Calculated Value")
        DAT_CGCALC_DN.AcceptsReturn = True
        DAT_CGCALC_DN.BackColor = System.Drawing.Color.Yellow
        DAT_CGCALC_DN.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_CGCALC_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_CGCALC_DN.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_CGCALC_DN.Location = New System.Drawing.Point(164, 84)
        DAT_CGCALC_DN.MaxLength = 0
        DAT_CGCALC_DN.Multiline = True
        DAT_CGCALC_DN.Name = "DAT_CGCALC_DN"
        DAT_CGCALC_DN.ReadOnly = True
        DAT_CGCALC_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        DAT_CGCALC_DN.Size = New System.Drawing.Size(173, 22)
        DAT_CGCALC_DN.TabIndex = 9
        DAT_CGCALC_DN.TabStop = False
        TT.SetToolTip(DAT_CGCALC_DN, "Calculated Value")
        UNIT_LST_PUS3.BackColor = System.Drawing.SystemColors.Window
        UNIT_LST_PUS3.Cursor = System.Windows.Forms.Cursors.Default
        UNIT_LST_PUS3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        UNIT_LST_PUS3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        UNIT_LST_PUS3.ForeColor = System.Drawing.SystemColors.WindowText
        UNIT_LST_PUS3.Location = New System.Drawing.Point(624, 36)
        UNIT_LST_PUS3.Name = "UNIT_LST_PUS3"
        UNIT_LST_PUS3.RightToLeft = System.Windows.Forms.RightToLeft.No
        UNIT_LST_PUS3.Size = New System.Drawing.Size(89, 22)
        UNIT_LST_PUS3.Sorted = True
        UNIT_LST_PUS3.TabIndex = 15
        TT.SetToolTip(UNIT_LST_PUS3, "Dimensional Units - Select A Unit From The List")
        DAT_OPCONFIG.AcceptsReturn = True
        DAT_OPCONFIG.BackColor = System.Drawing.Color.Yellow
        DAT_OPCONFIG.Cursor = System.Windows.Forms.Cursors.IBeam
        DAT_OPCONFIG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DAT_OPCONFIG.ForeColor = System.Drawing.SystemColors.WindowText
        DAT_OPCONFIG.Location = New System.Drawing.Point(24, 156)
        DAT_OPCONFIG.MaxLength = 0
        DAT_OPCONFIG.Multiline = True
    End Sub

End Class
