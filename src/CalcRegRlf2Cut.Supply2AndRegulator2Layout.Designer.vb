Partial Class CalcRegRlf2Cut
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        '
		'LBL_Q_STK1
		'
		Me.LBL_Q_STK1.Location = New System.Drawing.Point(356, 184)
		Me.LBL_Q_STK1.Name = "LBL_Q_STK1"
		Me.LBL_Q_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_Q_STK1.Size = New System.Drawing.Size(59, 14)
		Me.LBL_Q_STK1.TabIndex = 354
		Me.LBL_Q_STK1.Text = "Flow Rate:"
		'
		'LBL_QCOND_STK1
		'
		Me.LBL_QCOND_STK1.AutoSize = True
		Me.LBL_QCOND_STK1.BackColor = System.Drawing.Color.Transparent
		Me.LBL_QCOND_STK1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_QCOND_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_QCOND_STK1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_QCOND_STK1.Location = New System.Drawing.Point(348, 16)
		Me.LBL_QCOND_STK1.Name = "LBL_QCOND_STK1"
		Me.LBL_QCOND_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_QCOND_STK1.Size = New System.Drawing.Size(93, 14)
		Me.LBL_QCOND_STK1.TabIndex = 353
		Me.LBL_QCOND_STK1.Text = "Flow Conditions..."
		'
		'LBL_EFF_STK1
		'
		Me.LBL_EFF_STK1.AutoSize = True
		Me.LBL_EFF_STK1.BackColor = System.Drawing.Color.Transparent
		Me.LBL_EFF_STK1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_EFF_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_EFF_STK1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_EFF_STK1.Location = New System.Drawing.Point(24, 168)
		Me.LBL_EFF_STK1.Name = "LBL_EFF_STK1"
		Me.LBL_EFF_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_EFF_STK1.Size = New System.Drawing.Size(81, 14)
		Me.LBL_EFF_STK1.TabIndex = 352
		Me.LBL_EFF_STK1.Text = "Pipe Efficiency:"
		'
		'UNITS_EUS_STK1
		'
		Me.UNITS_EUS_STK1.AutoSize = True
		Me.UNITS_EUS_STK1.BackColor = System.Drawing.Color.Transparent
		Me.UNITS_EUS_STK1.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNITS_EUS_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNITS_EUS_STK1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITS_EUS_STK1.Location = New System.Drawing.Point(220, 168)
		Me.UNITS_EUS_STK1.Name = "UNITS_EUS_STK1"
		Me.UNITS_EUS_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNITS_EUS_STK1.Size = New System.Drawing.Size(31, 14)
		Me.UNITS_EUS_STK1.TabIndex = 351
		Me.UNITS_EUS_STK1.Text = "Units"
		'
		'LBL_OUTP_STK1
		'
		Me.LBL_OUTP_STK1.AutoSize = True
		Me.LBL_OUTP_STK1.BackColor = System.Drawing.Color.Transparent
		Me.LBL_OUTP_STK1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_OUTP_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_OUTP_STK1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_OUTP_STK1.Location = New System.Drawing.Point(356, 160)
		Me.LBL_OUTP_STK1.Name = "LBL_OUTP_STK1"
		Me.LBL_OUTP_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_OUTP_STK1.Size = New System.Drawing.Size(85, 14)
		Me.LBL_OUTP_STK1.TabIndex = 350
		Me.LBL_OUTP_STK1.Text = "Outlet Pressure:"
		'
		'ShapeContainer7
		'
		Me.ShapeContainer7.Location = New System.Drawing.Point(0, 13)
		Me.ShapeContainer7.Margin = New System.Windows.Forms.Padding(0)
		Me.ShapeContainer7.Name = "ShapeContainer7"
		Me.ShapeContainer7.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LINE_STK1_2, Me.LINE_STK1_1})
		Me.ShapeContainer7.Size = New System.Drawing.Size(671, 268)
		Me.ShapeContainer7.TabIndex = 362
		Me.ShapeContainer7.TabStop = False
		'
		'LINE_STK1_2
		'
		Me.LINE_STK1_2.BorderColor = System.Drawing.SystemColors.WindowText
		Me.LINE_STK1_2.Enabled = False
		Me.LINE_STK1_2.Name = "LINE_STK1_2"
		Me.LINE_STK1_2.X1 = 342
		Me.LINE_STK1_2.X2 = 648
		Me.LINE_STK1_2.Y1 = 87
		Me.LINE_STK1_2.Y2 = 87
		'
		'LINE_STK1_1
		'
		Me.LINE_STK1_1.BorderColor = System.Drawing.SystemColors.WindowText
		Me.LINE_STK1_1.Enabled = False
		Me.LINE_STK1_1.Name = "LINE_STK1_1"
		Me.LINE_STK1_1.X1 = 332
		Me.LINE_STK1_1.X2 = 332
		Me.LINE_STK1_1.Y1 = 3
		Me.LINE_STK1_1.Y2 = 228
		'
		'TB_STAGE2
		'
		Me.TB_STAGE2.Controls.Add(Me.TB_BOTTOM2)
		Me.TB_STAGE2.Location = New System.Drawing.Point(4, 22)
		Me.TB_STAGE2.Name = "TB_STAGE2"
		Me.TB_STAGE2.Size = New System.Drawing.Size(681, 319)
		Me.TB_STAGE2.TabIndex = 2
		Me.TB_STAGE2.Text = "2nd Stage"
		'
		'TB_BOTTOM2
		'
		Me.TB_BOTTOM2.Alignment = System.Windows.Forms.TabAlignment.Bottom
		Me.TB_BOTTOM2.Controls.Add(Me.TB_SUP2)
		Me.TB_BOTTOM2.Controls.Add(Me.TB_REG2)
		Me.TB_BOTTOM2.Controls.Add(Me.TB_INT2)
		Me.TB_BOTTOM2.Controls.Add(Me.TB_RLF2)
		Me.TB_BOTTOM2.Controls.Add(Me.TB_STK2)
		Me.TB_BOTTOM2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TB_BOTTOM2.ItemSize = New System.Drawing.Size(42, 18)
		Me.TB_BOTTOM2.Location = New System.Drawing.Point(0, 0)
		Me.TB_BOTTOM2.Name = "TB_BOTTOM2"
		Me.TB_BOTTOM2.SelectedIndex = 0
		Me.TB_BOTTOM2.Size = New System.Drawing.Size(689, 316)
		Me.TB_BOTTOM2.TabIndex = 0
		Me.TT.SetToolTip(Me.TB_BOTTOM2, "Click To Display The Associated Data")
		'
		'TB_SUP2
		'
		Me.TB_SUP2.Controls.Add(Me.FRM_SUP2)
		Me.TB_SUP2.Location = New System.Drawing.Point(4, 4)
		Me.TB_SUP2.Name = "TB_SUP2"
		Me.TB_SUP2.Size = New System.Drawing.Size(681, 290)
		Me.TB_SUP2.TabIndex = 0
		Me.TB_SUP2.Text = "Supply Piping 2"
		'
		'FRM_SUP2
		'
		Me.FRM_SUP2.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_SUP2.Controls.Add(Me.CMD_BACK_SUP2)
		Me.FRM_SUP2.Controls.Add(Me.CMD_NEXT_SUP2)
		Me.FRM_SUP2.Controls.Add(Me.DAT_OUTP_SUP2)
		Me.FRM_SUP2.Controls.Add(Me.COMP_SUP2)
		Me.FRM_SUP2.Controls.Add(Me.CMD_ADD_SUP2)
		Me.FRM_SUP2.Controls.Add(Me.CMD_DEL_SUP2)
		Me.FRM_SUP2.Controls.Add(Me.CMD_INS_SUP2)
		Me.FRM_SUP2.Controls.Add(Me.CMD_CLR_SUP2)
		Me.FRM_SUP2.Controls.Add(Me.DAT_Q_SUP2)
		Me.FRM_SUP2.Controls.Add(Me.DAT_MAXVEL_SUP2)
		Me.FRM_SUP2.Controls.Add(Me.DAT_INP_SUP2)
		Me.FRM_SUP2.Controls.Add(Me.LBL_CALC_SUP2)
		Me.FRM_SUP2.Controls.Add(Me.LBL_OUTP_SUP2)
		Me.FRM_SUP2.Controls.Add(Me.LBL_COMP_SUP2)
		Me.FRM_SUP2.Controls.Add(Me.LBL_Q_SUP2)
		Me.FRM_SUP2.Controls.Add(Me.LBL_MAXVEL_SUP2)
		Me.FRM_SUP2.Controls.Add(Me.LBL_INP_SUP2)
		Me.FRM_SUP2.Controls.Add(Me.ShapeContainer8)
		Me.FRM_SUP2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_SUP2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_SUP2.Location = New System.Drawing.Point(3, 4)
		Me.FRM_SUP2.Name = "FRM_SUP2"
		Me.FRM_SUP2.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_SUP2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_SUP2.Size = New System.Drawing.Size(671, 281)
		Me.FRM_SUP2.TabIndex = 0
		Me.FRM_SUP2.TabStop = False
		'
		'CMD_BACK_SUP2
		'
		Me.CMD_BACK_SUP2.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_BACK_SUP2.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_BACK_SUP2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_BACK_SUP2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_BACK_SUP2.Location = New System.Drawing.Point(16, 244)
		Me.CMD_BACK_SUP2.Name = "CMD_BACK_SUP2"
		Me.CMD_BACK_SUP2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_BACK_SUP2.Size = New System.Drawing.Size(57, 25)
		Me.CMD_BACK_SUP2.TabIndex = 7
		Me.CMD_BACK_SUP2.Text = "<Bac&k"
		Me.TT.SetToolTip(Me.CMD_BACK_SUP2, "Click To Display The Previous Data Tab")
		Me.CMD_BACK_SUP2.UseVisualStyleBackColor = False
		'
		'CMD_NEXT_SUP2
		'
		Me.CMD_NEXT_SUP2.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_NEXT_SUP2.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_NEXT_SUP2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_NEXT_SUP2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_NEXT_SUP2.Location = New System.Drawing.Point(588, 244)
		Me.CMD_NEXT_SUP2.Name = "CMD_NEXT_SUP2"
		Me.CMD_NEXT_SUP2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_NEXT_SUP2.Size = New System.Drawing.Size(57, 25)
		Me.CMD_NEXT_SUP2.TabIndex = 8
		Me.CMD_NEXT_SUP2.Text = "Ne&xt>"
		Me.TT.SetToolTip(Me.CMD_NEXT_SUP2, "Click To Display The Next Data Tab")
		Me.CMD_NEXT_SUP2.UseVisualStyleBackColor = False
		'
		'DAT_OUTP_SUP2
		'
		Me.DAT_OUTP_SUP2.AcceptsReturn = True
		Me.DAT_OUTP_SUP2.BackColor = System.Drawing.Color.Yellow
		Me.DAT_OUTP_SUP2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_OUTP_SUP2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_OUTP_SUP2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_OUTP_SUP2.Location = New System.Drawing.Point(480, 60)
		Me.DAT_OUTP_SUP2.MaxLength = 0
		Me.DAT_OUTP_SUP2.Multiline = True
		Me.DAT_OUTP_SUP2.Name = "DAT_OUTP_SUP2"
		Me.DAT_OUTP_SUP2.ReadOnly = True
		Me.DAT_OUTP_SUP2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_OUTP_SUP2.Size = New System.Drawing.Size(165, 22)
		Me.DAT_OUTP_SUP2.TabIndex = 11
		Me.DAT_OUTP_SUP2.TabStop = False
		Me.TT.SetToolTip(Me.DAT_OUTP_SUP2, "Calculated Value")
		'
		'COMP_SUP2
		'
		Me.COMP_SUP2.BackColor = System.Drawing.SystemColors.Window
		Me.COMP_SUP2.Cursor = System.Windows.Forms.Cursors.Default
		Me.COMP_SUP2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.COMP_SUP2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.COMP_SUP2.ItemHeight = 14
		Me.COMP_SUP2.Location = New System.Drawing.Point(24, 36)
		Me.COMP_SUP2.Name = "COMP_SUP2"
		Me.COMP_SUP2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.COMP_SUP2.Size = New System.Drawing.Size(281, 116)
		Me.COMP_SUP2.TabIndex = 2
		Me.TT.SetToolTip(Me.COMP_SUP2, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
		'
		'CMD_ADD_SUP2
		'
		Me.CMD_ADD_SUP2.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_ADD_SUP2.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_ADD_SUP2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_ADD_SUP2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_ADD_SUP2.Location = New System.Drawing.Point(24, 160)
		Me.CMD_ADD_SUP2.Name = "CMD_ADD_SUP2"
		Me.CMD_ADD_SUP2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_ADD_SUP2.Size = New System.Drawing.Size(139, 25)
		Me.CMD_ADD_SUP2.TabIndex = 3
		Me.CMD_ADD_SUP2.Text = "Add"
		Me.TT.SetToolTip(Me.CMD_ADD_SUP2, "Click To Add An Item To The List")
		Me.CMD_ADD_SUP2.UseVisualStyleBackColor = False
		'
		'CMD_DEL_SUP2
		'
		Me.CMD_DEL_SUP2.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_DEL_SUP2.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_DEL_SUP2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_DEL_SUP2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_DEL_SUP2.Location = New System.Drawing.Point(167, 160)
		Me.CMD_DEL_SUP2.Name = "CMD_DEL_SUP2"
		Me.CMD_DEL_SUP2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_DEL_SUP2.Size = New System.Drawing.Size(139, 25)
		Me.CMD_DEL_SUP2.TabIndex = 4
		Me.CMD_DEL_SUP2.Text = "Delete"
		Me.TT.SetToolTip(Me.CMD_DEL_SUP2, "Click To Delete The Selected Item From The List")
		Me.CMD_DEL_SUP2.UseVisualStyleBackColor = False
		'
		'CMD_INS_SUP2
		'
		Me.CMD_INS_SUP2.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_INS_SUP2.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_INS_SUP2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_INS_SUP2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_INS_SUP2.Location = New System.Drawing.Point(24, 188)
		Me.CMD_INS_SUP2.Name = "CMD_INS_SUP2"
		Me.CMD_INS_SUP2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_INS_SUP2.Size = New System.Drawing.Size(139, 25)
		Me.CMD_INS_SUP2.TabIndex = 5
		Me.CMD_INS_SUP2.Text = "Insert"
		Me.TT.SetToolTip(Me.CMD_INS_SUP2, "Click To Insert An Item To The List")
		Me.CMD_INS_SUP2.UseVisualStyleBackColor = False
		'
		'CMD_CLR_SUP2
		'
		Me.CMD_CLR_SUP2.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLR_SUP2.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLR_SUP2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLR_SUP2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLR_SUP2.Location = New System.Drawing.Point(167, 188)
		Me.CMD_CLR_SUP2.Name = "CMD_CLR_SUP2"
		Me.CMD_CLR_SUP2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLR_SUP2.Size = New System.Drawing.Size(139, 25)
		Me.CMD_CLR_SUP2.TabIndex = 6
		Me.CMD_CLR_SUP2.Text = "Clear"
		Me.TT.SetToolTip(Me.CMD_CLR_SUP2, "Click To Clear The List")
		Me.CMD_CLR_SUP2.UseVisualStyleBackColor = False
		'
		'DAT_Q_SUP2
		'
		Me.DAT_Q_SUP2.AcceptsReturn = True
		Me.DAT_Q_SUP2.BackColor = System.Drawing.Color.Yellow
		Me.DAT_Q_SUP2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_Q_SUP2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_Q_SUP2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_Q_SUP2.Location = New System.Drawing.Point(480, 84)
		Me.DAT_Q_SUP2.MaxLength = 0
		Me.DAT_Q_SUP2.Multiline = True
		Me.DAT_Q_SUP2.Name = "DAT_Q_SUP2"
		Me.DAT_Q_SUP2.ReadOnly = True
		Me.DAT_Q_SUP2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_Q_SUP2.Size = New System.Drawing.Size(165, 22)
		Me.DAT_Q_SUP2.TabIndex = 13
		Me.DAT_Q_SUP2.TabStop = False
		Me.TT.SetToolTip(Me.DAT_Q_SUP2, "Calculated Value")
		'
		'DAT_MAXVEL_SUP2
		'
		Me.DAT_MAXVEL_SUP2.AcceptsReturn = True
		Me.DAT_MAXVEL_SUP2.BackColor = System.Drawing.Color.Yellow
		Me.DAT_MAXVEL_SUP2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_MAXVEL_SUP2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_MAXVEL_SUP2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_MAXVEL_SUP2.Location = New System.Drawing.Point(480, 108)
		Me.DAT_MAXVEL_SUP2.MaxLength = 0
		Me.DAT_MAXVEL_SUP2.Multiline = True
		Me.DAT_MAXVEL_SUP2.Name = "DAT_MAXVEL_SUP2"
		Me.DAT_MAXVEL_SUP2.ReadOnly = True
		Me.DAT_MAXVEL_SUP2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_MAXVEL_SUP2.Size = New System.Drawing.Size(165, 22)
		Me.DAT_MAXVEL_SUP2.TabIndex = 15
		Me.DAT_MAXVEL_SUP2.TabStop = False
		Me.TT.SetToolTip(Me.DAT_MAXVEL_SUP2, "Calculated Value")
		'
		'DAT_INP_SUP2
		'
		Me.DAT_INP_SUP2.AcceptsReturn = True
		Me.DAT_INP_SUP2.BackColor = System.Drawing.Color.Yellow
		Me.DAT_INP_SUP2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_INP_SUP2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_INP_SUP2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_INP_SUP2.Location = New System.Drawing.Point(480, 36)
		Me.DAT_INP_SUP2.MaxLength = 0
		Me.DAT_INP_SUP2.Multiline = True
		Me.DAT_INP_SUP2.Name = "DAT_INP_SUP2"
		Me.DAT_INP_SUP2.ReadOnly = True
		Me.DAT_INP_SUP2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_INP_SUP2.Size = New System.Drawing.Size(165, 22)
		Me.DAT_INP_SUP2.TabIndex = 9
		Me.DAT_INP_SUP2.TabStop = False
		Me.TT.SetToolTip(Me.DAT_INP_SUP2, "Calculated Value")
		'
		'LBL_CALC_SUP2
		'
		Me.LBL_CALC_SUP2.AutoSize = True
		Me.LBL_CALC_SUP2.BackColor = System.Drawing.Color.Transparent
		Me.LBL_CALC_SUP2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_CALC_SUP2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_CALC_SUP2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_CALC_SUP2.Location = New System.Drawing.Point(348, 16)
		Me.LBL_CALC_SUP2.Name = "LBL_CALC_SUP2"
		Me.LBL_CALC_SUP2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_CALC_SUP2.Size = New System.Drawing.Size(102, 14)
		Me.LBL_CALC_SUP2.TabIndex = 7
		Me.LBL_CALC_SUP2.Text = "Calculated Values..."
		'
		'LBL_OUTP_SUP2
		'
		Me.LBL_OUTP_SUP2.AutoSize = True
		Me.LBL_OUTP_SUP2.BackColor = System.Drawing.Color.Transparent
		Me.LBL_OUTP_SUP2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_OUTP_SUP2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_OUTP_SUP2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_OUTP_SUP2.Location = New System.Drawing.Point(356, 64)
		Me.LBL_OUTP_SUP2.Name = "LBL_OUTP_SUP2"
		Me.LBL_OUTP_SUP2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_OUTP_SUP2.Size = New System.Drawing.Size(85, 14)
		Me.LBL_OUTP_SUP2.TabIndex = 10
		Me.LBL_OUTP_SUP2.Text = "Outlet Pressure:"
		'
		'LBL_COMP_SUP2
		'
		Me.LBL_COMP_SUP2.AutoSize = True
		Me.LBL_COMP_SUP2.BackColor = System.Drawing.Color.Transparent
		Me.LBL_COMP_SUP2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_COMP_SUP2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_COMP_SUP2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_COMP_SUP2.Location = New System.Drawing.Point(16, 16)
		Me.LBL_COMP_SUP2.Name = "LBL_COMP_SUP2"
		Me.LBL_COMP_SUP2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_COMP_SUP2.Size = New System.Drawing.Size(76, 14)
		Me.LBL_COMP_SUP2.TabIndex = 1
		Me.LBL_COMP_SUP2.Text = "Components..."
		'
		'LBL_Q_SUP2
		'
		Me.LBL_Q_SUP2.AutoSize = True
		Me.LBL_Q_SUP2.BackColor = System.Drawing.Color.Transparent
		Me.LBL_Q_SUP2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_Q_SUP2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_Q_SUP2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_Q_SUP2.Location = New System.Drawing.Point(356, 88)
		Me.LBL_Q_SUP2.Name = "LBL_Q_SUP2"
		Me.LBL_Q_SUP2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_Q_SUP2.Size = New System.Drawing.Size(59, 14)
		Me.LBL_Q_SUP2.TabIndex = 12
		Me.LBL_Q_SUP2.Text = "Flow Rate:"
		'
		'LBL_MAXVEL_SUP2
		'
		Me.LBL_MAXVEL_SUP2.AutoSize = True
		Me.LBL_MAXVEL_SUP2.BackColor = System.Drawing.Color.Transparent
		Me.LBL_MAXVEL_SUP2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_MAXVEL_SUP2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_MAXVEL_SUP2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_MAXVEL_SUP2.Location = New System.Drawing.Point(356, 112)
		Me.LBL_MAXVEL_SUP2.Name = "LBL_MAXVEL_SUP2"
		Me.LBL_MAXVEL_SUP2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_MAXVEL_SUP2.Size = New System.Drawing.Size(95, 14)
		Me.LBL_MAXVEL_SUP2.TabIndex = 14
		Me.LBL_MAXVEL_SUP2.Text = "Maximum Velocity:"
		'
		'LBL_INP_SUP2
		'
		Me.LBL_INP_SUP2.AutoSize = True
		Me.LBL_INP_SUP2.BackColor = System.Drawing.Color.Transparent
		Me.LBL_INP_SUP2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_INP_SUP2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_INP_SUP2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_INP_SUP2.Location = New System.Drawing.Point(356, 40)
		Me.LBL_INP_SUP2.Name = "LBL_INP_SUP2"
		Me.LBL_INP_SUP2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_INP_SUP2.Size = New System.Drawing.Size(76, 14)
		Me.LBL_INP_SUP2.TabIndex = 8
		Me.LBL_INP_SUP2.Text = "Inlet Pressure:"
		'
		'ShapeContainer8
		'
		Me.ShapeContainer8.Location = New System.Drawing.Point(0, 13)
		Me.ShapeContainer8.Margin = New System.Windows.Forms.Padding(0)
		Me.ShapeContainer8.Name = "ShapeContainer8"
		Me.ShapeContainer8.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LINE_SUP2_2, Me.LINE_SUP2_1})
		Me.ShapeContainer8.Size = New System.Drawing.Size(671, 268)
		Me.ShapeContainer8.TabIndex = 0
		Me.ShapeContainer8.TabStop = False
		'
		'LINE_SUP2_2
		'
		Me.LINE_SUP2_2.BorderColor = System.Drawing.SystemColors.WindowText
		Me.LINE_SUP2_2.Enabled = False
		Me.LINE_SUP2_2.Name = "LINE_SUP2_2"
		Me.LINE_SUP2_2.Visible = False
		Me.LINE_SUP2_2.X1 = 342
		Me.LINE_SUP2_2.X2 = 648
		Me.LINE_SUP2_2.Y1 = 131
		Me.LINE_SUP2_2.Y2 = 131
		'
		'LINE_SUP2_1
		'
		Me.LINE_SUP2_1.BorderColor = System.Drawing.SystemColors.WindowText
		Me.LINE_SUP2_1.Enabled = False
		Me.LINE_SUP2_1.Name = "LINE_SUP2_1"
		Me.LINE_SUP2_1.X1 = 332
		Me.LINE_SUP2_1.X2 = 332
		Me.LINE_SUP2_1.Y1 = 3
		Me.LINE_SUP2_1.Y2 = 228
		'
		'TB_REG2
		'
		Me.TB_REG2.Controls.Add(Me.FRM_REG2)
		Me.TB_REG2.Location = New System.Drawing.Point(4, 4)
		Me.TB_REG2.Name = "TB_REG2"
		Me.TB_REG2.Size = New System.Drawing.Size(681, 290)
		Me.TB_REG2.TabIndex = 1
		Me.TB_REG2.Text = "Regulator 2"
		'
		'FRM_REG2
		'
		Me.FRM_REG2.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_REG2.Controls.Add(Me.CMD_BACK_REG2)
		Me.FRM_REG2.Controls.Add(Me.CMD_NEXT_REG2)
		Me.FRM_REG2.Controls.Add(Me.CMD_INFO_REG2)
		Me.FRM_REG2.Controls.Add(Me.DAT_CFACT_REG2)
		Me.FRM_REG2.Controls.Add(Me.OPT_NORM_REG2)
		Me.FRM_REG2.Controls.Add(Me.OPT_FAIL_REG2)
		Me.FRM_REG2.Controls.Add(Me.CMD_SEL_REG2)
		Me.FRM_REG2.Controls.Add(Me.DAT_SETP_REG2)
		Me.FRM_REG2.Controls.Add(Me.DAT_WFACT_REG2)
		Me.FRM_REG2.Controls.Add(Me.DAT_LST_REG2)
		Me.FRM_REG2.Controls.Add(Me.DAT_Q_REG2)
		Me.FRM_REG2.Controls.Add(Me.DAT_INP_REG2)
		Me.FRM_REG2.Controls.Add(Me.DAT_OUTP_REG2)
		Me.FRM_REG2.Controls.Add(Me.UNIT_LST_PUS_REG2)
		Me.FRM_REG2.Controls.Add(Me.LBL_CFACT_REG2)
		Me.FRM_REG2.Controls.Add(Me.LBL_OP_REG2)
		Me.FRM_REG2.Controls.Add(Me.LBL_SETP_REG2)
		Me.FRM_REG2.Controls.Add(Me.LBL_WFACT_REG2)
		Me.FRM_REG2.Controls.Add(Me.LBL_STC_REG2)
		Me.FRM_REG2.Controls.Add(Me.LBL_INP_REG2)
		Me.FRM_REG2.Controls.Add(Me.LBL_Q_REG2)
		Me.FRM_REG2.Controls.Add(Me.LBL_CALC_REG2)
		Me.FRM_REG2.Controls.Add(Me.LBL_VLV_REG2)
		Me.FRM_REG2.Controls.Add(Me.LBL_OUTP_REG2)
		Me.FRM_REG2.Controls.Add(Me.ShapeContainer9)
		Me.FRM_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_REG2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_REG2.Location = New System.Drawing.Point(3, 4)
		Me.FRM_REG2.Name = "FRM_REG2"
		Me.FRM_REG2.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_REG2.Size = New System.Drawing.Size(671, 281)
		Me.FRM_REG2.TabIndex = 211
		Me.FRM_REG2.TabStop = False
		'
		'CMD_BACK_REG2
		'
		Me.CMD_BACK_REG2.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_BACK_REG2.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_BACK_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_BACK_REG2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_BACK_REG2.Location = New System.Drawing.Point(16, 244)
		Me.CMD_BACK_REG2.Name = "CMD_BACK_REG2"
		Me.CMD_BACK_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_BACK_REG2.Size = New System.Drawing.Size(57, 25)
		Me.CMD_BACK_REG2.TabIndex = 97
		Me.CMD_BACK_REG2.Text = "<Bac&k"
		Me.TT.SetToolTip(Me.CMD_BACK_REG2, "Click To Display The Previous Data Tab")
		Me.CMD_BACK_REG2.UseVisualStyleBackColor = False
		'
		'CMD_NEXT_REG2
		'
		Me.CMD_NEXT_REG2.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_NEXT_REG2.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_NEXT_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_NEXT_REG2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_NEXT_REG2.Location = New System.Drawing.Point(588, 244)
		Me.CMD_NEXT_REG2.Name = "CMD_NEXT_REG2"
		Me.CMD_NEXT_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_NEXT_REG2.Size = New System.Drawing.Size(57, 25)
		Me.CMD_NEXT_REG2.TabIndex = 98
		Me.CMD_NEXT_REG2.Text = "Ne&xt>"
		Me.TT.SetToolTip(Me.CMD_NEXT_REG2, "Click To Display The Next Data Tab")
		Me.CMD_NEXT_REG2.UseVisualStyleBackColor = False
		'
		'CMD_INFO_REG2
		'
		Me.CMD_INFO_REG2.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_INFO_REG2.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_INFO_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_INFO_REG2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_INFO_REG2.Location = New System.Drawing.Point(299, 36)
		Me.CMD_INFO_REG2.Name = "CMD_INFO_REG2"
		Me.CMD_INFO_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_INFO_REG2.Size = New System.Drawing.Size(13, 20)
		Me.CMD_INFO_REG2.TabIndex = 92
		Me.CMD_INFO_REG2.Text = "i"
		Me.TT.SetToolTip(Me.CMD_INFO_REG2, "Click To Display The Device Data")
		Me.CMD_INFO_REG2.UseVisualStyleBackColor = False
		'
		'DAT_CFACT_REG2
		'
		Me.DAT_CFACT_REG2.AcceptsReturn = True
		Me.DAT_CFACT_REG2.BackColor = System.Drawing.Color.Yellow
		Me.DAT_CFACT_REG2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_CFACT_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_CFACT_REG2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_CFACT_REG2.Location = New System.Drawing.Point(180, 60)
		Me.DAT_CFACT_REG2.MaxLength = 0
		Me.DAT_CFACT_REG2.Multiline = True
		Me.DAT_CFACT_REG2.Name = "DAT_CFACT_REG2"
		Me.DAT_CFACT_REG2.ReadOnly = True
		Me.DAT_CFACT_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_CFACT_REG2.Size = New System.Drawing.Size(117, 22)
		Me.DAT_CFACT_REG2.TabIndex = 376
		Me.DAT_CFACT_REG2.TabStop = False
		Me.TT.SetToolTip(Me.DAT_CFACT_REG2, "Calculated Value")
		'
		'OPT_NORM_REG2
		'
		Me.OPT_NORM_REG2.BackColor = System.Drawing.SystemColors.Control
		Me.OPT_NORM_REG2.Cursor = System.Windows.Forms.Cursors.Default
		Me.OPT_NORM_REG2.Enabled = False
		Me.OPT_NORM_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OPT_NORM_REG2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OPT_NORM_REG2.Location = New System.Drawing.Point(24, 180)
		Me.OPT_NORM_REG2.Name = "OPT_NORM_REG2"
		Me.OPT_NORM_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OPT_NORM_REG2.Size = New System.Drawing.Size(177, 17)
		Me.OPT_NORM_REG2.TabIndex = 95
		Me.OPT_NORM_REG2.TabStop = True
		Me.OPT_NORM_REG2.Text = "Normal Controlling"
		Me.TT.SetToolTip(Me.OPT_NORM_REG2, "Select To Indicate That The Regulator Is Operating Normally")
		Me.OPT_NORM_REG2.UseVisualStyleBackColor = False
		Me.OPT_NORM_REG2.Visible = False
		'
		'OPT_FAIL_REG2
		'
		Me.OPT_FAIL_REG2.BackColor = System.Drawing.SystemColors.Control
		Me.OPT_FAIL_REG2.Cursor = System.Windows.Forms.Cursors.Default
		Me.OPT_FAIL_REG2.Enabled = False
		Me.OPT_FAIL_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OPT_FAIL_REG2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OPT_FAIL_REG2.Location = New System.Drawing.Point(24, 200)
		Me.OPT_FAIL_REG2.Name = "OPT_FAIL_REG2"
		Me.OPT_FAIL_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OPT_FAIL_REG2.Size = New System.Drawing.Size(177, 17)
		Me.OPT_FAIL_REG2.TabIndex = 96
		Me.OPT_FAIL_REG2.TabStop = True
		Me.OPT_FAIL_REG2.Text = "Failed Wide-Open"
		Me.TT.SetToolTip(Me.OPT_FAIL_REG2, "Select To Indicate That The Regulator Is Failed Wide-Open")
		Me.OPT_FAIL_REG2.UseVisualStyleBackColor = False
		Me.OPT_FAIL_REG2.Visible = False
		'
		'CMD_SEL_REG2
		'
		Me.CMD_SEL_REG2.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SEL_REG2.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SEL_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_SEL_REG2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SEL_REG2.Location = New System.Drawing.Point(109, 36)
		Me.CMD_SEL_REG2.Name = "CMD_SEL_REG2"
		Me.CMD_SEL_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SEL_REG2.Size = New System.Drawing.Size(13, 20)
		Me.CMD_SEL_REG2.TabIndex = 90
		Me.CMD_SEL_REG2.Text = "?"
		Me.TT.SetToolTip(Me.CMD_SEL_REG2, "Click To Display A Selection Screen")
		Me.CMD_SEL_REG2.UseVisualStyleBackColor = False
		'
		'DAT_SETP_REG2
		'
		Me.DAT_SETP_REG2.AcceptsReturn = True
		Me.DAT_SETP_REG2.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_SETP_REG2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_SETP_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_SETP_REG2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_SETP_REG2.Location = New System.Drawing.Point(132, 108)
		Me.DAT_SETP_REG2.MaxLength = 0
		Me.DAT_SETP_REG2.Multiline = True
		Me.DAT_SETP_REG2.Name = "DAT_SETP_REG2"
		Me.DAT_SETP_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_SETP_REG2.Size = New System.Drawing.Size(73, 22)
		Me.DAT_SETP_REG2.TabIndex = 93
		Me.TT.SetToolTip(Me.DAT_SETP_REG2, "Type A Value")
		'
		'DAT_WFACT_REG2
		'
		Me.DAT_WFACT_REG2.AcceptsReturn = True
		Me.DAT_WFACT_REG2.BackColor = System.Drawing.Color.Yellow
		Me.DAT_WFACT_REG2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_WFACT_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_WFACT_REG2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_WFACT_REG2.Location = New System.Drawing.Point(180, 84)
		Me.DAT_WFACT_REG2.MaxLength = 0
		Me.DAT_WFACT_REG2.Multiline = True
		Me.DAT_WFACT_REG2.Name = "DAT_WFACT_REG2"
		Me.DAT_WFACT_REG2.ReadOnly = True
		Me.DAT_WFACT_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_WFACT_REG2.Size = New System.Drawing.Size(117, 22)
		Me.DAT_WFACT_REG2.TabIndex = 215
		Me.DAT_WFACT_REG2.TabStop = False
		Me.TT.SetToolTip(Me.DAT_WFACT_REG2, "Calculated Value")
		'
		'DAT_LST_REG2
		'
		Me.DAT_LST_REG2.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_LST_REG2.Cursor = System.Windows.Forms.Cursors.Default
		Me.DAT_LST_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_LST_REG2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_LST_REG2.Location = New System.Drawing.Point(124, 36)
		Me.DAT_LST_REG2.Name = "DAT_LST_REG2"
		Me.DAT_LST_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_LST_REG2.Size = New System.Drawing.Size(174, 22)
		Me.DAT_LST_REG2.TabIndex = 91
		Me.DAT_LST_REG2.Text = "DAT_LST"
		Me.TT.SetToolTip(Me.DAT_LST_REG2, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection S" & _
        "creen")
		'
		'DAT_Q_REG2
		'
		Me.DAT_Q_REG2.AcceptsReturn = True
		Me.DAT_Q_REG2.BackColor = System.Drawing.Color.Yellow
		Me.DAT_Q_REG2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_Q_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_Q_REG2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_Q_REG2.Location = New System.Drawing.Point(480, 84)
		Me.DAT_Q_REG2.MaxLength = 0
		Me.DAT_Q_REG2.Multiline = True
		Me.DAT_Q_REG2.Name = "DAT_Q_REG2"
		Me.DAT_Q_REG2.ReadOnly = True
		Me.DAT_Q_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_Q_REG2.Size = New System.Drawing.Size(165, 22)
		Me.DAT_Q_REG2.TabIndex = 214
		Me.DAT_Q_REG2.TabStop = False
		Me.TT.SetToolTip(Me.DAT_Q_REG2, "Calculated Value")
		'
		'DAT_INP_REG2
		'
		Me.DAT_INP_REG2.AcceptsReturn = True
		Me.DAT_INP_REG2.BackColor = System.Drawing.Color.Yellow
		Me.DAT_INP_REG2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_INP_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_INP_REG2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_INP_REG2.Location = New System.Drawing.Point(480, 36)
		Me.DAT_INP_REG2.MaxLength = 0
		Me.DAT_INP_REG2.Multiline = True
		Me.DAT_INP_REG2.Name = "DAT_INP_REG2"
		Me.DAT_INP_REG2.ReadOnly = True
		Me.DAT_INP_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_INP_REG2.Size = New System.Drawing.Size(165, 22)
		Me.DAT_INP_REG2.TabIndex = 213
		Me.DAT_INP_REG2.TabStop = False
		Me.TT.SetToolTip(Me.DAT_INP_REG2, "Calculated Value")
		'
		'DAT_OUTP_REG2
		'
		Me.DAT_OUTP_REG2.AcceptsReturn = True
		Me.DAT_OUTP_REG2.BackColor = System.Drawing.Color.Yellow
		Me.DAT_OUTP_REG2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_OUTP_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_OUTP_REG2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_OUTP_REG2.Location = New System.Drawing.Point(480, 60)
		Me.DAT_OUTP_REG2.MaxLength = 0
		Me.DAT_OUTP_REG2.Multiline = True
		Me.DAT_OUTP_REG2.Name = "DAT_OUTP_REG2"
		Me.DAT_OUTP_REG2.ReadOnly = True
		Me.DAT_OUTP_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_OUTP_REG2.Size = New System.Drawing.Size(165, 22)
		Me.DAT_OUTP_REG2.TabIndex = 212
		Me.DAT_OUTP_REG2.TabStop = False
		Me.TT.SetToolTip(Me.DAT_OUTP_REG2, "Calculated Value")
		'
		'UNIT_LST_PUS_REG2
		'
		Me.UNIT_LST_PUS_REG2.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_PUS_REG2.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_PUS_REG2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_PUS_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_PUS_REG2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_PUS_REG2.Location = New System.Drawing.Point(208, 108)
		Me.UNIT_LST_PUS_REG2.Name = "UNIT_LST_PUS_REG2"
		Me.UNIT_LST_PUS_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_PUS_REG2.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_PUS_REG2.Sorted = True
		Me.UNIT_LST_PUS_REG2.TabIndex = 94
		Me.TT.SetToolTip(Me.UNIT_LST_PUS_REG2, "Dimensional Units - Select A Unit From The List")
		'
		'LBL_CFACT_REG2
		'
		Me.LBL_CFACT_REG2.AutoSize = True
		Me.LBL_CFACT_REG2.BackColor = System.Drawing.Color.Transparent
		Me.LBL_CFACT_REG2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_CFACT_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_CFACT_REG2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_CFACT_REG2.Location = New System.Drawing.Point(24, 64)
		Me.LBL_CFACT_REG2.Name = "LBL_CFACT_REG2"
		Me.LBL_CFACT_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_CFACT_REG2.Size = New System.Drawing.Size(124, 14)
		Me.LBL_CFACT_REG2.TabIndex = 377
		Me.LBL_CFACT_REG2.Text = "Controlling Valve Factor:"
		'
		'LBL_OP_REG2
		'
		Me.LBL_OP_REG2.AutoSize = True
		Me.LBL_OP_REG2.BackColor = System.Drawing.Color.Transparent
		Me.LBL_OP_REG2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_OP_REG2.Enabled = False
		Me.LBL_OP_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_OP_REG2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_OP_REG2.Location = New System.Drawing.Point(16, 156)
		Me.LBL_OP_REG2.Name = "LBL_OP_REG2"
		Me.LBL_OP_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_OP_REG2.Size = New System.Drawing.Size(92, 14)
		Me.LBL_OP_REG2.TabIndex = 224
		Me.LBL_OP_REG2.Text = "Operating Mode..."
		Me.LBL_OP_REG2.Visible = False
		'
		'LBL_SETP_REG2
		'
		Me.LBL_SETP_REG2.AutoSize = True
		Me.LBL_SETP_REG2.BackColor = System.Drawing.Color.Transparent
		Me.LBL_SETP_REG2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_SETP_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_SETP_REG2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_SETP_REG2.Location = New System.Drawing.Point(24, 112)
		Me.LBL_SETP_REG2.Name = "LBL_SETP_REG2"
		Me.LBL_SETP_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_SETP_REG2.Size = New System.Drawing.Size(73, 14)
		Me.LBL_SETP_REG2.TabIndex = 223
		Me.LBL_SETP_REG2.Text = "Set Pressure:"
		'
		'LBL_WFACT_REG2
		'
		Me.LBL_WFACT_REG2.AutoSize = True
		Me.LBL_WFACT_REG2.BackColor = System.Drawing.Color.Transparent
		Me.LBL_WFACT_REG2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_WFACT_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_WFACT_REG2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_WFACT_REG2.Location = New System.Drawing.Point(24, 88)
		Me.LBL_WFACT_REG2.Name = "LBL_WFACT_REG2"
		Me.LBL_WFACT_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_WFACT_REG2.Size = New System.Drawing.Size(128, 14)
		Me.LBL_WFACT_REG2.TabIndex = 222
		Me.LBL_WFACT_REG2.Text = "Wide-Open Valve Factor:"
		'
		'LBL_STC_REG2
		'
		Me.LBL_STC_REG2.AutoSize = True
		Me.LBL_STC_REG2.BackColor = System.Drawing.Color.Transparent
		Me.LBL_STC_REG2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_STC_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_STC_REG2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_STC_REG2.Location = New System.Drawing.Point(24, 40)
		Me.LBL_STC_REG2.Name = "LBL_STC_REG2"
		Me.LBL_STC_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_STC_REG2.Size = New System.Drawing.Size(57, 14)
		Me.LBL_STC_REG2.TabIndex = 221
		Me.LBL_STC_REG2.Text = "Size/Type:"
		'
		'LBL_INP_REG2
		'
		Me.LBL_INP_REG2.AutoSize = True
		Me.LBL_INP_REG2.BackColor = System.Drawing.Color.Transparent
		Me.LBL_INP_REG2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_INP_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_INP_REG2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_INP_REG2.Location = New System.Drawing.Point(356, 40)
		Me.LBL_INP_REG2.Name = "LBL_INP_REG2"
		Me.LBL_INP_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_INP_REG2.Size = New System.Drawing.Size(76, 14)
		Me.LBL_INP_REG2.TabIndex = 220
		Me.LBL_INP_REG2.Text = "Inlet Pressure:"
		'
		'LBL_Q_REG2
		'
		Me.LBL_Q_REG2.AutoSize = True
		Me.LBL_Q_REG2.BackColor = System.Drawing.Color.Transparent
		Me.LBL_Q_REG2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_Q_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_Q_REG2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_Q_REG2.Location = New System.Drawing.Point(356, 88)
		Me.LBL_Q_REG2.Name = "LBL_Q_REG2"
		Me.LBL_Q_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_Q_REG2.Size = New System.Drawing.Size(59, 14)
		Me.LBL_Q_REG2.TabIndex = 219
		Me.LBL_Q_REG2.Text = "Flow Rate:"
		'
		'LBL_CALC_REG2
		'
		Me.LBL_CALC_REG2.AutoSize = True
		Me.LBL_CALC_REG2.BackColor = System.Drawing.Color.Transparent
		Me.LBL_CALC_REG2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_CALC_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_CALC_REG2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_CALC_REG2.Location = New System.Drawing.Point(348, 16)
		Me.LBL_CALC_REG2.Name = "LBL_CALC_REG2"
		Me.LBL_CALC_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_CALC_REG2.Size = New System.Drawing.Size(102, 14)
		Me.LBL_CALC_REG2.TabIndex = 218
		Me.LBL_CALC_REG2.Text = "Calculated Values..."
		'
		'LBL_VLV_REG2
		'
		Me.LBL_VLV_REG2.AutoSize = True
		Me.LBL_VLV_REG2.BackColor = System.Drawing.Color.Transparent
		Me.LBL_VLV_REG2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_VLV_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_VLV_REG2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_VLV_REG2.Location = New System.Drawing.Point(16, 16)
		Me.LBL_VLV_REG2.Name = "LBL_VLV_REG2"
		Me.LBL_VLV_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_VLV_REG2.Size = New System.Drawing.Size(87, 14)
		Me.LBL_VLV_REG2.TabIndex = 217
		Me.LBL_VLV_REG2.Text = "Regulator Data..."
		'
		'LBL_OUTP_REG2
		'
		Me.LBL_OUTP_REG2.AutoSize = True
		Me.LBL_OUTP_REG2.BackColor = System.Drawing.Color.Transparent
		Me.LBL_OUTP_REG2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_OUTP_REG2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_OUTP_REG2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_OUTP_REG2.Location = New System.Drawing.Point(356, 64)
		Me.LBL_OUTP_REG2.Name = "LBL_OUTP_REG2"
		Me.LBL_OUTP_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_OUTP_REG2.Size = New System.Drawing.Size(85, 14)
		Me.LBL_OUTP_REG2.TabIndex = 216
		Me.LBL_OUTP_REG2.Text = "Outlet Pressure:"
		'
		'ShapeContainer9
		'
		Me.ShapeContainer9.Location = New System.Drawing.Point(0, 13)
		Me.ShapeContainer9.Margin = New System.Windows.Forms.Padding(0)
		Me.ShapeContainer9.Name = "ShapeContainer9"
		Me.ShapeContainer9.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LINE_REG2_1, Me.LN_REG2_2, Me.LINE_REG2_3})
		Me.ShapeContainer9.Size = New System.Drawing.Size(671, 268)
		Me.ShapeContainer9.TabIndex = 378
		Me.ShapeContainer9.TabStop = False
		'
		'LINE_REG2_1
		'
		Me.LINE_REG2_1.BorderColor = System.Drawing.SystemColors.WindowText
		Me.LINE_REG2_1.Enabled = False
		Me.LINE_REG2_1.Name = "LINE_REG2_1"
		Me.LINE_REG2_1.Visible = False
		Me.LINE_REG2_1.X1 = 16
		Me.LINE_REG2_1.X2 = 322
		Me.LINE_REG2_1.Y1 = 131
		Me.LINE_REG2_1.Y2 = 131
		'
		'LN_REG2_2
		'
		Me.LN_REG2_2.BorderColor = System.Drawing.SystemColors.WindowText
		Me.LN_REG2_2.Enabled = False
		Me.LN_REG2_2.Name = "LN_REG2_2"
		Me.LN_REG2_2.X1 = 332
		Me.LN_REG2_2.X2 = 332
		Me.LN_REG2_2.Y1 = 3
		Me.LN_REG2_2.Y2 = 228
		'
		'LINE_REG2_3
		'
		Me.LINE_REG2_3.BorderColor = System.Drawing.SystemColors.WindowText
		Me.LINE_REG2_3.Enabled = False
		Me.LINE_REG2_3.Name = "LINE_REG2_3"
		Me.LINE_REG2_3.Visible = False
		Me.LINE_REG2_3.X1 = 342
		Me.LINE_REG2_3.X2 = 648
		Me.LINE_REG2_3.Y1 = 107
		Me.LINE_REG2_3.Y2 = 107
		'
		'TB_INT2
		'
		Me.TB_INT2.Controls.Add(Me.FRM_INT2)
		Me.TB_INT2.Location = New System.Drawing.Point(4, 4)
		Me.TB_INT2.Name = "TB_INT2"
		Me.TB_INT2.Size = New System.Drawing.Size(681, 290)
		Me.TB_INT2.TabIndex = 2
		Me.TB_INT2.Text = "Intermediate Piping 2"
		'
		'FRM_INT2
		'
		Me.FRM_INT2.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_INT2.Controls.Add(Me.CMD_BACK_INT2)
		Me.FRM_INT2.Controls.Add(Me.CMD_NEXT_INT2)
		Me.FRM_INT2.Controls.Add(Me.DAT_LST_EQN_INT2)
		Me.FRM_INT2.Controls.Add(Me.DAT_MAXVEL_INT2)
		Me.FRM_INT2.Controls.Add(Me.COMP_INT2)
		Me.FRM_INT2.Controls.Add(Me.CMD_ADD_INT2)
		Me.FRM_INT2.Controls.Add(Me.CMD_DEL_INT2)
		Me.FRM_INT2.Controls.Add(Me.CMD_INS_INT2)
		Me.FRM_INT2.Controls.Add(Me.CMD_CLR_INT2)
		Me.FRM_INT2.Controls.Add(Me.DAT_OUTP_INT2)
		Me.FRM_INT2.Controls.Add(Me.DAT_INP_INT2)
		Me.FRM_INT2.Controls.Add(Me.DAT_Q_INT2)
		Me.FRM_INT2.Controls.Add(Me.DAT_EFF_INT2)
		Me.FRM_INT2.Controls.Add(Me.LBL_EQN_INT2)
		Me.FRM_INT2.Controls.Add(Me.LBL_MAXVEL_INT2)
		Me.FRM_INT2.Controls.Add(Me.LBL_COMP_INT2)
		Me.FRM_INT2.Controls.Add(Me.LBL_OUTP_INT2)
		Me.FRM_INT2.Controls.Add(Me.LBL_INP_INT2)
		Me.FRM_INT2.Controls.Add(Me.LBL_Q_INT2)
		Me.FRM_INT2.Controls.Add(Me.LBL_CALC_INT2)
		Me.FRM_INT2.Controls.Add(Me.LBL_EFF_INT2)
		Me.FRM_INT2.Controls.Add(Me.UNITS_EFF_INT2)
		Me.FRM_INT2.Controls.Add(Me.ShapeContainer10)
		Me.FRM_INT2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_INT2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_INT2.Location = New System.Drawing.Point(3, 4)
		Me.FRM_INT2.Name = "FRM_INT2"
		Me.FRM_INT2.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_INT2.Size = New System.Drawing.Size(671, 281)
		Me.FRM_INT2.TabIndex = 257
		Me.FRM_INT2.TabStop = False
		'
		'CMD_BACK_INT2
		'
		Me.CMD_BACK_INT2.BackColor = System.Drawing.SystemColors.Control
	End Sub
#End Region
End Class
