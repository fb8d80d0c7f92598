Partial Class CalcRegRlf
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Me.CMD_RLF_INFO.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_RLF_INFO.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_RLF_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_RLF_INFO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_RLF_INFO.Location = New System.Drawing.Point(315, 36)
        Me.CMD_RLF_INFO.Name = "CMD_RLF_INFO"
        Me.CMD_RLF_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_RLF_INFO.Size = New System.Drawing.Size(13, 20)
        Me.CMD_RLF_INFO.TabIndex = 5
        Me.CMD_RLF_INFO.Text = "i"
        Me.TT.SetToolTip(Me.CMD_RLF_INFO, "Click To Display The Device Data")
        Me.CMD_RLF_INFO.UseVisualStyleBackColor = False
        '
        'CMD_BACK5
        '
        Me.CMD_BACK5.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK5.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK5.Location = New System.Drawing.Point(16, 292)
        Me.CMD_BACK5.Name = "CMD_BACK5"
        Me.CMD_BACK5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK5.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK5.TabIndex = 32
        Me.CMD_BACK5.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK5, "Click To Display The Previous Data Tab")
        Me.CMD_BACK5.UseVisualStyleBackColor = False
        '
        'CMD_NEXT5
        '
        Me.CMD_NEXT5.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT5.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT5.Location = New System.Drawing.Point(652, 292)
        Me.CMD_NEXT5.Name = "CMD_NEXT5"
        Me.CMD_NEXT5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT5.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT5.TabIndex = 33
        Me.CMD_NEXT5.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT5, "Click To Display The Next Data Tab")
        Me.CMD_NEXT5.UseVisualStyleBackColor = False
        '
        'LBL_POUT_RLF
        '
        Me.LBL_POUT_RLF.AutoSize = True
        Me.LBL_POUT_RLF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_POUT_RLF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_POUT_RLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_POUT_RLF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_POUT_RLF.Location = New System.Drawing.Point(390, 64)
        Me.LBL_POUT_RLF.Name = "LBL_POUT_RLF"
        Me.LBL_POUT_RLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_POUT_RLF.Size = New System.Drawing.Size(120, 14)
        Me.LBL_POUT_RLF.TabIndex = 20
        Me.LBL_POUT_RLF.Text = "Outlet (Back) Pressure:"
        '
        'LBL_PIN_RLF
        '
        Me.LBL_PIN_RLF.AutoSize = True
        Me.LBL_PIN_RLF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PIN_RLF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PIN_RLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PIN_RLF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PIN_RLF.Location = New System.Drawing.Point(390, 40)
        Me.LBL_PIN_RLF.Name = "LBL_PIN_RLF"
        Me.LBL_PIN_RLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PIN_RLF.Size = New System.Drawing.Size(127, 14)
        Me.LBL_PIN_RLF.TabIndex = 18
        Me.LBL_PIN_RLF.Text = "Inlet (Build-Up) Pressure:"
        '
        'LBL_Q_RLF
        '
        Me.LBL_Q_RLF.AutoSize = True
        Me.LBL_Q_RLF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Q_RLF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Q_RLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Q_RLF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Q_RLF.Location = New System.Drawing.Point(390, 112)
        Me.LBL_Q_RLF.Name = "LBL_Q_RLF"
        Me.LBL_Q_RLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Q_RLF.Size = New System.Drawing.Size(59, 14)
        Me.LBL_Q_RLF.TabIndex = 24
        Me.LBL_Q_RLF.Text = "Flow Rate:"
        '
        'LBL_CALC_RLF
        '
        Me.LBL_CALC_RLF.AutoSize = True
        Me.LBL_CALC_RLF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC_RLF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC_RLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC_RLF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC_RLF.Location = New System.Drawing.Point(382, 16)
        Me.LBL_CALC_RLF.Name = "LBL_CALC_RLF"
        Me.LBL_CALC_RLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC_RLF.Size = New System.Drawing.Size(102, 14)
        Me.LBL_CALC_RLF.TabIndex = 17
        Me.LBL_CALC_RLF.Text = "Calculated Values..."
        '
        'LBL_DATA_RLF
        '
        Me.LBL_DATA_RLF.AutoSize = True
        Me.LBL_DATA_RLF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DATA_RLF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DATA_RLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DATA_RLF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DATA_RLF.Location = New System.Drawing.Point(16, 16)
        Me.LBL_DATA_RLF.Name = "LBL_DATA_RLF"
        Me.LBL_DATA_RLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DATA_RLF.Size = New System.Drawing.Size(98, 14)
        Me.LBL_DATA_RLF.TabIndex = 1
        Me.LBL_DATA_RLF.Text = "Relief Valve Data..."
        '
        'LBL_PSET_RLF
        '
        Me.LBL_PSET_RLF.AutoSize = True
        Me.LBL_PSET_RLF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PSET_RLF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PSET_RLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PSET_RLF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PSET_RLF.Location = New System.Drawing.Point(24, 88)
        Me.LBL_PSET_RLF.Name = "LBL_PSET_RLF"
        Me.LBL_PSET_RLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PSET_RLF.Size = New System.Drawing.Size(73, 14)
        Me.LBL_PSET_RLF.TabIndex = 9
        Me.LBL_PSET_RLF.Text = "Set Pressure:"
        '
        'LBL_STATUS
        '
        Me.LBL_STATUS.AutoSize = True
        Me.LBL_STATUS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_STATUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_STATUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_STATUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_STATUS.Location = New System.Drawing.Point(16, 196)
        Me.LBL_STATUS.Name = "LBL_STATUS"
        Me.LBL_STATUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_STATUS.Size = New System.Drawing.Size(97, 14)
        Me.LBL_STATUS.TabIndex = 30
        Me.LBL_STATUS.Text = "Operating Status..."
        '
        'LBL_CG_RLF
        '
        Me.LBL_CG_RLF.AutoSize = True
        Me.LBL_CG_RLF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CG_RLF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CG_RLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CG_RLF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CG_RLF.Location = New System.Drawing.Point(24, 64)
        Me.LBL_CG_RLF.Name = "LBL_CG_RLF"
        Me.LBL_CG_RLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CG_RLF.Size = New System.Drawing.Size(73, 14)
        Me.LBL_CG_RLF.TabIndex = 6
        Me.LBL_CG_RLF.Text = "Sizing Factor:"
        '
        'LBL_NV
        '
        Me.LBL_NV.AutoSize = True
        Me.LBL_NV.BackColor = System.Drawing.Color.Transparent
        Me.LBL_NV.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_NV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_NV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_NV.Location = New System.Drawing.Point(24, 136)
        Me.LBL_NV.Name = "LBL_NV"
        Me.LBL_NV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_NV.Size = New System.Drawing.Size(98, 14)
        Me.LBL_NV.TabIndex = 15
        Me.LBL_NV.Text = "Number Of Valves:"
        '
        'UNITS_BUILDUP
        '
        Me.UNITS_BUILDUP.AutoSize = True
        Me.UNITS_BUILDUP.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_BUILDUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_BUILDUP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_BUILDUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_BUILDUP.Location = New System.Drawing.Point(228, 112)
        Me.UNITS_BUILDUP.Name = "UNITS_BUILDUP"
        Me.UNITS_BUILDUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_BUILDUP.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_BUILDUP.TabIndex = 14
        Me.UNITS_BUILDUP.Text = "Units"
        '
        'LBL_BUILDUP
        '
        Me.LBL_BUILDUP.AutoSize = True
        Me.LBL_BUILDUP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_BUILDUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_BUILDUP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_BUILDUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_BUILDUP.Location = New System.Drawing.Point(24, 112)
        Me.LBL_BUILDUP.Name = "LBL_BUILDUP"
        Me.LBL_BUILDUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_BUILDUP.Size = New System.Drawing.Size(93, 14)
        Me.LBL_BUILDUP.TabIndex = 12
        Me.LBL_BUILDUP.Text = "Minimum Build-Up:"
        '
        'LBL_ST_RLF
        '
        Me.LBL_ST_RLF.AutoSize = True
        Me.LBL_ST_RLF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ST_RLF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ST_RLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ST_RLF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ST_RLF.Location = New System.Drawing.Point(24, 40)
        Me.LBL_ST_RLF.Name = "LBL_ST_RLF"
        Me.LBL_ST_RLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ST_RLF.Size = New System.Drawing.Size(57, 14)
        Me.LBL_ST_RLF.TabIndex = 2
        Me.LBL_ST_RLF.Text = "Size/Type:"
        '
        'LBL_VEL_RLF
        '
        Me.LBL_VEL_RLF.AutoSize = True
        Me.LBL_VEL_RLF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VEL_RLF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VEL_RLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VEL_RLF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VEL_RLF.Location = New System.Drawing.Point(390, 136)
        Me.LBL_VEL_RLF.Name = "LBL_VEL_RLF"
        Me.LBL_VEL_RLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VEL_RLF.Size = New System.Drawing.Size(79, 14)
        Me.LBL_VEL_RLF.TabIndex = 26
        Me.LBL_VEL_RLF.Text = "Outlet Velocity:"
        '
        'LBL_T_RLF
        '
        Me.LBL_T_RLF.AutoSize = True
        Me.LBL_T_RLF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_T_RLF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_T_RLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_T_RLF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_T_RLF.Location = New System.Drawing.Point(390, 88)
        Me.LBL_T_RLF.Name = "LBL_T_RLF"
        Me.LBL_T_RLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_T_RLF.Size = New System.Drawing.Size(101, 14)
        Me.LBL_T_RLF.TabIndex = 22
        Me.LBL_T_RLF.Text = "Outlet Temperature:"
        '
        'LBL_SOUND_RLF
        '
        Me.LBL_SOUND_RLF.AutoSize = True
        Me.LBL_SOUND_RLF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SOUND_RLF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SOUND_RLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SOUND_RLF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SOUND_RLF.Location = New System.Drawing.Point(390, 160)
        Me.LBL_SOUND_RLF.Name = "LBL_SOUND_RLF"
        Me.LBL_SOUND_RLF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SOUND_RLF.Size = New System.Drawing.Size(70, 14)
        Me.LBL_SOUND_RLF.TabIndex = 28
        Me.LBL_SOUND_RLF.Text = "Sound Level:"
        Me.LBL_SOUND_RLF.Visible = False
        '
        'ShapeContainer6
        '
        Me.ShapeContainer6.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer6.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer6.Name = "ShapeContainer6"
        Me.ShapeContainer6.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._ln_0, Me._ln_6})
        Me.ShapeContainer6.Size = New System.Drawing.Size(733, 315)
        Me.ShapeContainer6.TabIndex = 0
        Me.ShapeContainer6.TabStop = False
        '
        '_ln_0
        '
        Me._ln_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._ln_0.Enabled = False
        Me._ln_0.Name = "_ln_0"
        Me._ln_0.X1 = 354
        Me._ln_0.X2 = 354
        Me._ln_0.Y1 = 3
        Me._ln_0.Y2 = 165
        '
        '_ln_6
        '
        Me._ln_6.BorderColor = System.Drawing.SystemColors.WindowText
        Me._ln_6.Enabled = False
        Me._ln_6.Name = "_ln_6"
        Me._ln_6.X1 = 12
        Me._ln_6.X2 = 720
        Me._ln_6.Y1 = 175
        Me._ln_6.Y2 = 175
        '
        'TB_STACK
        '
        Me.TB_STACK.Controls.Add(Me.FRM_STACK)
        Me.TB_STACK.Location = New System.Drawing.Point(4, 22)
        Me.TB_STACK.Name = "TB_STACK"
        Me.TB_STACK.Size = New System.Drawing.Size(747, 339)
        Me.TB_STACK.TabIndex = 5
        Me.TB_STACK.Text = "Stack Piping"
        '
        'FRM_STACK
        '
        Me.FRM_STACK.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_STACK.Controls.Add(Me.CMD_INS_STK)
        Me.FRM_STACK.Controls.Add(Me.DAT_Q_STK)
        Me.FRM_STACK.Controls.Add(Me.DAT_PIN_STK)
        Me.FRM_STACK.Controls.Add(Me.CMD_CLR_STK)
        Me.FRM_STACK.Controls.Add(Me.CMD_DEL_STK)
        Me.FRM_STACK.Controls.Add(Me.CMD_ADD_STK)
        Me.FRM_STACK.Controls.Add(Me.COMP_STACK)
        Me.FRM_STACK.Controls.Add(Me.DAT_PVENT)
        Me.FRM_STACK.Controls.Add(Me.CK_PATM)
        Me.FRM_STACK.Controls.Add(Me.DAT_LST_EQ_STK)
        Me.FRM_STACK.Controls.Add(Me.DAT_VEL_STK)
        Me.FRM_STACK.Controls.Add(Me.DAT_EFF_STK)
        Me.FRM_STACK.Controls.Add(Me.DAT_POUT_STK)
        Me.FRM_STACK.Controls.Add(Me.DAT_T_STK)
        Me.FRM_STACK.Controls.Add(Me.CMD_BACK6)
        Me.FRM_STACK.Controls.Add(Me.CMD_NEXT6)
        Me.FRM_STACK.Controls.Add(Me.LBL_COND_STK)
        Me.FRM_STACK.Controls.Add(Me.LBL_Q_STK)
        Me.FRM_STACK.Controls.Add(Me.LBL_PIN_STK)
        Me.FRM_STACK.Controls.Add(Me.LBL_PVENT)
        Me.FRM_STACK.Controls.Add(Me.LBL_COMP_STK)
        Me.FRM_STACK.Controls.Add(Me.UNITS_PVENT)
        Me.FRM_STACK.Controls.Add(Me.LBL_EQ_STK)
        Me.FRM_STACK.Controls.Add(Me.LBL_VEL_STK)
        Me.FRM_STACK.Controls.Add(Me.LBL_CALC_STK)
        Me.FRM_STACK.Controls.Add(Me.LBL_EFF_STK)
        Me.FRM_STACK.Controls.Add(Me.LBL_POUT_STK)
        Me.FRM_STACK.Controls.Add(Me.LBL_T_STK)
        Me.FRM_STACK.Controls.Add(Me.UNITS_EFF_STK)
        Me.FRM_STACK.Controls.Add(Me.ShapeContainer7)
        Me.FRM_STACK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_STACK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_STACK.Location = New System.Drawing.Point(8, 4)
        Me.FRM_STACK.Name = "FRM_STACK"
        Me.FRM_STACK.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_STACK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_STACK.Size = New System.Drawing.Size(733, 328)
        Me.FRM_STACK.TabIndex = 0
        Me.FRM_STACK.TabStop = False
        '
        'CMD_INS_STK
        '
        Me.CMD_INS_STK.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INS_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INS_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INS_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INS_STK.Location = New System.Drawing.Point(24, 132)
        Me.CMD_INS_STK.Name = "CMD_INS_STK"
        Me.CMD_INS_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INS_STK.Size = New System.Drawing.Size(139, 25)
        Me.CMD_INS_STK.TabIndex = 5
        Me.CMD_INS_STK.Text = "Insert"
        Me.TT.SetToolTip(Me.CMD_INS_STK, "Click To Insert An Item To The List")
        Me.CMD_INS_STK.UseVisualStyleBackColor = False
        '
        'DAT_Q_STK
        '
        Me.DAT_Q_STK.AcceptsReturn = True
        Me.DAT_Q_STK.BackColor = System.Drawing.Color.Yellow
        Me.DAT_Q_STK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q_STK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q_STK.Location = New System.Drawing.Point(524, 188)
        Me.DAT_Q_STK.MaxLength = 0
        Me.DAT_Q_STK.Multiline = True
        Me.DAT_Q_STK.Name = "DAT_Q_STK"
        Me.DAT_Q_STK.ReadOnly = True
        Me.DAT_Q_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q_STK.Size = New System.Drawing.Size(185, 22)
        Me.DAT_Q_STK.TabIndex = 25
        Me.DAT_Q_STK.TabStop = False
        Me.TT.SetToolTip(Me.DAT_Q_STK, "Calculated Value")
        '
        'DAT_PIN_STK
        '
        Me.DAT_PIN_STK.AcceptsReturn = True
        Me.DAT_PIN_STK.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PIN_STK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PIN_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PIN_STK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PIN_STK.Location = New System.Drawing.Point(524, 116)
        Me.DAT_PIN_STK.MaxLength = 0
        Me.DAT_PIN_STK.Multiline = True
        Me.DAT_PIN_STK.Name = "DAT_PIN_STK"
        Me.DAT_PIN_STK.ReadOnly = True
        Me.DAT_PIN_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PIN_STK.Size = New System.Drawing.Size(185, 22)
        Me.DAT_PIN_STK.TabIndex = 19
        Me.DAT_PIN_STK.TabStop = False
        Me.TT.SetToolTip(Me.DAT_PIN_STK, "Calculated Value")
        '
        'CMD_CLR_STK
        '
        Me.CMD_CLR_STK.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLR_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLR_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLR_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLR_STK.Location = New System.Drawing.Point(167, 132)
        Me.CMD_CLR_STK.Name = "CMD_CLR_STK"
        Me.CMD_CLR_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLR_STK.Size = New System.Drawing.Size(139, 25)
        Me.CMD_CLR_STK.TabIndex = 6
        Me.CMD_CLR_STK.Text = "Clear"
        Me.TT.SetToolTip(Me.CMD_CLR_STK, "Click To Clear The List")
        Me.CMD_CLR_STK.UseVisualStyleBackColor = False
        '
        'CMD_DEL_STK
        '
        Me.CMD_DEL_STK.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_DEL_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_DEL_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_DEL_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_DEL_STK.Location = New System.Drawing.Point(167, 104)
        Me.CMD_DEL_STK.Name = "CMD_DEL_STK"
        Me.CMD_DEL_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_DEL_STK.Size = New System.Drawing.Size(139, 25)
        Me.CMD_DEL_STK.TabIndex = 4
        Me.CMD_DEL_STK.Text = "Delete"
        Me.TT.SetToolTip(Me.CMD_DEL_STK, "Click To Delete The Selected Item From The List")
        Me.CMD_DEL_STK.UseVisualStyleBackColor = False
        '
        'CMD_ADD_STK
        '
        Me.CMD_ADD_STK.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_ADD_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ADD_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ADD_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ADD_STK.Location = New System.Drawing.Point(24, 104)
        Me.CMD_ADD_STK.Name = "CMD_ADD_STK"
        Me.CMD_ADD_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ADD_STK.Size = New System.Drawing.Size(139, 25)
        Me.CMD_ADD_STK.TabIndex = 3
        Me.CMD_ADD_STK.Text = "Add"
        Me.TT.SetToolTip(Me.CMD_ADD_STK, "Click To Add An Item To The List")
        Me.CMD_ADD_STK.UseVisualStyleBackColor = False
        '
        'COMP_STACK
        '
        Me.COMP_STACK.BackColor = System.Drawing.SystemColors.Window
        Me.COMP_STACK.Cursor = System.Windows.Forms.Cursors.Default
        Me.COMP_STACK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMP_STACK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.COMP_STACK.ItemHeight = 14
        Me.COMP_STACK.Location = New System.Drawing.Point(24, 36)
        Me.COMP_STACK.Name = "COMP_STACK"
        Me.COMP_STACK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.COMP_STACK.Size = New System.Drawing.Size(281, 60)
        Me.COMP_STACK.TabIndex = 2
        Me.TT.SetToolTip(Me.COMP_STACK, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        '
        'DAT_PVENT
        '
        Me.DAT_PVENT.AcceptsReturn = True
        Me.DAT_PVENT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PVENT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PVENT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PVENT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PVENT.Location = New System.Drawing.Point(540, 56)
        Me.DAT_PVENT.MaxLength = 0
        Me.DAT_PVENT.Multiline = True
        Me.DAT_PVENT.Name = "DAT_PVENT"
        Me.DAT_PVENT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PVENT.Size = New System.Drawing.Size(73, 22)
        Me.DAT_PVENT.TabIndex = 15
        Me.TT.SetToolTip(Me.DAT_PVENT, "Type A Value")
        '
        'CK_PATM
        '
        Me.CK_PATM.AutoSize = True
        Me.CK_PATM.BackColor = System.Drawing.SystemColors.Control
        Me.CK_PATM.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_PATM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_PATM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_PATM.Location = New System.Drawing.Point(540, 38)
        Me.CK_PATM.Name = "CK_PATM"
        Me.CK_PATM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_PATM.Size = New System.Drawing.Size(166, 18)
        Me.CK_PATM.TabIndex = 14
        Me.CK_PATM.Text = "Set To Atmospheric Pressure"
        Me.TT.SetToolTip(Me.CK_PATM, "Select To Set The Outlet Pressure To The Atmospheric Pressure")
        Me.CK_PATM.UseVisualStyleBackColor = False
        '
        'DAT_LST_EQ_STK
        '
        Me.DAT_LST_EQ_STK.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_EQ_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_EQ_STK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DAT_LST_EQ_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_EQ_STK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_EQ_STK.Location = New System.Drawing.Point(140, 188)
        Me.DAT_LST_EQ_STK.Name = "DAT_LST_EQ_STK"
        Me.DAT_LST_EQ_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_EQ_STK.Size = New System.Drawing.Size(165, 22)
        Me.DAT_LST_EQ_STK.TabIndex = 11
        Me.TT.SetToolTip(Me.DAT_LST_EQ_STK, "Select An Item From The List")
        '
        'DAT_VEL_STK
        '
        Me.DAT_VEL_STK.AcceptsReturn = True
        Me.DAT_VEL_STK.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VEL_STK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VEL_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VEL_STK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VEL_STK.Location = New System.Drawing.Point(524, 212)
        Me.DAT_VEL_STK.MaxLength = 0
        Me.DAT_VEL_STK.Multiline = True
        Me.DAT_VEL_STK.Name = "DAT_VEL_STK"
        Me.DAT_VEL_STK.ReadOnly = True
        Me.DAT_VEL_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VEL_STK.Size = New System.Drawing.Size(185, 22)
        Me.DAT_VEL_STK.TabIndex = 27
        Me.DAT_VEL_STK.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VEL_STK, "Calculated Value")
        '
        'DAT_EFF_STK
        '
        Me.DAT_EFF_STK.AcceptsReturn = True
        Me.DAT_EFF_STK.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_EFF_STK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_EFF_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_EFF_STK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_EFF_STK.Location = New System.Drawing.Point(140, 164)
        Me.DAT_EFF_STK.MaxLength = 0
        Me.DAT_EFF_STK.Multiline = True
        Me.DAT_EFF_STK.Name = "DAT_EFF_STK"
        Me.DAT_EFF_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_EFF_STK.Size = New System.Drawing.Size(73, 22)
        Me.DAT_EFF_STK.TabIndex = 8
        Me.TT.SetToolTip(Me.DAT_EFF_STK, "Type A Value")
        '
        'DAT_POUT_STK
        '
        Me.DAT_POUT_STK.AcceptsReturn = True
        Me.DAT_POUT_STK.BackColor = System.Drawing.Color.Yellow
        Me.DAT_POUT_STK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_POUT_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_POUT_STK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_POUT_STK.Location = New System.Drawing.Point(524, 140)
        Me.DAT_POUT_STK.MaxLength = 0
        Me.DAT_POUT_STK.Multiline = True
        Me.DAT_POUT_STK.Name = "DAT_POUT_STK"
        Me.DAT_POUT_STK.ReadOnly = True
        Me.DAT_POUT_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_POUT_STK.Size = New System.Drawing.Size(185, 22)
        Me.DAT_POUT_STK.TabIndex = 21
        Me.DAT_POUT_STK.TabStop = False
        Me.TT.SetToolTip(Me.DAT_POUT_STK, "Calculated Value")
        '
        'DAT_T_STK
        '
        Me.DAT_T_STK.AcceptsReturn = True
        Me.DAT_T_STK.BackColor = System.Drawing.Color.Yellow
        Me.DAT_T_STK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T_STK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T_STK.Location = New System.Drawing.Point(524, 164)
        Me.DAT_T_STK.MaxLength = 0
        Me.DAT_T_STK.Multiline = True
        Me.DAT_T_STK.Name = "DAT_T_STK"
        Me.DAT_T_STK.ReadOnly = True
        Me.DAT_T_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T_STK.Size = New System.Drawing.Size(185, 22)
        Me.DAT_T_STK.TabIndex = 23
        Me.DAT_T_STK.TabStop = False
        Me.TT.SetToolTip(Me.DAT_T_STK, "Calculated Value")
        '
        'CMD_BACK6
        '
        Me.CMD_BACK6.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK6.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK6.Location = New System.Drawing.Point(16, 292)
        Me.CMD_BACK6.Name = "CMD_BACK6"
        Me.CMD_BACK6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK6.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK6.TabIndex = 28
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
        Me.CMD_NEXT6.Location = New System.Drawing.Point(652, 292)
        Me.CMD_NEXT6.Name = "CMD_NEXT6"
        Me.CMD_NEXT6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT6.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT6.TabIndex = 29
        Me.CMD_NEXT6.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT6, "Click To Display The Next Data Tab")
        Me.CMD_NEXT6.UseVisualStyleBackColor = False
        '
        'LBL_COND_STK
        '
        Me.LBL_COND_STK.AutoSize = True
        Me.LBL_COND_STK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_COND_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_COND_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COND_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_COND_STK.Location = New System.Drawing.Point(382, 16)
        Me.LBL_COND_STK.Name = "LBL_COND_STK"
        Me.LBL_COND_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_COND_STK.Size = New System.Drawing.Size(93, 14)
        Me.LBL_COND_STK.TabIndex = 12
        Me.LBL_COND_STK.Text = "Flow Conditions..."
        '
        'LBL_Q_STK
        '
        Me.LBL_Q_STK.AutoSize = True
        Me.LBL_Q_STK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Q_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Q_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Q_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Q_STK.Location = New System.Drawing.Point(390, 192)
        Me.LBL_Q_STK.Name = "LBL_Q_STK"
        Me.LBL_Q_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Q_STK.Size = New System.Drawing.Size(59, 14)
        Me.LBL_Q_STK.TabIndex = 24
        Me.LBL_Q_STK.Text = "Flow Rate:"
        '
        'LBL_PIN_STK
        '
        Me.LBL_PIN_STK.AutoSize = True
        Me.LBL_PIN_STK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PIN_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PIN_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PIN_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PIN_STK.Location = New System.Drawing.Point(390, 120)
        Me.LBL_PIN_STK.Name = "LBL_PIN_STK"
        Me.LBL_PIN_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PIN_STK.Size = New System.Drawing.Size(76, 14)
        Me.LBL_PIN_STK.TabIndex = 18
        Me.LBL_PIN_STK.Text = "Inlet Pressure:"
        '
        'LBL_PVENT
        '
        Me.LBL_PVENT.AutoSize = True
        Me.LBL_PVENT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PVENT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PVENT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PVENT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PVENT.Location = New System.Drawing.Point(390, 40)
        Me.LBL_PVENT.Name = "LBL_PVENT"
        Me.LBL_PVENT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PVENT.Size = New System.Drawing.Size(85, 14)
        Me.LBL_PVENT.TabIndex = 13
        Me.LBL_PVENT.Text = "Outlet Pressure:"
        '
        'LBL_COMP_STK
        '
        Me.LBL_COMP_STK.AutoSize = True
        Me.LBL_COMP_STK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_COMP_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_COMP_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COMP_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_COMP_STK.Location = New System.Drawing.Point(16, 16)
        Me.LBL_COMP_STK.Name = "LBL_COMP_STK"
        Me.LBL_COMP_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_COMP_STK.Size = New System.Drawing.Size(76, 14)
        Me.LBL_COMP_STK.TabIndex = 1
        Me.LBL_COMP_STK.Text = "Components..."
        '
        'UNITS_PVENT
        '
        Me.UNITS_PVENT.AutoSize = True
        Me.UNITS_PVENT.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_PVENT.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_PVENT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_PVENT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_PVENT.Location = New System.Drawing.Point(624, 60)
        Me.UNITS_PVENT.Name = "UNITS_PVENT"
        Me.UNITS_PVENT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_PVENT.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_PVENT.TabIndex = 16
        Me.UNITS_PVENT.Text = "Units"
        '
        'LBL_EQ_STK
        '
        Me.LBL_EQ_STK.AutoSize = True
        Me.LBL_EQ_STK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EQ_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EQ_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EQ_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EQ_STK.Location = New System.Drawing.Point(24, 192)
        Me.LBL_EQ_STK.Name = "LBL_EQ_STK"
        Me.LBL_EQ_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EQ_STK.Size = New System.Drawing.Size(101, 14)
        Me.LBL_EQ_STK.TabIndex = 10
        Me.LBL_EQ_STK.Text = "Pipe Flow Equation:"
        '
        'LBL_VEL_STK
        '
        Me.LBL_VEL_STK.AutoSize = True
        Me.LBL_VEL_STK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VEL_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VEL_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VEL_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VEL_STK.Location = New System.Drawing.Point(390, 216)
        Me.LBL_VEL_STK.Name = "LBL_VEL_STK"
        Me.LBL_VEL_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VEL_STK.Size = New System.Drawing.Size(95, 14)
        Me.LBL_VEL_STK.TabIndex = 26
        Me.LBL_VEL_STK.Text = "Maximum Velocity:"
        '
        'LBL_CALC_STK
        '
        Me.LBL_CALC_STK.AutoSize = True
        Me.LBL_CALC_STK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC_STK.Location = New System.Drawing.Point(382, 96)
        Me.LBL_CALC_STK.Name = "LBL_CALC_STK"
        Me.LBL_CALC_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC_STK.Size = New System.Drawing.Size(102, 14)
        Me.LBL_CALC_STK.TabIndex = 17
        Me.LBL_CALC_STK.Text = "Calculated Values..."
        '
        'LBL_EFF_STK
        '
        Me.LBL_EFF_STK.AutoSize = True
        Me.LBL_EFF_STK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EFF_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EFF_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EFF_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EFF_STK.Location = New System.Drawing.Point(24, 168)
        Me.LBL_EFF_STK.Name = "LBL_EFF_STK"
        Me.LBL_EFF_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EFF_STK.Size = New System.Drawing.Size(81, 14)
        Me.LBL_EFF_STK.TabIndex = 7
        Me.LBL_EFF_STK.Text = "Pipe Efficiency:"
        '
        'LBL_POUT_STK
        '
        Me.LBL_POUT_STK.AutoSize = True
        Me.LBL_POUT_STK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_POUT_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_POUT_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_POUT_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_POUT_STK.Location = New System.Drawing.Point(390, 144)
        Me.LBL_POUT_STK.Name = "LBL_POUT_STK"
        Me.LBL_POUT_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_POUT_STK.Size = New System.Drawing.Size(85, 14)
        Me.LBL_POUT_STK.TabIndex = 20
        Me.LBL_POUT_STK.Text = "Outlet Pressure:"
        '
        'LBL_T_STK
        '
        Me.LBL_T_STK.AutoSize = True
        Me.LBL_T_STK.BackColor = System.Drawing.Color.Transparent
        Me.LBL_T_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_T_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_T_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_T_STK.Location = New System.Drawing.Point(390, 168)
        Me.LBL_T_STK.Name = "LBL_T_STK"
        Me.LBL_T_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_T_STK.Size = New System.Drawing.Size(111, 14)
        Me.LBL_T_STK.TabIndex = 22
        Me.LBL_T_STK.Text = "Flowing Temperature:"
        '
        'UNITS_EFF_STK
        '
        Me.UNITS_EFF_STK.AutoSize = True
        Me.UNITS_EFF_STK.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_EFF_STK.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_EFF_STK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_EFF_STK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_EFF_STK.Location = New System.Drawing.Point(220, 168)
        Me.UNITS_EFF_STK.Name = "UNITS_EFF_STK"
        Me.UNITS_EFF_STK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_EFF_STK.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_EFF_STK.TabIndex = 9
        Me.UNITS_EFF_STK.Text = "Units"
        '
        'ShapeContainer7
        '
        Me.ShapeContainer7.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer7.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer7.Name = "ShapeContainer7"
        Me.ShapeContainer7.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._Line1_3, Me._Line1_8})
        Me.ShapeContainer7.Size = New System.Drawing.Size(733, 315)
        Me.ShapeContainer7.TabIndex = 0
        Me.ShapeContainer7.TabStop = False
        '
        '_Line1_3
        '
        Me._Line1_3.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line1_3.Enabled = False
        Me._Line1_3.Name = "_Line1_3"
        Me._Line1_3.X1 = 354
        Me._Line1_3.X2 = 354
        Me._Line1_3.Y1 = 3
        Me._Line1_3.Y2 = 255
        '
        '_Line1_8
        '
        Me._Line1_8.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line1_8.Enabled = False
        Me._Line1_8.Name = "_Line1_8"
        Me._Line1_8.X1 = 714
        Me._Line1_8.X2 = 364
        Me._Line1_8.Y1 = 75
        Me._Line1_8.Y2 = 75
        '
        'TB_OUTLET
        '
        Me.TB_OUTLET.Controls.Add(Me.FRM_OUTLET)
        Me.TB_OUTLET.Location = New System.Drawing.Point(4, 22)
        Me.TB_OUTLET.Name = "TB_OUTLET"
        Me.TB_OUTLET.Size = New System.Drawing.Size(747, 339)
        Me.TB_OUTLET.TabIndex = 6
        Me.TB_OUTLET.Text = "Outlet Piping"
        '
        'FRM_OUTLET
        '
        Me.FRM_OUTLET.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_OUTLET.Controls.Add(Me.UNIT_LST_QUS)
        Me.FRM_OUTLET.Controls.Add(Me.DAT_QMIN_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.COMP_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.CMD_ADD_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.CMD_DEL_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.CMD_INS_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.CMD_CLR_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.DAT_POUT_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.DAT_PIN_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.DAT_Q_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.DAT_QMAX_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.DAT_VEL_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.DAT_T_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.CMD_BACK7)
        Me.FRM_OUTLET.Controls.Add(Me.CMD_NEXT7)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_QMAX_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_COMP_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_POUT_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_PIN_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_CALC_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_Q_DOWN)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_Q_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_QMIN_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.UNITS_Q_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_VEL_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_T_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.ShapeContainer8)
        Me.FRM_OUTLET.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_OUTLET.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_OUTLET.Location = New System.Drawing.Point(8, 4)
        Me.FRM_OUTLET.Name = "FRM_OUTLET"
        Me.FRM_OUTLET.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_OUTLET.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_OUTLET.Size = New System.Drawing.Size(733, 328)
        Me.FRM_OUTLET.TabIndex = 0
        Me.FRM_OUTLET.TabStop = False
        '
        'UNIT_LST_QUS
        '
        Me.UNIT_LST_QUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_QUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_QUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_QUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_QUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_QUS.Location = New System.Drawing.Point(620, 36)
        Me.UNIT_LST_QUS.Name = "UNIT_LST_QUS"
        Me.UNIT_LST_QUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_QUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_QUS.TabIndex = 10
        Me.TT.SetToolTip(Me.UNIT_LST_QUS, "Dimensionsal Units - Select A Unit From The List")
        '
        'DAT_QMIN_OUT
        '
        Me.DAT_QMIN_OUT.AcceptsReturn = True
        Me.DAT_QMIN_OUT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_QMIN_OUT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_QMIN_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_QMIN_OUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_QMIN_OUT.Location = New System.Drawing.Point(540, 36)
        Me.DAT_QMIN_OUT.MaxLength = 0
        Me.DAT_QMIN_OUT.Multiline = True
        Me.DAT_QMIN_OUT.Name = "DAT_QMIN_OUT"
        Me.DAT_QMIN_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_QMIN_OUT.Size = New System.Drawing.Size(77, 22)
        Me.DAT_QMIN_OUT.TabIndex = 9
        Me.TT.SetToolTip(Me.DAT_QMIN_OUT, "Type A Value")
        '
        'COMP_OUT
        '
        Me.COMP_OUT.BackColor = System.Drawing.SystemColors.Window
        Me.COMP_OUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.COMP_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMP_OUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.COMP_OUT.ItemHeight = 14
        Me.COMP_OUT.Location = New System.Drawing.Point(24, 36)
        Me.COMP_OUT.Name = "COMP_OUT"
        Me.COMP_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.COMP_OUT.Size = New System.Drawing.Size(281, 60)
        Me.COMP_OUT.TabIndex = 2
        Me.TT.SetToolTip(Me.COMP_OUT, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        '
        'CMD_ADD_OUT
        '
        Me.CMD_ADD_OUT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_ADD_OUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ADD_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ADD_OUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ADD_OUT.Location = New System.Drawing.Point(24, 104)
        Me.CMD_ADD_OUT.Name = "CMD_ADD_OUT"
        Me.CMD_ADD_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ADD_OUT.Size = New System.Drawing.Size(139, 25)
        Me.CMD_ADD_OUT.TabIndex = 3
        Me.CMD_ADD_OUT.Text = "Add"
        Me.TT.SetToolTip(Me.CMD_ADD_OUT, "Click To Add An Item To The List")
        Me.CMD_ADD_OUT.UseVisualStyleBackColor = False
        '
        'CMD_DEL_OUT
        '
        Me.CMD_DEL_OUT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_DEL_OUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_DEL_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_DEL_OUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_DEL_OUT.Location = New System.Drawing.Point(167, 104)
        Me.CMD_DEL_OUT.Name = "CMD_DEL_OUT"
        Me.CMD_DEL_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_DEL_OUT.Size = New System.Drawing.Size(139, 25)
        Me.CMD_DEL_OUT.TabIndex = 4
        Me.CMD_DEL_OUT.Text = "Delete"
        Me.TT.SetToolTip(Me.CMD_DEL_OUT, "Click To Delete The Selected Item From The List")
        Me.CMD_DEL_OUT.UseVisualStyleBackColor = False
        '
        'CMD_INS_OUT
        '
        Me.CMD_INS_OUT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INS_OUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INS_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INS_OUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INS_OUT.Location = New System.Drawing.Point(24, 132)
        Me.CMD_INS_OUT.Name = "CMD_INS_OUT"
        Me.CMD_INS_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INS_OUT.Size = New System.Drawing.Size(139, 25)
        Me.CMD_INS_OUT.TabIndex = 5
        Me.CMD_INS_OUT.Text = "Insert"
        Me.TT.SetToolTip(Me.CMD_INS_OUT, "Click To Insert An Item To The List")
        Me.CMD_INS_OUT.UseVisualStyleBackColor = False
        '
        'CMD_CLR_OUT
        '
        Me.CMD_CLR_OUT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLR_OUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLR_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLR_OUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLR_OUT.Location = New System.Drawing.Point(167, 132)
        Me.CMD_CLR_OUT.Name = "CMD_CLR_OUT"
        Me.CMD_CLR_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLR_OUT.Size = New System.Drawing.Size(139, 25)
        Me.CMD_CLR_OUT.TabIndex = 6
        Me.CMD_CLR_OUT.Text = "Clear"
        Me.TT.SetToolTip(Me.CMD_CLR_OUT, "Click To Clear The List")
        Me.CMD_CLR_OUT.UseVisualStyleBackColor = False
        '
        'DAT_POUT_OUT
        '
        Me.DAT_POUT_OUT.AcceptsReturn = True
        Me.DAT_POUT_OUT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_POUT_OUT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_POUT_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_POUT_OUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_POUT_OUT.Location = New System.Drawing.Point(524, 144)
        Me.DAT_POUT_OUT.MaxLength = 0
        Me.DAT_POUT_OUT.Multiline = True
        Me.DAT_POUT_OUT.Name = "DAT_POUT_OUT"
        Me.DAT_POUT_OUT.ReadOnly = True
        Me.DAT_POUT_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_POUT_OUT.Size = New System.Drawing.Size(185, 22)
        Me.DAT_POUT_OUT.TabIndex = 18
        Me.DAT_POUT_OUT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_POUT_OUT, "Calculated Value")
        '
        'DAT_PIN_OUT
        '
        Me.DAT_PIN_OUT.AcceptsReturn = True
        Me.DAT_PIN_OUT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PIN_OUT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PIN_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PIN_OUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PIN_OUT.Location = New System.Drawing.Point(524, 120)
        Me.DAT_PIN_OUT.MaxLength = 0
        Me.DAT_PIN_OUT.Multiline = True
        Me.DAT_PIN_OUT.Name = "DAT_PIN_OUT"
        Me.DAT_PIN_OUT.ReadOnly = True
        Me.DAT_PIN_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PIN_OUT.Size = New System.Drawing.Size(185, 22)
        Me.DAT_PIN_OUT.TabIndex = 16
        Me.DAT_PIN_OUT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_PIN_OUT, "Calculated Value")
        '
        'DAT_Q_OUT
        '
        Me.DAT_Q_OUT.AcceptsReturn = True
        Me.DAT_Q_OUT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_Q_OUT.Cursor = System.Windows.Forms.Cursors.IBeam
    End Sub
End Class
