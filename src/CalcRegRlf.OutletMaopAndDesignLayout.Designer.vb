Partial Class CalcRegRlf
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Me.DAT_Q_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q_OUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q_OUT.Location = New System.Drawing.Point(524, 192)
        Me.DAT_Q_OUT.MaxLength = 0
        Me.DAT_Q_OUT.Multiline = True
        Me.DAT_Q_OUT.Name = "DAT_Q_OUT"
        Me.DAT_Q_OUT.ReadOnly = True
        Me.DAT_Q_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q_OUT.Size = New System.Drawing.Size(185, 22)
        Me.DAT_Q_OUT.TabIndex = 22
        Me.DAT_Q_OUT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_Q_OUT, "Calculated Value")
        Me.DAT_QMAX_OUT.AcceptsReturn = True
        Me.DAT_QMAX_OUT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_QMAX_OUT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_QMAX_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_QMAX_OUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_QMAX_OUT.Location = New System.Drawing.Point(540, 60)
        Me.DAT_QMAX_OUT.MaxLength = 0
        Me.DAT_QMAX_OUT.Multiline = True
        Me.DAT_QMAX_OUT.Name = "DAT_QMAX_OUT"
        Me.DAT_QMAX_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_QMAX_OUT.Size = New System.Drawing.Size(77, 22)
        Me.DAT_QMAX_OUT.TabIndex = 12
        Me.TT.SetToolTip(Me.DAT_QMAX_OUT, "Type A Value")
        Me.DAT_VEL_OUT.AcceptsReturn = True
        Me.DAT_VEL_OUT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VEL_OUT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VEL_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VEL_OUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VEL_OUT.Location = New System.Drawing.Point(524, 216)
        Me.DAT_VEL_OUT.MaxLength = 0
        Me.DAT_VEL_OUT.Multiline = True
        Me.DAT_VEL_OUT.Name = "DAT_VEL_OUT"
        Me.DAT_VEL_OUT.ReadOnly = True
        Me.DAT_VEL_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VEL_OUT.Size = New System.Drawing.Size(185, 22)
        Me.DAT_VEL_OUT.TabIndex = 24
        Me.DAT_VEL_OUT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VEL_OUT, "Calculated Value")
        Me.DAT_T_OUT.AcceptsReturn = True
        Me.DAT_T_OUT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_T_OUT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T_OUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T_OUT.Location = New System.Drawing.Point(524, 168)
        Me.DAT_T_OUT.MaxLength = 0
        Me.DAT_T_OUT.Multiline = True
        Me.DAT_T_OUT.Name = "DAT_T_OUT"
        Me.DAT_T_OUT.ReadOnly = True
        Me.DAT_T_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T_OUT.Size = New System.Drawing.Size(185, 22)
        Me.DAT_T_OUT.TabIndex = 20
        Me.DAT_T_OUT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_T_OUT, "Calculated Value")
        Me.CMD_BACK7.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK7.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK7.Location = New System.Drawing.Point(16, 292)
        Me.CMD_BACK7.Name = "CMD_BACK7"
        Me.CMD_BACK7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK7.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK7.TabIndex = 25
        Me.CMD_BACK7.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK7, "Click To Display The Previous Data Tab")
        Me.CMD_BACK7.UseVisualStyleBackColor = False
        Me.CMD_NEXT7.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT7.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT7.Location = New System.Drawing.Point(652, 292)
        Me.CMD_NEXT7.Name = "CMD_NEXT7"
        Me.CMD_NEXT7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT7.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT7.TabIndex = 26
        Me.CMD_NEXT7.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT7, "Click To Display The Next Data Tab")
        Me.CMD_NEXT7.UseVisualStyleBackColor = False
        Me.LBL_QMAX_OUT.AutoSize = True
        Me.LBL_QMAX_OUT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_QMAX_OUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_QMAX_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_QMAX_OUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_QMAX_OUT.Location = New System.Drawing.Point(390, 64)
        Me.LBL_QMAX_OUT.Name = "LBL_QMAX_OUT"
        Me.LBL_QMAX_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_QMAX_OUT.Size = New System.Drawing.Size(106, 14)
        Me.LBL_QMAX_OUT.TabIndex = 11
        Me.LBL_QMAX_OUT.Text = "Maximum Flow Rate:"
        Me.LBL_COMP_OUT.AutoSize = True
        Me.LBL_COMP_OUT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_COMP_OUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_COMP_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COMP_OUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_COMP_OUT.Location = New System.Drawing.Point(16, 16)
        Me.LBL_COMP_OUT.Name = "LBL_COMP_OUT"
        Me.LBL_COMP_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_COMP_OUT.Size = New System.Drawing.Size(76, 14)
        Me.LBL_COMP_OUT.TabIndex = 1
        Me.LBL_COMP_OUT.Text = "Components..."
        Me.LBL_POUT_OUT.AutoSize = True
        Me.LBL_POUT_OUT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_POUT_OUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_POUT_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_POUT_OUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_POUT_OUT.Location = New System.Drawing.Point(390, 148)
        Me.LBL_POUT_OUT.Name = "LBL_POUT_OUT"
        Me.LBL_POUT_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_POUT_OUT.Size = New System.Drawing.Size(85, 14)
        Me.LBL_POUT_OUT.TabIndex = 17
        Me.LBL_POUT_OUT.Text = "Outlet Pressure:"
        Me.LBL_PIN_OUT.AutoSize = True
        Me.LBL_PIN_OUT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PIN_OUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PIN_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PIN_OUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PIN_OUT.Location = New System.Drawing.Point(390, 124)
        Me.LBL_PIN_OUT.Name = "LBL_PIN_OUT"
        Me.LBL_PIN_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PIN_OUT.Size = New System.Drawing.Size(76, 14)
        Me.LBL_PIN_OUT.TabIndex = 15
        Me.LBL_PIN_OUT.Text = "Inlet Pressure:"
        Me.LBL_CALC_OUT.AutoSize = True
        Me.LBL_CALC_OUT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC_OUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC_OUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC_OUT.Location = New System.Drawing.Point(382, 100)
        Me.LBL_CALC_OUT.Name = "LBL_CALC_OUT"
        Me.LBL_CALC_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC_OUT.Size = New System.Drawing.Size(102, 14)
        Me.LBL_CALC_OUT.TabIndex = 14
        Me.LBL_CALC_OUT.Text = "Calculated Values..."
        Me.LBL_Q_DOWN.AutoSize = True
        Me.LBL_Q_DOWN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Q_DOWN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Q_DOWN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Q_DOWN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Q_DOWN.Location = New System.Drawing.Point(382, 16)
        Me.LBL_Q_DOWN.Name = "LBL_Q_DOWN"
        Me.LBL_Q_DOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Q_DOWN.Size = New System.Drawing.Size(136, 14)
        Me.LBL_Q_DOWN.TabIndex = 7
        Me.LBL_Q_DOWN.Text = "Downstream Flow Rates..."
        Me.LBL_Q_OUT.AutoSize = True
        Me.LBL_Q_OUT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Q_OUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Q_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Q_OUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Q_OUT.Location = New System.Drawing.Point(390, 196)
        Me.LBL_Q_OUT.Name = "LBL_Q_OUT"
        Me.LBL_Q_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Q_OUT.Size = New System.Drawing.Size(59, 14)
        Me.LBL_Q_OUT.TabIndex = 21
        Me.LBL_Q_OUT.Text = "Flow Rate:"
        Me.LBL_QMIN_OUT.AutoSize = True
        Me.LBL_QMIN_OUT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_QMIN_OUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_QMIN_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_QMIN_OUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_QMIN_OUT.Location = New System.Drawing.Point(390, 40)
        Me.LBL_QMIN_OUT.Name = "LBL_QMIN_OUT"
        Me.LBL_QMIN_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_QMIN_OUT.Size = New System.Drawing.Size(102, 14)
        Me.LBL_QMIN_OUT.TabIndex = 8
        Me.LBL_QMIN_OUT.Text = "Minimum Flow Rate:"
        Me.UNITS_Q_OUT.AutoSize = True
        Me.UNITS_Q_OUT.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_Q_OUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_Q_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_Q_OUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_Q_OUT.Location = New System.Drawing.Point(624, 64)
        Me.UNITS_Q_OUT.Name = "UNITS_Q_OUT"
        Me.UNITS_Q_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_Q_OUT.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_Q_OUT.TabIndex = 13
        Me.UNITS_Q_OUT.Text = "Units"
        Me.LBL_VEL_OUT.AutoSize = True
        Me.LBL_VEL_OUT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VEL_OUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VEL_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VEL_OUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VEL_OUT.Location = New System.Drawing.Point(390, 220)
        Me.LBL_VEL_OUT.Name = "LBL_VEL_OUT"
        Me.LBL_VEL_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VEL_OUT.Size = New System.Drawing.Size(95, 14)
        Me.LBL_VEL_OUT.TabIndex = 23
        Me.LBL_VEL_OUT.Text = "Maximum Velocity:"
        Me.LBL_T_OUT.AutoSize = True
        Me.LBL_T_OUT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_T_OUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_T_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_T_OUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_T_OUT.Location = New System.Drawing.Point(390, 172)
        Me.LBL_T_OUT.Name = "LBL_T_OUT"
        Me.LBL_T_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_T_OUT.Size = New System.Drawing.Size(111, 14)
        Me.LBL_T_OUT.TabIndex = 19
        Me.LBL_T_OUT.Text = "Flowing Temperature:"
        Me.ShapeContainer8.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer8.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer8.Name = "ShapeContainer8"
        Me.ShapeContainer8.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._Line1_6, Me._Line1_7})
        Me.ShapeContainer8.Size = New System.Drawing.Size(733, 315)
        Me.ShapeContainer8.TabIndex = 0
        Me.ShapeContainer8.TabStop = False
        Me._Line1_6.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line1_6.Enabled = False
        Me._Line1_6.Name = "_Line1_6"
        Me._Line1_6.X1 = 354
        Me._Line1_6.X2 = 354
        Me._Line1_6.Y1 = 3
        Me._Line1_6.Y2 = 251
        Me._Line1_7.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line1_7.Enabled = False
        Me._Line1_7.Name = "_Line1_7"
        Me._Line1_7.X1 = 714
        Me._Line1_7.X2 = 364
        Me._Line1_7.Y1 = 79
        Me._Line1_7.Y2 = 79
        Me.TB_COMP.Controls.Add(Me.FRM_QCOMP)
        Me.TB_COMP.Controls.Add(Me.FRM_PCOMP)
        Me.TB_COMP.Location = New System.Drawing.Point(4, 22)
        Me.TB_COMP.Name = "TB_COMP"
        Me.TB_COMP.Size = New System.Drawing.Size(747, 339)
        Me.TB_COMP.TabIndex = 7
        Me.TB_COMP.Text = "Compliance"
        Me.FRM_QCOMP.Controls.Add(Me.DAT_REGCAP)
        Me.FRM_QCOMP.Controls.Add(Me.DAT_RLFCAP)
        Me.FRM_QCOMP.Controls.Add(Me.LBL_REGCAP)
        Me.FRM_QCOMP.Controls.Add(Me.LBL_RLFCAP)
        Me.FRM_QCOMP.Location = New System.Drawing.Point(8, 4)
        Me.FRM_QCOMP.Name = "FRM_QCOMP"
        Me.FRM_QCOMP.Size = New System.Drawing.Size(733, 57)
        Me.FRM_QCOMP.TabIndex = 2
        Me.FRM_QCOMP.TabStop = False
        Me.FRM_QCOMP.Text = "Capacity..."
        Me.DAT_REGCAP.AcceptsReturn = True
        Me.DAT_REGCAP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_REGCAP.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_REGCAP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_REGCAP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_REGCAP.Location = New System.Drawing.Point(144, 20)
        Me.DAT_REGCAP.MaxLength = 0
        Me.DAT_REGCAP.Multiline = True
        Me.DAT_REGCAP.Name = "DAT_REGCAP"
        Me.DAT_REGCAP.ReadOnly = True
        Me.DAT_REGCAP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_REGCAP.Size = New System.Drawing.Size(165, 22)
        Me.DAT_REGCAP.TabIndex = 7
        Me.DAT_REGCAP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_REGCAP, "Calculated Value")
        Me.DAT_RLFCAP.AcceptsReturn = True
        Me.DAT_RLFCAP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_RLFCAP.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_RLFCAP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_RLFCAP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_RLFCAP.Location = New System.Drawing.Point(524, 20)
        Me.DAT_RLFCAP.MaxLength = 0
        Me.DAT_RLFCAP.Multiline = True
        Me.DAT_RLFCAP.Name = "DAT_RLFCAP"
        Me.DAT_RLFCAP.ReadOnly = True
        Me.DAT_RLFCAP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_RLFCAP.Size = New System.Drawing.Size(165, 22)
        Me.DAT_RLFCAP.TabIndex = 9
        Me.DAT_RLFCAP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_RLFCAP, "Calculated Value")
        Me.LBL_REGCAP.AutoSize = True
        Me.LBL_REGCAP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_REGCAP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_REGCAP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_REGCAP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_REGCAP.Location = New System.Drawing.Point(16, 24)
        Me.LBL_REGCAP.Name = "LBL_REGCAP"
        Me.LBL_REGCAP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_REGCAP.Size = New System.Drawing.Size(56, 14)
        Me.LBL_REGCAP.TabIndex = 6
        Me.LBL_REGCAP.Text = "Regulator:"
        Me.LBL_RLFCAP.AutoSize = True
        Me.LBL_RLFCAP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_RLFCAP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_RLFCAP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_RLFCAP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_RLFCAP.Location = New System.Drawing.Point(444, 24)
        Me.LBL_RLFCAP.Name = "LBL_RLFCAP"
        Me.LBL_RLFCAP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_RLFCAP.Size = New System.Drawing.Size(67, 14)
        Me.LBL_RLFCAP.TabIndex = 8
        Me.LBL_RLFCAP.Text = "Relief Valve:"
        Me.LBL_RLFCAP.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.FRM_PCOMP.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_PCOMP.Controls.Add(Me.LST_CODE)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_CODE)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_PMAOPOUT)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_PMAOPUP)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_PMAOPINT)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_CALCOUT)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_CALCUP)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_CALCINT)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_ALLOWOUT)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_ALLOWUP)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_ALLOWINT)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_MAOPINT)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_MAOPUP)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_MAOPOUT)
        Me.FRM_PCOMP.Controls.Add(Me.CMD_BACK8)
        Me.FRM_PCOMP.Controls.Add(Me.CMD_NEXT8)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_PMAOP)
        Me.FRM_PCOMP.Controls.Add(Me.UNITS_MAOPOUT)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_MAXCALC)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_MAXALLOW)
        Me.FRM_PCOMP.Controls.Add(Me.UNITS_MAOPINT)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_MAOPINT)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_MAOPUP)
        Me.FRM_PCOMP.Controls.Add(Me.UNITS_MAOPUP)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_MAOP)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_MAOPOUT)
        Me.FRM_PCOMP.Controls.Add(Me.ShapeContainer9)
        Me.FRM_PCOMP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_PCOMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_PCOMP.Location = New System.Drawing.Point(8, 64)
        Me.FRM_PCOMP.Name = "FRM_PCOMP"
        Me.FRM_PCOMP.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_PCOMP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_PCOMP.Size = New System.Drawing.Size(733, 268)
        Me.FRM_PCOMP.TabIndex = 0
        Me.FRM_PCOMP.TabStop = False
        Me.FRM_PCOMP.Text = "Pressure..."
        Me.LST_CODE.BackColor = System.Drawing.SystemColors.Window
        Me.LST_CODE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_CODE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_CODE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_CODE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_CODE.Location = New System.Drawing.Point(144, 21)
        Me.LST_CODE.Name = "LST_CODE"
        Me.LST_CODE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_CODE.Size = New System.Drawing.Size(549, 22)
        Me.LST_CODE.TabIndex = 2
        Me.TT.SetToolTip(Me.LST_CODE, "Select An Item From The List")
        Me.LBL_CODE.AutoSize = True
        Me.LBL_CODE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CODE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CODE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CODE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CODE.Location = New System.Drawing.Point(16, 24)
        Me.LBL_CODE.Name = "LBL_CODE"
        Me.LBL_CODE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CODE.Size = New System.Drawing.Size(90, 14)
        Me.LBL_CODE.TabIndex = 1
        Me.LBL_CODE.Text = "Regulatory Code:"
        Me.DAT_PMAOPOUT.AcceptsReturn = True
        Me.DAT_PMAOPOUT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PMAOPOUT.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_PMAOPOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PMAOPOUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PMAOPOUT.Location = New System.Drawing.Point(608, 128)
        Me.DAT_PMAOPOUT.MaxLength = 0
        Me.DAT_PMAOPOUT.Multiline = True
        Me.DAT_PMAOPOUT.Name = "DAT_PMAOPOUT"
        Me.DAT_PMAOPOUT.ReadOnly = True
        Me.DAT_PMAOPOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PMAOPOUT.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PMAOPOUT.TabIndex = 28
        Me.DAT_PMAOPOUT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_PMAOPOUT, "Calculated Value")
        Me.DAT_PMAOPUP.AcceptsReturn = True
        Me.DAT_PMAOPUP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PMAOPUP.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_PMAOPUP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PMAOPUP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PMAOPUP.Location = New System.Drawing.Point(608, 80)
        Me.DAT_PMAOPUP.MaxLength = 0
        Me.DAT_PMAOPUP.Multiline = True
        Me.DAT_PMAOPUP.Name = "DAT_PMAOPUP"
        Me.DAT_PMAOPUP.ReadOnly = True
        Me.DAT_PMAOPUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PMAOPUP.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PMAOPUP.TabIndex = 22
        Me.DAT_PMAOPUP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_PMAOPUP, "Calculated Value")
        Me.DAT_PMAOPINT.AcceptsReturn = True
        Me.DAT_PMAOPINT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PMAOPINT.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_PMAOPINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PMAOPINT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PMAOPINT.Location = New System.Drawing.Point(608, 104)
        Me.DAT_PMAOPINT.MaxLength = 0
        Me.DAT_PMAOPINT.Multiline = True
        Me.DAT_PMAOPINT.Name = "DAT_PMAOPINT"
        Me.DAT_PMAOPINT.ReadOnly = True
        Me.DAT_PMAOPINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PMAOPINT.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PMAOPINT.TabIndex = 25
        Me.DAT_PMAOPINT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_PMAOPINT, "Calculated Value")
        Me.DAT_CALCOUT.AcceptsReturn = True
        Me.DAT_CALCOUT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CALCOUT.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_CALCOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CALCOUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CALCOUT.Location = New System.Drawing.Point(460, 128)
        Me.DAT_CALCOUT.MaxLength = 0
        Me.DAT_CALCOUT.Multiline = True
        Me.DAT_CALCOUT.Name = "DAT_CALCOUT"
        Me.DAT_CALCOUT.ReadOnly = True
        Me.DAT_CALCOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CALCOUT.Size = New System.Drawing.Size(145, 22)
        Me.DAT_CALCOUT.TabIndex = 27
        Me.DAT_CALCOUT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CALCOUT, "Calculated Value")
        Me.DAT_CALCUP.AcceptsReturn = True
        Me.DAT_CALCUP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CALCUP.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_CALCUP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CALCUP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CALCUP.Location = New System.Drawing.Point(460, 80)
        Me.DAT_CALCUP.MaxLength = 0
        Me.DAT_CALCUP.Multiline = True
        Me.DAT_CALCUP.Name = "DAT_CALCUP"
        Me.DAT_CALCUP.ReadOnly = True
        Me.DAT_CALCUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CALCUP.Size = New System.Drawing.Size(145, 22)
        Me.DAT_CALCUP.TabIndex = 21
        Me.DAT_CALCUP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CALCUP, "Calculated Value")
        Me.DAT_CALCINT.AcceptsReturn = True
        Me.DAT_CALCINT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CALCINT.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_CALCINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CALCINT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CALCINT.Location = New System.Drawing.Point(460, 104)
        Me.DAT_CALCINT.MaxLength = 0
        Me.DAT_CALCINT.Multiline = True
        Me.DAT_CALCINT.Name = "DAT_CALCINT"
        Me.DAT_CALCINT.ReadOnly = True
        Me.DAT_CALCINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CALCINT.Size = New System.Drawing.Size(145, 22)
        Me.DAT_CALCINT.TabIndex = 24
        Me.DAT_CALCINT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CALCINT, "Calculated Value")
        Me.DAT_ALLOWOUT.AcceptsReturn = True
        Me.DAT_ALLOWOUT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_ALLOWOUT.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_ALLOWOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ALLOWOUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ALLOWOUT.Location = New System.Drawing.Point(316, 128)
        Me.DAT_ALLOWOUT.MaxLength = 0
        Me.DAT_ALLOWOUT.Multiline = True
        Me.DAT_ALLOWOUT.Name = "DAT_ALLOWOUT"
        Me.DAT_ALLOWOUT.ReadOnly = True
        Me.DAT_ALLOWOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ALLOWOUT.Size = New System.Drawing.Size(141, 22)
        Me.DAT_ALLOWOUT.TabIndex = 26
        Me.DAT_ALLOWOUT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_ALLOWOUT, "Calculated Value")
        Me.DAT_ALLOWUP.AcceptsReturn = True
        Me.DAT_ALLOWUP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_ALLOWUP.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_ALLOWUP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ALLOWUP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ALLOWUP.Location = New System.Drawing.Point(316, 80)
        Me.DAT_ALLOWUP.MaxLength = 0
        Me.DAT_ALLOWUP.Multiline = True
        Me.DAT_ALLOWUP.Name = "DAT_ALLOWUP"
        Me.DAT_ALLOWUP.ReadOnly = True
        Me.DAT_ALLOWUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ALLOWUP.Size = New System.Drawing.Size(141, 22)
        Me.DAT_ALLOWUP.TabIndex = 20
        Me.DAT_ALLOWUP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_ALLOWUP, "Calculated Value")
        Me.DAT_ALLOWINT.AcceptsReturn = True
        Me.DAT_ALLOWINT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_ALLOWINT.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_ALLOWINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ALLOWINT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ALLOWINT.Location = New System.Drawing.Point(316, 104)
        Me.DAT_ALLOWINT.MaxLength = 0
        Me.DAT_ALLOWINT.Multiline = True
        Me.DAT_ALLOWINT.Name = "DAT_ALLOWINT"
        Me.DAT_ALLOWINT.ReadOnly = True
        Me.DAT_ALLOWINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ALLOWINT.Size = New System.Drawing.Size(141, 22)
        Me.DAT_ALLOWINT.TabIndex = 23
        Me.DAT_ALLOWINT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_ALLOWINT, "Calculated Value")
        Me.DAT_MAOPINT.AcceptsReturn = True
        Me.DAT_MAOPINT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_MAOPINT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAOPINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAOPINT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAOPINT.Location = New System.Drawing.Point(144, 104)
        Me.DAT_MAOPINT.MaxLength = 0
        Me.DAT_MAOPINT.Multiline = True
        Me.DAT_MAOPINT.Name = "DAT_MAOPINT"
        Me.DAT_MAOPINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAOPINT.Size = New System.Drawing.Size(65, 22)
        Me.DAT_MAOPINT.TabIndex = 12
        Me.TT.SetToolTip(Me.DAT_MAOPINT, "Type A Value")
        Me.DAT_MAOPUP.AcceptsReturn = True
        Me.DAT_MAOPUP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_MAOPUP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAOPUP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAOPUP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAOPUP.Location = New System.Drawing.Point(144, 80)
        Me.DAT_MAOPUP.MaxLength = 0
        Me.DAT_MAOPUP.Multiline = True
        Me.DAT_MAOPUP.Name = "DAT_MAOPUP"
        Me.DAT_MAOPUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAOPUP.Size = New System.Drawing.Size(65, 22)
        Me.DAT_MAOPUP.TabIndex = 9
        Me.TT.SetToolTip(Me.DAT_MAOPUP, "Type A Value")
        Me.DAT_MAOPOUT.AcceptsReturn = True
        Me.DAT_MAOPOUT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_MAOPOUT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAOPOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAOPOUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAOPOUT.Location = New System.Drawing.Point(144, 128)
        Me.DAT_MAOPOUT.MaxLength = 0
        Me.DAT_MAOPOUT.Multiline = True
        Me.DAT_MAOPOUT.Name = "DAT_MAOPOUT"
        Me.DAT_MAOPOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAOPOUT.Size = New System.Drawing.Size(65, 22)
        Me.DAT_MAOPOUT.TabIndex = 15
        Me.TT.SetToolTip(Me.DAT_MAOPOUT, "Type A Value")
        Me.CMD_BACK8.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK8.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK8.Location = New System.Drawing.Point(16, 232)
        Me.CMD_BACK8.Name = "CMD_BACK8"
        Me.CMD_BACK8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK8.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK8.TabIndex = 29
        Me.CMD_BACK8.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK8, "Click To Display The Previous Data Tab")
        Me.CMD_BACK8.UseVisualStyleBackColor = False
        Me.CMD_NEXT8.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT8.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT8.Location = New System.Drawing.Point(652, 232)
        Me.CMD_NEXT8.Name = "CMD_NEXT8"
        Me.CMD_NEXT8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT8.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT8.TabIndex = 30
        Me.CMD_NEXT8.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT8, "Click To Display The Next Data Tab")
        Me.CMD_NEXT8.UseVisualStyleBackColor = False
        Me.LBL_PMAOP.AutoSize = True
        Me.LBL_PMAOP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PMAOP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PMAOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PMAOP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PMAOP.Location = New System.Drawing.Point(608, 64)
        Me.LBL_PMAOP.Name = "LBL_PMAOP"
        Me.LBL_PMAOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PMAOP.Size = New System.Drawing.Size(50, 14)
        Me.LBL_PMAOP.TabIndex = 19
        Me.LBL_PMAOP.Text = "% MAOP"
        Me.UNITS_MAOPOUT.AutoSize = True
        Me.UNITS_MAOPOUT.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_MAOPOUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_MAOPOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_MAOPOUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_MAOPOUT.Location = New System.Drawing.Point(212, 132)
        Me.UNITS_MAOPOUT.Name = "UNITS_MAOPOUT"
        Me.UNITS_MAOPOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_MAOPOUT.Size = New System.Drawing.Size(56, 14)
        Me.UNITS_MAOPOUT.TabIndex = 16
        Me.UNITS_MAOPOUT.Text = "Kilopascal"
        Me.LBL_MAXCALC.AutoSize = True
        Me.LBL_MAXCALC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXCALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXCALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXCALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAXCALC.Location = New System.Drawing.Point(464, 64)
        Me.LBL_MAXCALC.Name = "LBL_MAXCALC"
        Me.LBL_MAXCALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXCALC.Size = New System.Drawing.Size(104, 14)
        Me.LBL_MAXCALC.TabIndex = 18
        Me.LBL_MAXCALC.Text = "Maximum Calculated"
        Me.LBL_MAXALLOW.AutoSize = True
        Me.LBL_MAXALLOW.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXALLOW.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXALLOW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXALLOW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAXALLOW.Location = New System.Drawing.Point(320, 64)
        Me.LBL_MAXALLOW.Name = "LBL_MAXALLOW"
        Me.LBL_MAXALLOW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXALLOW.Size = New System.Drawing.Size(101, 14)
        Me.LBL_MAXALLOW.TabIndex = 17
        Me.LBL_MAXALLOW.Text = "Maximum Allowable"
        Me.UNITS_MAOPINT.AutoSize = True
        Me.UNITS_MAOPINT.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_MAOPINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_MAOPINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_MAOPINT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_MAOPINT.Location = New System.Drawing.Point(212, 108)
        Me.UNITS_MAOPINT.Name = "UNITS_MAOPINT"
        Me.UNITS_MAOPINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_MAOPINT.Size = New System.Drawing.Size(56, 14)
        Me.UNITS_MAOPINT.TabIndex = 13
        Me.UNITS_MAOPINT.Text = "Kilopascal"
        Me.LBL_MAOPINT.AutoSize = True
        Me.LBL_MAOPINT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAOPINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAOPINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAOPINT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAOPINT.Location = New System.Drawing.Point(16, 108)
        Me.LBL_MAOPINT.Name = "LBL_MAOPINT"
        Me.LBL_MAOPINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAOPINT.Size = New System.Drawing.Size(68, 14)
        Me.LBL_MAOPINT.TabIndex = 11
        Me.LBL_MAOPINT.Text = "Intermediate:"
        Me.LBL_MAOPUP.AutoSize = True
        Me.LBL_MAOPUP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAOPUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAOPUP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAOPUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAOPUP.Location = New System.Drawing.Point(16, 84)
        Me.LBL_MAOPUP.Name = "LBL_MAOPUP"
        Me.LBL_MAOPUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAOPUP.Size = New System.Drawing.Size(100, 14)
        Me.LBL_MAOPUP.TabIndex = 8
        Me.LBL_MAOPUP.Text = "Upstream (Supply):"
        Me.UNITS_MAOPUP.AutoSize = True
        Me.UNITS_MAOPUP.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_MAOPUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_MAOPUP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_MAOPUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_MAOPUP.Location = New System.Drawing.Point(212, 84)
        Me.UNITS_MAOPUP.Name = "UNITS_MAOPUP"
        Me.UNITS_MAOPUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_MAOPUP.Size = New System.Drawing.Size(56, 14)
        Me.UNITS_MAOPUP.TabIndex = 10
        Me.UNITS_MAOPUP.Text = "Kilopascal"
        Me.LBL_MAOP.AutoSize = True
        Me.LBL_MAOP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAOP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAOP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAOP.Location = New System.Drawing.Point(148, 64)
        Me.LBL_MAOP.Name = "LBL_MAOP"
        Me.LBL_MAOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAOP.Size = New System.Drawing.Size(37, 14)
        Me.LBL_MAOP.TabIndex = 3
        Me.LBL_MAOP.Text = "MAOP"
        Me.LBL_MAOPOUT.AutoSize = True
        Me.LBL_MAOPOUT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAOPOUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAOPOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAOPOUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAOPOUT.Location = New System.Drawing.Point(16, 132)
        Me.LBL_MAOPOUT.Name = "LBL_MAOPOUT"
        Me.LBL_MAOPOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAOPOUT.Size = New System.Drawing.Size(38, 14)
        Me.LBL_MAOPOUT.TabIndex = 14
        Me.LBL_MAOPOUT.Text = "Outlet:"
        Me.ShapeContainer9.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer9.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer9.Name = "ShapeContainer9"
        Me.ShapeContainer9.Size = New System.Drawing.Size(733, 255)
        Me.ShapeContainer9.TabIndex = 0
        Me.ShapeContainer9.TabStop = False
        Me.TB_DESIGN.Controls.Add(Me.FRM_DESIGN)
        Me.TB_DESIGN.Location = New System.Drawing.Point(4, 22)
        Me.TB_DESIGN.Name = "TB_DESIGN"
        Me.TB_DESIGN.Size = New System.Drawing.Size(747, 339)
        Me.TB_DESIGN.TabIndex = 8
        Me.TB_DESIGN.Text = "Design"
        Me.FRM_DESIGN.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_DESIGN.Controls.Add(Me.DAT_REQS)
        Me.FRM_DESIGN.Controls.Add(Me.LST_REQS)
        Me.FRM_DESIGN.Controls.Add(Me.DAT_LIMITS)
        Me.FRM_DESIGN.Controls.Add(Me.GRD_REQS)
        Me.FRM_DESIGN.Controls.Add(Me.GRD_LIMITS)
        Me.FRM_DESIGN.Controls.Add(Me.CMD_BACK9)
        Me.FRM_DESIGN.Controls.Add(Me.CMD_NEXT9)
        Me.FRM_DESIGN.Controls.Add(Me.DAT_DRAWING)
        Me.FRM_DESIGN.Controls.Add(Me.CMD_BROWSE)
        Me.FRM_DESIGN.Controls.Add(Me.LBL_OPLIMITS)
        Me.FRM_DESIGN.Controls.Add(Me.LBL_MINREQS)
        Me.FRM_DESIGN.Controls.Add(Me.LBL_DRAWING)
        Me.FRM_DESIGN.Controls.Add(Me.ShapeContainer10)
        Me.FRM_DESIGN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_DESIGN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_DESIGN.Location = New System.Drawing.Point(8, 4)
        Me.FRM_DESIGN.Name = "FRM_DESIGN"
        Me.FRM_DESIGN.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_DESIGN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_DESIGN.Size = New System.Drawing.Size(733, 328)
        Me.FRM_DESIGN.TabIndex = 0
        Me.FRM_DESIGN.TabStop = False
        Me.DAT_REQS.AcceptsReturn = True
        Me.DAT_REQS.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_REQS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_REQS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_REQS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_REQS.Location = New System.Drawing.Point(424, 201)
        Me.DAT_REQS.MaxLength = 0
        Me.DAT_REQS.Name = "DAT_REQS"
        Me.DAT_REQS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_REQS.Size = New System.Drawing.Size(81, 20)
        Me.DAT_REQS.TabIndex = 8
        Me.TT.SetToolTip(Me.DAT_REQS, "Type A Value")
        Me.DAT_REQS.Visible = False
        Me.LST_REQS.BackColor = System.Drawing.SystemColors.Window
        Me.LST_REQS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_REQS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_REQS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_REQS.Location = New System.Drawing.Point(424, 227)
        Me.LST_REQS.Name = "LST_REQS"
        Me.LST_REQS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_REQS.Size = New System.Drawing.Size(81, 22)
        Me.LST_REQS.TabIndex = 9
        Me.LST_REQS.Text = "Combo1"
        Me.TT.SetToolTip(Me.LST_REQS, "Select An Item From The List")
        Me.LST_REQS.Visible = False
        Me.DAT_LIMITS.AcceptsReturn = True
        Me.DAT_LIMITS.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LIMITS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_LIMITS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LIMITS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LIMITS.Location = New System.Drawing.Point(424, 67)
        Me.DAT_LIMITS.MaxLength = 0
        Me.DAT_LIMITS.Name = "DAT_LIMITS"
        Me.DAT_LIMITS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LIMITS.Size = New System.Drawing.Size(81, 20)
        Me.DAT_LIMITS.TabIndex = 2
        Me.TT.SetToolTip(Me.DAT_LIMITS, "Type A Value")
        Me.DAT_LIMITS.Visible = False
        Me.GRD_REQS.AllowUserToAddRows = False
        Me.GRD_REQS.AllowUserToDeleteRows = False
        Me.GRD_REQS.AllowUserToResizeRows = False
        Me.GRD_REQS.BackgroundColor = System.Drawing.SystemColors.Window
        Me.GRD_REQS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GRD_REQS.ColumnHeadersHeight = 22
        Me.GRD_REQS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GRD_REQS.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GRD_REQS.Location = New System.Drawing.Point(24, 196)
        Me.GRD_REQS.MultiSelect = False
        Me.GRD_REQS.Name = "GRD_REQS"
        Me.GRD_REQS.RowHeadersVisible = False
        Me.GRD_REQS.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.GRD_REQS.Size = New System.Drawing.Size(689, 85)
        Me.GRD_REQS.TabIndex = 10
        Me.GRD_LIMITS.AllowUserToAddRows = False
        Me.GRD_LIMITS.AllowUserToDeleteRows = False
        Me.GRD_LIMITS.AllowUserToResizeRows = False
        Me.GRD_LIMITS.BackgroundColor = System.Drawing.SystemColors.Window
        Me.GRD_LIMITS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GRD_LIMITS.ColumnHeadersHeight = 22
        Me.GRD_LIMITS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GRD_LIMITS.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GRD_LIMITS.Location = New System.Drawing.Point(24, 32)
        Me.GRD_LIMITS.MultiSelect = False
        Me.GRD_LIMITS.Name = "GRD_LIMITS"
        Me.GRD_LIMITS.RowHeadersVisible = False
        Me.GRD_LIMITS.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.GRD_LIMITS.Size = New System.Drawing.Size(689, 92)
        Me.GRD_LIMITS.TabIndex = 3
        Me.CMD_BACK9.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK9.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK9.Location = New System.Drawing.Point(16, 292)
        Me.CMD_BACK9.Name = "CMD_BACK9"
        Me.CMD_BACK9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK9.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK9.TabIndex = 11
        Me.CMD_BACK9.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK9, "Click To Display The Previous Data Tab")
        Me.CMD_BACK9.UseVisualStyleBackColor = False
        Me.CMD_NEXT9.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT9.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT9.Location = New System.Drawing.Point(652, 292)
        Me.CMD_NEXT9.Name = "CMD_NEXT9"
        Me.CMD_NEXT9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT9.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT9.TabIndex = 12
        Me.CMD_NEXT9.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT9, "Click To Display The Next Data Tab")
        Me.CMD_NEXT9.UseVisualStyleBackColor = False
        Me.DAT_DRAWING.AcceptsReturn = True
        Me.DAT_DRAWING.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_DRAWING.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DRAWING.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DRAWING.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DRAWING.Location = New System.Drawing.Point(124, 140)
        Me.DAT_DRAWING.MaxLength = 0
        Me.DAT_DRAWING.Multiline = True
        Me.DAT_DRAWING.Name = "DAT_DRAWING"
        Me.DAT_DRAWING.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DRAWING.Size = New System.Drawing.Size(521, 22)
        Me.DAT_DRAWING.TabIndex = 5
        Me.TT.SetToolTip(Me.DAT_DRAWING, "Type A Value Or Click 'Browse' To Display A File Selection Screen - Double-Click" &
        " To Display The Drawing")
        Me.CMD_BROWSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BROWSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BROWSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BROWSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BROWSE.Location = New System.Drawing.Point(652, 140)
        Me.CMD_BROWSE.Name = "CMD_BROWSE"
        Me.CMD_BROWSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BROWSE.Size = New System.Drawing.Size(62, 22)
        Me.CMD_BROWSE.TabIndex = 6
        Me.CMD_BROWSE.Text = "Bro&wse"
        Me.TT.SetToolTip(Me.CMD_BROWSE, "Click To Display A File Selection Screen")
        Me.CMD_BROWSE.UseVisualStyleBackColor = False
        Me.LBL_OPLIMITS.AutoSize = True
        Me.LBL_OPLIMITS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OPLIMITS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OPLIMITS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OPLIMITS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OPLIMITS.Location = New System.Drawing.Point(16, 16)
        Me.LBL_OPLIMITS.Name = "LBL_OPLIMITS"
        Me.LBL_OPLIMITS.RightToLeft = System.Windows.Forms.RightToLeft.No
    End Sub
#End Region
End Class
