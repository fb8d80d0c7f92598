Partial Class CalcMonitor
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.DAT_OPCONFIG.Name = "DAT_OPCONFIG"
        Me.DAT_OPCONFIG.ReadOnly = True
        Me.DAT_OPCONFIG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OPCONFIG.Size = New System.Drawing.Size(685, 22)
        Me.DAT_OPCONFIG.TabIndex = 17
        Me.DAT_OPCONFIG.TabStop = False
        Me.TT.SetToolTip(Me.DAT_OPCONFIG, "Calculated Value")
        '
        'DAT_PSET_DN
        '
        Me.DAT_PSET_DN.AcceptsReturn = True
        Me.DAT_PSET_DN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PSET_DN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PSET_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PSET_DN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PSET_DN.Location = New System.Drawing.Point(540, 36)
        Me.DAT_PSET_DN.MaxLength = 0
        Me.DAT_PSET_DN.Multiline = True
        Me.DAT_PSET_DN.Name = "DAT_PSET_DN"
        Me.DAT_PSET_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PSET_DN.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PSET_DN.TabIndex = 14
        Me.TT.SetToolTip(Me.DAT_PSET_DN, "Type A Value")
        '
        'DAT_PIN_DN
        '
        Me.DAT_PIN_DN.AcceptsReturn = True
        Me.DAT_PIN_DN.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PIN_DN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PIN_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PIN_DN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PIN_DN.Location = New System.Drawing.Point(168, 220)
        Me.DAT_PIN_DN.MaxLength = 0
        Me.DAT_PIN_DN.Multiline = True
        Me.DAT_PIN_DN.Name = "DAT_PIN_DN"
        Me.DAT_PIN_DN.ReadOnly = True
        Me.DAT_PIN_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PIN_DN.Size = New System.Drawing.Size(169, 22)
        Me.DAT_PIN_DN.TabIndex = 20
        Me.DAT_PIN_DN.TabStop = False
        Me.TT.SetToolTip(Me.DAT_PIN_DN, "Calculated Value")
        '
        'DAT_Q_DN
        '
        Me.DAT_Q_DN.AcceptsReturn = True
        Me.DAT_Q_DN.BackColor = System.Drawing.Color.Yellow
        Me.DAT_Q_DN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q_DN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q_DN.Location = New System.Drawing.Point(168, 292)
        Me.DAT_Q_DN.MaxLength = 0
        Me.DAT_Q_DN.Multiline = True
        Me.DAT_Q_DN.Name = "DAT_Q_DN"
        Me.DAT_Q_DN.ReadOnly = True
        Me.DAT_Q_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q_DN.Size = New System.Drawing.Size(169, 22)
        Me.DAT_Q_DN.TabIndex = 26
        Me.DAT_Q_DN.TabStop = False
        Me.TT.SetToolTip(Me.DAT_Q_DN, "Calculated Value")
        '
        'DAT_LST_DNREG
        '
        Me.DAT_LST_DNREG.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_DNREG.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_DNREG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_DNREG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_DNREG.Location = New System.Drawing.Point(164, 36)
        Me.DAT_LST_DNREG.Name = "DAT_LST_DNREG"
        Me.DAT_LST_DNREG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_DNREG.Size = New System.Drawing.Size(174, 22)
        Me.DAT_LST_DNREG.TabIndex = 4
        Me.DAT_LST_DNREG.Text = "DAT_LST"
        Me.TT.SetToolTip(Me.DAT_LST_DNREG, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection " &
        "Screen")
        '
        'DAT_POUT_DN
        '
        Me.DAT_POUT_DN.AcceptsReturn = True
        Me.DAT_POUT_DN.BackColor = System.Drawing.Color.Yellow
        Me.DAT_POUT_DN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_POUT_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_POUT_DN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_POUT_DN.Location = New System.Drawing.Point(168, 244)
        Me.DAT_POUT_DN.MaxLength = 0
        Me.DAT_POUT_DN.Multiline = True
        Me.DAT_POUT_DN.Name = "DAT_POUT_DN"
        Me.DAT_POUT_DN.ReadOnly = True
        Me.DAT_POUT_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_POUT_DN.Size = New System.Drawing.Size(169, 22)
        Me.DAT_POUT_DN.TabIndex = 22
        Me.DAT_POUT_DN.TabStop = False
        Me.TT.SetToolTip(Me.DAT_POUT_DN, "Calculated Value")
        '
        'CMD_SEL_DN
        '
        Me.CMD_SEL_DN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_DN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_DN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_DN.Location = New System.Drawing.Point(149, 36)
        Me.CMD_SEL_DN.Name = "CMD_SEL_DN"
        Me.CMD_SEL_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_DN.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_DN.TabIndex = 3
        Me.CMD_SEL_DN.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_DN, "Click To Display A Selection Screen")
        Me.CMD_SEL_DN.UseVisualStyleBackColor = False
        '
        'DAT_MODE_DN
        '
        Me.DAT_MODE_DN.AcceptsReturn = True
        Me.DAT_MODE_DN.BackColor = System.Drawing.Color.Yellow
        Me.DAT_MODE_DN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MODE_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MODE_DN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MODE_DN.Location = New System.Drawing.Point(464, 244)
        Me.DAT_MODE_DN.MaxLength = 0
        Me.DAT_MODE_DN.Multiline = True
        Me.DAT_MODE_DN.Name = "DAT_MODE_DN"
        Me.DAT_MODE_DN.ReadOnly = True
        Me.DAT_MODE_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MODE_DN.Size = New System.Drawing.Size(245, 22)
        Me.DAT_MODE_DN.TabIndex = 30
        Me.DAT_MODE_DN.TabStop = False
        Me.TT.SetToolTip(Me.DAT_MODE_DN, "Calculated Value")
        '
        'DAT_VEL_DN
        '
        Me.DAT_VEL_DN.AcceptsReturn = True
        Me.DAT_VEL_DN.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VEL_DN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VEL_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VEL_DN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VEL_DN.Location = New System.Drawing.Point(540, 220)
        Me.DAT_VEL_DN.MaxLength = 0
        Me.DAT_VEL_DN.Multiline = True
        Me.DAT_VEL_DN.Name = "DAT_VEL_DN"
        Me.DAT_VEL_DN.ReadOnly = True
        Me.DAT_VEL_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VEL_DN.Size = New System.Drawing.Size(169, 22)
        Me.DAT_VEL_DN.TabIndex = 28
        Me.DAT_VEL_DN.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VEL_DN, "Calculated Value")
        '
        'DAT_T_DN
        '
        Me.DAT_T_DN.AcceptsReturn = True
        Me.DAT_T_DN.BackColor = System.Drawing.Color.Yellow
        Me.DAT_T_DN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T_DN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T_DN.Location = New System.Drawing.Point(168, 268)
        Me.DAT_T_DN.MaxLength = 0
        Me.DAT_T_DN.Multiline = True
        Me.DAT_T_DN.Name = "DAT_T_DN"
        Me.DAT_T_DN.ReadOnly = True
        Me.DAT_T_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T_DN.Size = New System.Drawing.Size(169, 22)
        Me.DAT_T_DN.TabIndex = 24
        Me.DAT_T_DN.TabStop = False
        Me.TT.SetToolTip(Me.DAT_T_DN, "Calculated Value")
        '
        'DAT_SOUND_DN
        '
        Me.DAT_SOUND_DN.AcceptsReturn = True
        Me.DAT_SOUND_DN.BackColor = System.Drawing.Color.Yellow
        Me.DAT_SOUND_DN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SOUND_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SOUND_DN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SOUND_DN.Location = New System.Drawing.Point(540, 268)
        Me.DAT_SOUND_DN.MaxLength = 0
        Me.DAT_SOUND_DN.Name = "DAT_SOUND_DN"
        Me.DAT_SOUND_DN.ReadOnly = True
        Me.DAT_SOUND_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SOUND_DN.Size = New System.Drawing.Size(169, 20)
        Me.DAT_SOUND_DN.TabIndex = 32
        Me.DAT_SOUND_DN.TabStop = False
        Me.TT.SetToolTip(Me.DAT_SOUND_DN, "Calculated Value")
        Me.DAT_SOUND_DN.Visible = False
        '
        'CMD_DN_INFO
        '
        Me.CMD_DN_INFO.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_DN_INFO.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_DN_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_DN_INFO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_DN_INFO.Location = New System.Drawing.Point(340, 36)
        Me.CMD_DN_INFO.Name = "CMD_DN_INFO"
        Me.CMD_DN_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_DN_INFO.Size = New System.Drawing.Size(13, 20)
        Me.CMD_DN_INFO.TabIndex = 5
        Me.CMD_DN_INFO.Text = "i"
        Me.TT.SetToolTip(Me.CMD_DN_INFO, "Click To Display The Device Data")
        Me.CMD_DN_INFO.UseVisualStyleBackColor = False
        '
        'LBL_RATE_DN
        '
        Me.LBL_RATE_DN.AutoSize = True
        Me.LBL_RATE_DN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_RATE_DN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_RATE_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_RATE_DN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_RATE_DN.Location = New System.Drawing.Point(24, 64)
        Me.LBL_RATE_DN.Name = "LBL_RATE_DN"
        Me.LBL_RATE_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_RATE_DN.Size = New System.Drawing.Size(102, 14)
        Me.LBL_RATE_DN.TabIndex = 6
        Me.LBL_RATE_DN.Text = "Rated Valve Factor:"
        '
        'LBL_FACTR_DN
        '
        Me.LBL_FACTR_DN.AutoSize = True
        Me.LBL_FACTR_DN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_FACTR_DN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_FACTR_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_FACTR_DN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_FACTR_DN.Location = New System.Drawing.Point(24, 112)
        Me.LBL_FACTR_DN.Name = "LBL_FACTR_DN"
        Me.LBL_FACTR_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_FACTR_DN.Size = New System.Drawing.Size(68, 14)
        Me.LBL_FACTR_DN.TabIndex = 10
        Me.LBL_FACTR_DN.Text = "Factor Ratio:"
        '
        'LBL_REQ_DN
        '
        Me.LBL_REQ_DN.AutoSize = True
        Me.LBL_REQ_DN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_REQ_DN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_REQ_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_REQ_DN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_REQ_DN.Location = New System.Drawing.Point(24, 88)
        Me.LBL_REQ_DN.Name = "LBL_REQ_DN"
        Me.LBL_REQ_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_REQ_DN.Size = New System.Drawing.Size(117, 14)
        Me.LBL_REQ_DN.TabIndex = 8
        Me.LBL_REQ_DN.Text = "Required Valve Factor:"
        '
        'LBL_OPCONFIG
        '
        Me.LBL_OPCONFIG.AutoSize = True
        Me.LBL_OPCONFIG.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OPCONFIG.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OPCONFIG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OPCONFIG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OPCONFIG.Location = New System.Drawing.Point(16, 136)
        Me.LBL_OPCONFIG.Name = "LBL_OPCONFIG"
        Me.LBL_OPCONFIG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OPCONFIG.Size = New System.Drawing.Size(130, 14)
        Me.LBL_OPCONFIG.TabIndex = 16
        Me.LBL_OPCONFIG.Text = "Operating Configuration..."
        '
        'LBL_PSET_DN
        '
        Me.LBL_PSET_DN.AutoSize = True
        Me.LBL_PSET_DN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PSET_DN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PSET_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PSET_DN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PSET_DN.Location = New System.Drawing.Point(392, 40)
        Me.LBL_PSET_DN.Name = "LBL_PSET_DN"
        Me.LBL_PSET_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PSET_DN.Size = New System.Drawing.Size(73, 14)
        Me.LBL_PSET_DN.TabIndex = 13
        Me.LBL_PSET_DN.Text = "Set Pressure:"
        '
        'LBL_DATA_DN
        '
        Me.LBL_DATA_DN.AutoSize = True
        Me.LBL_DATA_DN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DATA_DN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DATA_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DATA_DN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DATA_DN.Location = New System.Drawing.Point(16, 16)
        Me.LBL_DATA_DN.Name = "LBL_DATA_DN"
        Me.LBL_DATA_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DATA_DN.Size = New System.Drawing.Size(87, 14)
        Me.LBL_DATA_DN.TabIndex = 1
        Me.LBL_DATA_DN.Text = "Regulator Data..."
        '
        'LBL_COND_DN
        '
        Me.LBL_COND_DN.AutoSize = True
        Me.LBL_COND_DN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_COND_DN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_COND_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COND_DN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_COND_DN.Location = New System.Drawing.Point(384, 16)
        Me.LBL_COND_DN.Name = "LBL_COND_DN"
        Me.LBL_COND_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_COND_DN.Size = New System.Drawing.Size(93, 14)
        Me.LBL_COND_DN.TabIndex = 12
        Me.LBL_COND_DN.Text = "Flow Conditions..."
        '
        'LBL_Q_DN
        '
        Me.LBL_Q_DN.AutoSize = True
        Me.LBL_Q_DN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Q_DN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Q_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Q_DN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Q_DN.Location = New System.Drawing.Point(24, 296)
        Me.LBL_Q_DN.Name = "LBL_Q_DN"
        Me.LBL_Q_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Q_DN.Size = New System.Drawing.Size(59, 14)
        Me.LBL_Q_DN.TabIndex = 25
        Me.LBL_Q_DN.Text = "Flow Rate:"
        '
        'LBL_PIN_DN
        '
        Me.LBL_PIN_DN.AutoSize = True
        Me.LBL_PIN_DN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PIN_DN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PIN_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PIN_DN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PIN_DN.Location = New System.Drawing.Point(24, 224)
        Me.LBL_PIN_DN.Name = "LBL_PIN_DN"
        Me.LBL_PIN_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PIN_DN.Size = New System.Drawing.Size(76, 14)
        Me.LBL_PIN_DN.TabIndex = 19
        Me.LBL_PIN_DN.Text = "Inlet Pressure:"
        '
        'LBL_POUT_DN
        '
        Me.LBL_POUT_DN.AutoSize = True
        Me.LBL_POUT_DN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_POUT_DN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_POUT_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_POUT_DN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_POUT_DN.Location = New System.Drawing.Point(24, 248)
        Me.LBL_POUT_DN.Name = "LBL_POUT_DN"
        Me.LBL_POUT_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_POUT_DN.Size = New System.Drawing.Size(85, 14)
        Me.LBL_POUT_DN.TabIndex = 21
        Me.LBL_POUT_DN.Text = "Outlet Pressure:"
        '
        'LBL_MODE_DN
        '
        Me.LBL_MODE_DN.AutoSize = True
        Me.LBL_MODE_DN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MODE_DN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MODE_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MODE_DN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MODE_DN.Location = New System.Drawing.Point(388, 248)
        Me.LBL_MODE_DN.Name = "LBL_MODE_DN"
        Me.LBL_MODE_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MODE_DN.Size = New System.Drawing.Size(63, 14)
        Me.LBL_MODE_DN.TabIndex = 29
        Me.LBL_MODE_DN.Text = "Flow Mode:"
        '
        'LBL_ST_DN
        '
        Me.LBL_ST_DN.AutoSize = True
        Me.LBL_ST_DN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ST_DN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ST_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ST_DN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ST_DN.Location = New System.Drawing.Point(24, 40)
        Me.LBL_ST_DN.Name = "LBL_ST_DN"
        Me.LBL_ST_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ST_DN.Size = New System.Drawing.Size(57, 14)
        Me.LBL_ST_DN.TabIndex = 2
        Me.LBL_ST_DN.Text = "Size/Type:"
        '
        'LBL_CALC_DN
        '
        Me.LBL_CALC_DN.AutoSize = True
        Me.LBL_CALC_DN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC_DN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC_DN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC_DN.Location = New System.Drawing.Point(16, 204)
        Me.LBL_CALC_DN.Name = "LBL_CALC_DN"
        Me.LBL_CALC_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC_DN.Size = New System.Drawing.Size(102, 14)
        Me.LBL_CALC_DN.TabIndex = 18
        Me.LBL_CALC_DN.Text = "Calculated Values..."
        '
        'LBL_VEL_DN
        '
        Me.LBL_VEL_DN.AutoSize = True
        Me.LBL_VEL_DN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VEL_DN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VEL_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VEL_DN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VEL_DN.Location = New System.Drawing.Point(388, 224)
        Me.LBL_VEL_DN.Name = "LBL_VEL_DN"
        Me.LBL_VEL_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VEL_DN.Size = New System.Drawing.Size(79, 14)
        Me.LBL_VEL_DN.TabIndex = 27
        Me.LBL_VEL_DN.Text = "Outlet Velocity:"
        '
        'LBL_T_DN
        '
        Me.LBL_T_DN.AutoSize = True
        Me.LBL_T_DN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_T_DN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_T_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_T_DN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_T_DN.Location = New System.Drawing.Point(24, 272)
        Me.LBL_T_DN.Name = "LBL_T_DN"
        Me.LBL_T_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_T_DN.Size = New System.Drawing.Size(101, 14)
        Me.LBL_T_DN.TabIndex = 23
        Me.LBL_T_DN.Text = "Outlet Temperature:"
        '
        'LBL_SOUND_DN
        '
        Me.LBL_SOUND_DN.AutoSize = True
        Me.LBL_SOUND_DN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SOUND_DN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SOUND_DN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SOUND_DN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SOUND_DN.Location = New System.Drawing.Point(388, 272)
        Me.LBL_SOUND_DN.Name = "LBL_SOUND_DN"
        Me.LBL_SOUND_DN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SOUND_DN.Size = New System.Drawing.Size(70, 14)
        Me.LBL_SOUND_DN.TabIndex = 31
        Me.LBL_SOUND_DN.Text = "Sound Level:"
        Me.LBL_SOUND_DN.Visible = False
        '
        'ShapeContainer6
        '
        Me.ShapeContainer6.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer6.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer6.Name = "ShapeContainer6"
        Me.ShapeContainer6.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._ln_0, Me._ln_15})
        Me.ShapeContainer6.Size = New System.Drawing.Size(733, 343)
        Me.ShapeContainer6.TabIndex = 0
        Me.ShapeContainer6.TabStop = False
        '
        '_ln_0
        '
        Me._ln_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._ln_0.Enabled = False
        Me._ln_0.Name = "_ln_0"
        Me._ln_0.X1 = 362
        Me._ln_0.X2 = 362
        Me._ln_0.Y1 = 3
        Me._ln_0.Y2 = 125
        '
        '_ln_15
        '
        Me._ln_15.BorderColor = System.Drawing.SystemColors.WindowText
        Me._ln_15.Enabled = False
        Me._ln_15.Name = "_ln_15"
        Me._ln_15.X1 = 12
        Me._ln_15.X2 = 713
        Me._ln_15.Y1 = 179
        Me._ln_15.Y2 = 179
        '
        'TB_DNPIPE
        '
        Me.TB_DNPIPE.Controls.Add(Me.FRM_DNPIPE)
        Me.TB_DNPIPE.Location = New System.Drawing.Point(4, 22)
        Me.TB_DNPIPE.Name = "TB_DNPIPE"
        Me.TB_DNPIPE.Size = New System.Drawing.Size(747, 367)
        Me.TB_DNPIPE.TabIndex = 5
        Me.TB_DNPIPE.Text = "Downstream Piping"
        '
        'FRM_DNPIPE
        '
        Me.FRM_DNPIPE.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_DNPIPE.Controls.Add(Me.CMD_BACK6)
        Me.FRM_DNPIPE.Controls.Add(Me.CMD_NEXT6)
        Me.FRM_DNPIPE.Controls.Add(Me.DAT_Q_D)
        Me.FRM_DNPIPE.Controls.Add(Me.DAT_PIN_D)
        Me.FRM_DNPIPE.Controls.Add(Me.DAT_POUT_D)
        Me.FRM_DNPIPE.Controls.Add(Me.CMD_CLR_D)
        Me.FRM_DNPIPE.Controls.Add(Me.CMD_INS_D)
        Me.FRM_DNPIPE.Controls.Add(Me.CMD_DEL_D)
        Me.FRM_DNPIPE.Controls.Add(Me.CMD_ADD_D)
        Me.FRM_DNPIPE.Controls.Add(Me.COMP_DOWN)
        Me.FRM_DNPIPE.Controls.Add(Me.DAT_LST_EQ_D)
        Me.FRM_DNPIPE.Controls.Add(Me.DAT_VEL_D)
        Me.FRM_DNPIPE.Controls.Add(Me.DAT_TF_D)
        Me.FRM_DNPIPE.Controls.Add(Me.DAT_SOUND_D)
        Me.FRM_DNPIPE.Controls.Add(Me.DAT_EFF_D)
        Me.FRM_DNPIPE.Controls.Add(Me.LBL_CALC_D)
        Me.FRM_DNPIPE.Controls.Add(Me.LBL_Q_D)
        Me.FRM_DNPIPE.Controls.Add(Me.LBL_PIN_D)
        Me.FRM_DNPIPE.Controls.Add(Me.LBL_POUT_D)
        Me.FRM_DNPIPE.Controls.Add(Me.LBL_COMP_D)
        Me.FRM_DNPIPE.Controls.Add(Me.LBL_EQ_D)
        Me.FRM_DNPIPE.Controls.Add(Me.LBL_VEL_D)
        Me.FRM_DNPIPE.Controls.Add(Me.LBL_TF_D)
        Me.FRM_DNPIPE.Controls.Add(Me.LBL_SOUND_D)
        Me.FRM_DNPIPE.Controls.Add(Me.LBL_EFF_D)
        Me.FRM_DNPIPE.Controls.Add(Me.UNITS_E_DNP)
        Me.FRM_DNPIPE.Controls.Add(Me.ShapeContainer7)
        Me.FRM_DNPIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_DNPIPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_DNPIPE.Location = New System.Drawing.Point(8, 4)
        Me.FRM_DNPIPE.Name = "FRM_DNPIPE"
        Me.FRM_DNPIPE.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_DNPIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_DNPIPE.Size = New System.Drawing.Size(733, 356)
        Me.FRM_DNPIPE.TabIndex = 0
        Me.FRM_DNPIPE.TabStop = False
        '
        'CMD_BACK6
        '
        Me.CMD_BACK6.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK6.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK6.Location = New System.Drawing.Point(16, 320)
        Me.CMD_BACK6.Name = "CMD_BACK6"
        Me.CMD_BACK6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK6.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK6.TabIndex = 25
        Me.CMD_BACK6.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK6, "Click To Display The Previous Data Tab")
        Me.CMD_BACK6.UseVisualStyleBackColor = False
        '
        'CMD_NEXT6
        '
        Me.CMD_NEXT6.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT6.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT6.Location = New System.Drawing.Point(652, 320)
        Me.CMD_NEXT6.Name = "CMD_NEXT6"
        Me.CMD_NEXT6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT6.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT6.TabIndex = 26
        Me.CMD_NEXT6.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT6, "Click To Display The Next Data Tab")
        Me.CMD_NEXT6.UseVisualStyleBackColor = False
        '
        'DAT_Q_D
        '
        Me.DAT_Q_D.AcceptsReturn = True
        Me.DAT_Q_D.BackColor = System.Drawing.Color.Yellow
        Me.DAT_Q_D.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q_D.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q_D.Location = New System.Drawing.Point(164, 292)
        Me.DAT_Q_D.MaxLength = 0
        Me.DAT_Q_D.Multiline = True
        Me.DAT_Q_D.Name = "DAT_Q_D"
        Me.DAT_Q_D.ReadOnly = True
        Me.DAT_Q_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q_D.Size = New System.Drawing.Size(169, 20)
        Me.DAT_Q_D.TabIndex = 20
        Me.DAT_Q_D.TabStop = False
        Me.TT.SetToolTip(Me.DAT_Q_D, "Calculated Value")
        '
        'DAT_PIN_D
        '
        Me.DAT_PIN_D.AcceptsReturn = True
        Me.DAT_PIN_D.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PIN_D.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PIN_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PIN_D.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PIN_D.Location = New System.Drawing.Point(164, 220)
        Me.DAT_PIN_D.MaxLength = 0
        Me.DAT_PIN_D.Multiline = True
        Me.DAT_PIN_D.Name = "DAT_PIN_D"
        Me.DAT_PIN_D.ReadOnly = True
        Me.DAT_PIN_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PIN_D.Size = New System.Drawing.Size(169, 22)
        Me.DAT_PIN_D.TabIndex = 14
        Me.DAT_PIN_D.TabStop = False
        Me.TT.SetToolTip(Me.DAT_PIN_D, "Calculated Value")
        '
        'DAT_POUT_D
        '
        Me.DAT_POUT_D.AcceptsReturn = True
        Me.DAT_POUT_D.BackColor = System.Drawing.Color.Yellow
        Me.DAT_POUT_D.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_POUT_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_POUT_D.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_POUT_D.Location = New System.Drawing.Point(164, 244)
        Me.DAT_POUT_D.MaxLength = 0
        Me.DAT_POUT_D.Multiline = True
        Me.DAT_POUT_D.Name = "DAT_POUT_D"
        Me.DAT_POUT_D.ReadOnly = True
        Me.DAT_POUT_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_POUT_D.Size = New System.Drawing.Size(169, 22)
        Me.DAT_POUT_D.TabIndex = 16
        Me.DAT_POUT_D.TabStop = False
        Me.TT.SetToolTip(Me.DAT_POUT_D, "Calculated Value")
        '
        'CMD_CLR_D
        '
        Me.CMD_CLR_D.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLR_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLR_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLR_D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLR_D.Location = New System.Drawing.Point(181, 144)
        Me.CMD_CLR_D.Name = "CMD_CLR_D"
        Me.CMD_CLR_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLR_D.Size = New System.Drawing.Size(153, 25)
        Me.CMD_CLR_D.TabIndex = 6
        Me.CMD_CLR_D.Text = "Clear"
        Me.TT.SetToolTip(Me.CMD_CLR_D, "Click To Clear The List")
        Me.CMD_CLR_D.UseVisualStyleBackColor = False
        '
        'CMD_INS_D
        '
        Me.CMD_INS_D.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INS_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INS_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INS_D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INS_D.Location = New System.Drawing.Point(24, 144)
        Me.CMD_INS_D.Name = "CMD_INS_D"
        Me.CMD_INS_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INS_D.Size = New System.Drawing.Size(153, 25)
        Me.CMD_INS_D.TabIndex = 5
        Me.CMD_INS_D.Text = "Insert"
        Me.TT.SetToolTip(Me.CMD_INS_D, "Click To Insert An Item To The List")
        Me.CMD_INS_D.UseVisualStyleBackColor = False
        '
        'CMD_DEL_D
        '
        Me.CMD_DEL_D.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_DEL_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_DEL_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_DEL_D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_DEL_D.Location = New System.Drawing.Point(181, 119)
        Me.CMD_DEL_D.Name = "CMD_DEL_D"
        Me.CMD_DEL_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_DEL_D.Size = New System.Drawing.Size(153, 25)
        Me.CMD_DEL_D.TabIndex = 4
        Me.CMD_DEL_D.Text = "Delete"
        Me.TT.SetToolTip(Me.CMD_DEL_D, "Click To Delete The Selected Item From The List")
        Me.CMD_DEL_D.UseVisualStyleBackColor = False
        '
        'CMD_ADD_D
        '
        Me.CMD_ADD_D.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_ADD_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ADD_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ADD_D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ADD_D.Location = New System.Drawing.Point(24, 119)
        Me.CMD_ADD_D.Name = "CMD_ADD_D"
        Me.CMD_ADD_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ADD_D.Size = New System.Drawing.Size(153, 25)
        Me.CMD_ADD_D.TabIndex = 3
        Me.CMD_ADD_D.Text = "Add"
        Me.TT.SetToolTip(Me.CMD_ADD_D, "Click To Add An Item To The List")
        Me.CMD_ADD_D.UseVisualStyleBackColor = False
        '
        'COMP_DOWN
        '
        Me.COMP_DOWN.BackColor = System.Drawing.SystemColors.Window
        Me.COMP_DOWN.Cursor = System.Windows.Forms.Cursors.Default
        Me.COMP_DOWN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMP_DOWN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.COMP_DOWN.ItemHeight = 14
        Me.COMP_DOWN.Location = New System.Drawing.Point(24, 36)
        Me.COMP_DOWN.Name = "COMP_DOWN"
        Me.COMP_DOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.COMP_DOWN.Size = New System.Drawing.Size(309, 74)
        Me.COMP_DOWN.TabIndex = 2
        Me.TT.SetToolTip(Me.COMP_DOWN, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        '
        'DAT_LST_EQ_D
        '
        Me.DAT_LST_EQ_D.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_EQ_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_EQ_D.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DAT_LST_EQ_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_EQ_D.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_EQ_D.Location = New System.Drawing.Point(540, 60)
        Me.DAT_LST_EQ_D.Name = "DAT_LST_EQ_D"
        Me.DAT_LST_EQ_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_EQ_D.Size = New System.Drawing.Size(169, 22)
        Me.DAT_LST_EQ_D.TabIndex = 11
        Me.TT.SetToolTip(Me.DAT_LST_EQ_D, "Select An Item From The List")
        '
        'DAT_VEL_D
        '
        Me.DAT_VEL_D.AcceptsReturn = True
        Me.DAT_VEL_D.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VEL_D.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VEL_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VEL_D.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VEL_D.Location = New System.Drawing.Point(540, 220)
        Me.DAT_VEL_D.MaxLength = 0
        Me.DAT_VEL_D.Multiline = True
        Me.DAT_VEL_D.Name = "DAT_VEL_D"
        Me.DAT_VEL_D.ReadOnly = True
        Me.DAT_VEL_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VEL_D.Size = New System.Drawing.Size(169, 22)
        Me.DAT_VEL_D.TabIndex = 22
        Me.DAT_VEL_D.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VEL_D, "Calculated Value")
        '
        'DAT_TF_D
        '
        Me.DAT_TF_D.AcceptsReturn = True
        Me.DAT_TF_D.BackColor = System.Drawing.Color.Yellow
        Me.DAT_TF_D.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TF_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TF_D.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TF_D.Location = New System.Drawing.Point(164, 268)
        Me.DAT_TF_D.MaxLength = 0
        Me.DAT_TF_D.Multiline = True
        Me.DAT_TF_D.Name = "DAT_TF_D"
        Me.DAT_TF_D.ReadOnly = True
        Me.DAT_TF_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TF_D.Size = New System.Drawing.Size(169, 22)
        Me.DAT_TF_D.TabIndex = 18
        Me.DAT_TF_D.TabStop = False
        Me.TT.SetToolTip(Me.DAT_TF_D, "Calculated Value")
        '
        'DAT_SOUND_D
        '
        Me.DAT_SOUND_D.AcceptsReturn = True
        Me.DAT_SOUND_D.BackColor = System.Drawing.Color.Yellow
        Me.DAT_SOUND_D.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SOUND_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SOUND_D.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SOUND_D.Location = New System.Drawing.Point(540, 244)
        Me.DAT_SOUND_D.MaxLength = 0
        Me.DAT_SOUND_D.Multiline = True
        Me.DAT_SOUND_D.Name = "DAT_SOUND_D"
        Me.DAT_SOUND_D.ReadOnly = True
        Me.DAT_SOUND_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SOUND_D.Size = New System.Drawing.Size(169, 22)
        Me.DAT_SOUND_D.TabIndex = 24
        Me.DAT_SOUND_D.TabStop = False
        Me.TT.SetToolTip(Me.DAT_SOUND_D, "Calculated Value")
        Me.DAT_SOUND_D.Visible = False
        '
        'DAT_EFF_D
        '
        Me.DAT_EFF_D.AcceptsReturn = True
        Me.DAT_EFF_D.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_EFF_D.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_EFF_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_EFF_D.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_EFF_D.Location = New System.Drawing.Point(540, 36)
        Me.DAT_EFF_D.MaxLength = 0
        Me.DAT_EFF_D.Multiline = True
        Me.DAT_EFF_D.Name = "DAT_EFF_D"
        Me.DAT_EFF_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_EFF_D.Size = New System.Drawing.Size(77, 22)
        Me.DAT_EFF_D.TabIndex = 8
        Me.TT.SetToolTip(Me.DAT_EFF_D, "Type A Value")
        '
        'LBL_CALC_D
        '
        Me.LBL_CALC_D.AutoSize = True
        Me.LBL_CALC_D.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC_D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC_D.Location = New System.Drawing.Point(16, 204)
        Me.LBL_CALC_D.Name = "LBL_CALC_D"
        Me.LBL_CALC_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC_D.Size = New System.Drawing.Size(102, 14)
        Me.LBL_CALC_D.TabIndex = 12
        Me.LBL_CALC_D.Text = "Calculated Values..."
        '
        'LBL_Q_D
        '
        Me.LBL_Q_D.AutoSize = True
        Me.LBL_Q_D.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Q_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Q_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Q_D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Q_D.Location = New System.Drawing.Point(24, 296)
        Me.LBL_Q_D.Name = "LBL_Q_D"
        Me.LBL_Q_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Q_D.Size = New System.Drawing.Size(59, 14)
        Me.LBL_Q_D.TabIndex = 19
        Me.LBL_Q_D.Text = "Flow Rate:"
        '
        'LBL_PIN_D
        '
        Me.LBL_PIN_D.AutoSize = True
        Me.LBL_PIN_D.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PIN_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PIN_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PIN_D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PIN_D.Location = New System.Drawing.Point(24, 224)
        Me.LBL_PIN_D.Name = "LBL_PIN_D"
        Me.LBL_PIN_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PIN_D.Size = New System.Drawing.Size(76, 14)
        Me.LBL_PIN_D.TabIndex = 13
        Me.LBL_PIN_D.Text = "Inlet Pressure:"
        '
        'LBL_POUT_D
        '
        Me.LBL_POUT_D.AutoSize = True
        Me.LBL_POUT_D.BackColor = System.Drawing.Color.Transparent
        Me.LBL_POUT_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_POUT_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_POUT_D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_POUT_D.Location = New System.Drawing.Point(24, 248)
        Me.LBL_POUT_D.Name = "LBL_POUT_D"
        Me.LBL_POUT_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_POUT_D.Size = New System.Drawing.Size(85, 14)
        Me.LBL_POUT_D.TabIndex = 15
        Me.LBL_POUT_D.Text = "Outlet Pressure:"
        '
        'LBL_COMP_D
        '
        Me.LBL_COMP_D.AutoSize = True
        Me.LBL_COMP_D.BackColor = System.Drawing.Color.Transparent
        Me.LBL_COMP_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_COMP_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COMP_D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_COMP_D.Location = New System.Drawing.Point(16, 16)
        Me.LBL_COMP_D.Name = "LBL_COMP_D"
        Me.LBL_COMP_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_COMP_D.Size = New System.Drawing.Size(76, 14)
        Me.LBL_COMP_D.TabIndex = 1
        Me.LBL_COMP_D.Text = "Components..."
        '
        'LBL_EQ_D
        '
        Me.LBL_EQ_D.AutoSize = True
        Me.LBL_EQ_D.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EQ_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EQ_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EQ_D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EQ_D.Location = New System.Drawing.Point(392, 64)
        Me.LBL_EQ_D.Name = "LBL_EQ_D"
        Me.LBL_EQ_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EQ_D.Size = New System.Drawing.Size(101, 14)
        Me.LBL_EQ_D.TabIndex = 10
        Me.LBL_EQ_D.Text = "Pipe Flow Equation:"
        '
        'LBL_VEL_D
        '
        Me.LBL_VEL_D.AutoSize = True
        Me.LBL_VEL_D.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VEL_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VEL_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VEL_D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VEL_D.Location = New System.Drawing.Point(392, 224)
        Me.LBL_VEL_D.Name = "LBL_VEL_D"
        Me.LBL_VEL_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VEL_D.Size = New System.Drawing.Size(95, 14)
        Me.LBL_VEL_D.TabIndex = 21
        Me.LBL_VEL_D.Text = "Maximum Velocity:"
        '
        'LBL_TF_D
        '
        Me.LBL_TF_D.AutoSize = True
        Me.LBL_TF_D.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TF_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TF_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TF_D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TF_D.Location = New System.Drawing.Point(24, 272)
        Me.LBL_TF_D.Name = "LBL_TF_D"
        Me.LBL_TF_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TF_D.Size = New System.Drawing.Size(111, 14)
        Me.LBL_TF_D.TabIndex = 17
        Me.LBL_TF_D.Text = "Flowing Temperature:"
        '
        'LBL_SOUND_D
        '
        Me.LBL_SOUND_D.AutoSize = True
        Me.LBL_SOUND_D.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SOUND_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SOUND_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SOUND_D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SOUND_D.Location = New System.Drawing.Point(392, 248)
        Me.LBL_SOUND_D.Name = "LBL_SOUND_D"
        Me.LBL_SOUND_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SOUND_D.Size = New System.Drawing.Size(70, 14)
        Me.LBL_SOUND_D.TabIndex = 23
        Me.LBL_SOUND_D.Text = "Sound Level:"
        Me.LBL_SOUND_D.Visible = False
        '
        'LBL_EFF_D
        '
        Me.LBL_EFF_D.AutoSize = True
        Me.LBL_EFF_D.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EFF_D.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EFF_D.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EFF_D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EFF_D.Location = New System.Drawing.Point(392, 40)
        Me.LBL_EFF_D.Name = "LBL_EFF_D"
        Me.LBL_EFF_D.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EFF_D.Size = New System.Drawing.Size(81, 14)
        Me.LBL_EFF_D.TabIndex = 7
        Me.LBL_EFF_D.Text = "Pipe Efficiency:"
        '
        'UNITS_E_DNP
        '
        Me.UNITS_E_DNP.AutoSize = True
        Me.UNITS_E_DNP.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_E_DNP.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_E_DNP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_E_DNP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_E_DNP.Location = New System.Drawing.Point(624, 40)
        Me.UNITS_E_DNP.Name = "UNITS_E_DNP"
        Me.UNITS_E_DNP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_E_DNP.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_E_DNP.TabIndex = 9
        Me.UNITS_E_DNP.Text = "Units"
        '
        'ShapeContainer7
        '
        Me.ShapeContainer7.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer7.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer7.Name = "ShapeContainer7"
        Me.ShapeContainer7.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._ln_18, Me._ln_10})
        Me.ShapeContainer7.Size = New System.Drawing.Size(733, 343)
        Me.ShapeContainer7.TabIndex = 0
        Me.ShapeContainer7.TabStop = False
        '
        '_ln_18
        '
        Me._ln_18.BorderColor = System.Drawing.SystemColors.WindowText
        Me._ln_18.Enabled = False
        Me._ln_18.Name = "_ln_18"
        Me._ln_18.X1 = 362
        Me._ln_18.X2 = 362
        Me._ln_18.Y1 = 3
        Me._ln_18.Y2 = 169
        '
        '_ln_10
        '
        Me._ln_10.BorderColor = System.Drawing.SystemColors.WindowText
        Me._ln_10.Enabled = False
        Me._ln_10.Name = "_ln_10"
        Me._ln_10.X1 = 12
        Me._ln_10.X2 = 713
        Me._ln_10.Y1 = 179
        Me._ln_10.Y2 = 179
        '
        'TB_OUTLET
        '
        Me.TB_OUTLET.Controls.Add(Me.FRM_OUTLET)
        Me.TB_OUTLET.Location = New System.Drawing.Point(4, 22)
        Me.TB_OUTLET.Name = "TB_OUTLET"
        Me.TB_OUTLET.Size = New System.Drawing.Size(747, 367)
        Me.TB_OUTLET.TabIndex = 6
        Me.TB_OUTLET.Text = "Outlet Piping"
        '
        'FRM_OUTLET
        '
        Me.FRM_OUTLET.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_OUTLET.Controls.Add(Me.CMD_BACK7)
        Me.FRM_OUTLET.Controls.Add(Me.CMD_NEXT7)
        Me.FRM_OUTLET.Controls.Add(Me.DAT_QREQ)
        Me.FRM_OUTLET.Controls.Add(Me.DAT_PIN_O)
        Me.FRM_OUTLET.Controls.Add(Me.DAT_POUT_O)
        Me.FRM_OUTLET.Controls.Add(Me.CMD_CLR_O)
        Me.FRM_OUTLET.Controls.Add(Me.CMD_INS_O)
        Me.FRM_OUTLET.Controls.Add(Me.CMD_DEL_O)
        Me.FRM_OUTLET.Controls.Add(Me.CMD_ADD_O)
        Me.FRM_OUTLET.Controls.Add(Me.COMP_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.UNIT_LST_QUS)
        Me.FRM_OUTLET.Controls.Add(Me.DAT_Q_O)
        Me.FRM_OUTLET.Controls.Add(Me.DAT_VEL_O)
        Me.FRM_OUTLET.Controls.Add(Me.DAT_TF_O)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_Q_O)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_CALC_O)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_COND_O)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_QREQ)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_PIN_O)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_POUT_O)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_COMP_O)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_VEL_O)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_TF_O)
        Me.FRM_OUTLET.Controls.Add(Me.ShapeContainer8)
        Me.FRM_OUTLET.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_OUTLET.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_OUTLET.Location = New System.Drawing.Point(8, 4)
        Me.FRM_OUTLET.Name = "FRM_OUTLET"
        Me.FRM_OUTLET.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_OUTLET.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_OUTLET.Size = New System.Drawing.Size(733, 356)
        Me.FRM_OUTLET.TabIndex = 0
        Me.FRM_OUTLET.TabStop = False
        '
        'CMD_BACK7
        '
        Me.CMD_BACK7.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK7.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK7.Location = New System.Drawing.Point(16, 320)
        Me.CMD_BACK7.Name = "CMD_BACK7"
        Me.CMD_BACK7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK7.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK7.TabIndex = 22
        Me.CMD_BACK7.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK7, "Click To Display The Previous Data Tab")
        Me.CMD_BACK7.UseVisualStyleBackColor = False
        '
        'CMD_NEXT7
        '
        Me.CMD_NEXT7.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT7.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT7.Location = New System.Drawing.Point(652, 320)
        Me.CMD_NEXT7.Name = "CMD_NEXT7"
        Me.CMD_NEXT7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT7.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT7.TabIndex = 23
        Me.CMD_NEXT7.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT7, "Click To Display The Next Data Tab")
        Me.CMD_NEXT7.UseVisualStyleBackColor = False
        '
        'DAT_QREQ
        '
        Me.DAT_QREQ.AcceptsReturn = True
        Me.DAT_QREQ.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_QREQ.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_QREQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_QREQ.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_QREQ.Location = New System.Drawing.Point(540, 36)
        Me.DAT_QREQ.MaxLength = 0
        Me.DAT_QREQ.Multiline = True
        Me.DAT_QREQ.Name = "DAT_QREQ"
        Me.DAT_QREQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_QREQ.Size = New System.Drawing.Size(77, 22)
        Me.DAT_QREQ.TabIndex = 9
        Me.TT.SetToolTip(Me.DAT_QREQ, "Type A Value")
        '
        'DAT_PIN_O
        '
        Me.DAT_PIN_O.AcceptsReturn = True
        Me.DAT_PIN_O.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PIN_O.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PIN_O.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub
End Class
