Partial Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
        '
        'DAT_INP_STK2
        '
        Me.DAT_INP_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_INP_STK2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_INP_STK2.Location = New System.Drawing.Point(480, 132)
        Me.DAT_INP_STK2.MaxLength = 0
        Me.DAT_INP_STK2.Multiline = True
        Me.DAT_INP_STK2.Name = "DAT_INP_STK2"
        Me.DAT_INP_STK2.ReadOnly = True
        Me.DAT_INP_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_INP_STK2.Size = New System.Drawing.Size(165, 22)
        Me.DAT_INP_STK2.TabIndex = 246
        Me.DAT_INP_STK2.TabStop = False
        Me.TT.SetToolTip(Me.DAT_INP_STK2, "Calculated Value")
        '
        'DAT_MAXVEL_STK2
        '
        Me.DAT_MAXVEL_STK2.AcceptsReturn = True
        Me.DAT_MAXVEL_STK2.BackColor = System.Drawing.Color.Yellow
        Me.DAT_MAXVEL_STK2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAXVEL_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAXVEL_STK2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAXVEL_STK2.Location = New System.Drawing.Point(480, 204)
        Me.DAT_MAXVEL_STK2.MaxLength = 0
        Me.DAT_MAXVEL_STK2.Multiline = True
        Me.DAT_MAXVEL_STK2.Name = "DAT_MAXVEL_STK2"
        Me.DAT_MAXVEL_STK2.ReadOnly = True
        Me.DAT_MAXVEL_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAXVEL_STK2.Size = New System.Drawing.Size(165, 22)
        Me.DAT_MAXVEL_STK2.TabIndex = 245
        Me.DAT_MAXVEL_STK2.TabStop = False
        Me.TT.SetToolTip(Me.DAT_MAXVEL_STK2, "Calculated Value")
        '
        'CMD_CLR_STK2
        '
        Me.CMD_CLR_STK2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLR_STK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLR_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLR_STK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLR_STK2.Location = New System.Drawing.Point(167, 188)
        Me.CMD_CLR_STK2.Name = "CMD_CLR_STK2"
        Me.CMD_CLR_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLR_STK2.Size = New System.Drawing.Size(137, 25)
        Me.CMD_CLR_STK2.TabIndex = 122
        Me.CMD_CLR_STK2.Text = "Clear"
        Me.TT.SetToolTip(Me.CMD_CLR_STK2, "Click To Clear The List")
        Me.CMD_CLR_STK2.UseVisualStyleBackColor = False
        '
        'CMD_INS_STK2
        '
        Me.CMD_INS_STK2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INS_STK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INS_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INS_STK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INS_STK2.Location = New System.Drawing.Point(24, 188)
        Me.CMD_INS_STK2.Name = "CMD_INS_STK2"
        Me.CMD_INS_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INS_STK2.Size = New System.Drawing.Size(139, 25)
        Me.CMD_INS_STK2.TabIndex = 121
        Me.CMD_INS_STK2.Text = "Insert"
        Me.TT.SetToolTip(Me.CMD_INS_STK2, "Click To Insert An Item To The List")
        Me.CMD_INS_STK2.UseVisualStyleBackColor = False
        '
        'CMD_DEL_STK2
        '
        Me.CMD_DEL_STK2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_DEL_STK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_DEL_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_DEL_STK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_DEL_STK2.Location = New System.Drawing.Point(167, 160)
        Me.CMD_DEL_STK2.Name = "CMD_DEL_STK2"
        Me.CMD_DEL_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_DEL_STK2.Size = New System.Drawing.Size(137, 25)
        Me.CMD_DEL_STK2.TabIndex = 120
        Me.CMD_DEL_STK2.Text = "Delete"
        Me.TT.SetToolTip(Me.CMD_DEL_STK2, "Click To Delete The Selected Item From The List")
        Me.CMD_DEL_STK2.UseVisualStyleBackColor = False
        '
        'CMD_ADD_STK2
        '
        Me.CMD_ADD_STK2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_ADD_STK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ADD_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ADD_STK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ADD_STK2.Location = New System.Drawing.Point(24, 160)
        Me.CMD_ADD_STK2.Name = "CMD_ADD_STK2"
        Me.CMD_ADD_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ADD_STK2.Size = New System.Drawing.Size(139, 25)
        Me.CMD_ADD_STK2.TabIndex = 119
        Me.CMD_ADD_STK2.Text = "Add"
        Me.TT.SetToolTip(Me.CMD_ADD_STK2, "Click To Add An Item To The List")
        Me.CMD_ADD_STK2.UseVisualStyleBackColor = False
        '
        'COMP_STK2
        '
        Me.COMP_STK2.BackColor = System.Drawing.SystemColors.Window
        Me.COMP_STK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.COMP_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMP_STK2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.COMP_STK2.ItemHeight = 14
        Me.COMP_STK2.Location = New System.Drawing.Point(24, 36)
        Me.COMP_STK2.Name = "COMP_STK2"
        Me.COMP_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.COMP_STK2.Size = New System.Drawing.Size(281, 116)
        Me.COMP_STK2.TabIndex = 118
        Me.TT.SetToolTip(Me.COMP_STK2, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        '
        'CK_ATMP_STK2
        '
        Me.CK_ATMP_STK2.BackColor = System.Drawing.SystemColors.Control
        Me.CK_ATMP_STK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_ATMP_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_ATMP_STK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_ATMP_STK2.Location = New System.Drawing.Point(480, 40)
        Me.CK_ATMP_STK2.Name = "CK_ATMP_STK2"
        Me.CK_ATMP_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_ATMP_STK2.Size = New System.Drawing.Size(169, 17)
        Me.CK_ATMP_STK2.TabIndex = 123
        Me.CK_ATMP_STK2.Text = "Set To Atmospheric Pressure"
        Me.TT.SetToolTip(Me.CK_ATMP_STK2, "Select To Set The Outlet Pressure To The Atmospheric Pressure")
        Me.CK_ATMP_STK2.UseVisualStyleBackColor = False
        '
        'DAT_QOUTP_STK2
        '
        Me.DAT_QOUTP_STK2.AcceptsReturn = True
        Me.DAT_QOUTP_STK2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_QOUTP_STK2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_QOUTP_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_QOUTP_STK2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_QOUTP_STK2.Location = New System.Drawing.Point(480, 60)
        Me.DAT_QOUTP_STK2.MaxLength = 0
        Me.DAT_QOUTP_STK2.Multiline = True
        Me.DAT_QOUTP_STK2.Name = "DAT_QOUTP_STK2"
        Me.DAT_QOUTP_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_QOUTP_STK2.Size = New System.Drawing.Size(73, 22)
        Me.DAT_QOUTP_STK2.TabIndex = 124
        Me.TT.SetToolTip(Me.DAT_QOUTP_STK2, "Type A Value")
        '
        'DAT_OUTP_STK2
        '
        Me.DAT_OUTP_STK2.AcceptsReturn = True
        Me.DAT_OUTP_STK2.BackColor = System.Drawing.Color.Yellow
        Me.DAT_OUTP_STK2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_OUTP_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_OUTP_STK2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_OUTP_STK2.Location = New System.Drawing.Point(480, 156)
        Me.DAT_OUTP_STK2.MaxLength = 0
        Me.DAT_OUTP_STK2.Multiline = True
        Me.DAT_OUTP_STK2.Name = "DAT_OUTP_STK2"
        Me.DAT_OUTP_STK2.ReadOnly = True
        Me.DAT_OUTP_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OUTP_STK2.Size = New System.Drawing.Size(165, 22)
        Me.DAT_OUTP_STK2.TabIndex = 244
        Me.DAT_OUTP_STK2.TabStop = False
        Me.TT.SetToolTip(Me.DAT_OUTP_STK2, "Calculated Value")
        '
        'LBL_QCOND_STK2
        '
        Me.LBL_QCOND_STK2.AutoSize = True
        Me.LBL_QCOND_STK2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_QCOND_STK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_QCOND_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_QCOND_STK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_QCOND_STK2.Location = New System.Drawing.Point(348, 16)
        Me.LBL_QCOND_STK2.Name = "LBL_QCOND_STK2"
        Me.LBL_QCOND_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_QCOND_STK2.Size = New System.Drawing.Size(93, 14)
        Me.LBL_QCOND_STK2.TabIndex = 256
        Me.LBL_QCOND_STK2.Text = "Flow Conditions..."
        '
        'LBL_Q_STK2
        '
        Me.LBL_Q_STK2.AutoSize = True
        Me.LBL_Q_STK2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Q_STK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Q_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Q_STK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Q_STK2.Location = New System.Drawing.Point(356, 184)
        Me.LBL_Q_STK2.Name = "LBL_Q_STK2"
        Me.LBL_Q_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Q_STK2.Size = New System.Drawing.Size(59, 14)
        Me.LBL_Q_STK2.TabIndex = 255
        Me.LBL_Q_STK2.Text = "Flow Rate:"
        '
        'LBL_INP_STK2
        '
        Me.LBL_INP_STK2.AutoSize = True
        Me.LBL_INP_STK2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_INP_STK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_INP_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_INP_STK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_INP_STK2.Location = New System.Drawing.Point(356, 136)
        Me.LBL_INP_STK2.Name = "LBL_INP_STK2"
        Me.LBL_INP_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_INP_STK2.Size = New System.Drawing.Size(76, 14)
        Me.LBL_INP_STK2.TabIndex = 254
        Me.LBL_INP_STK2.Text = "Inlet Pressure:"
        '
        'LBL_MAXVEL_STK2
        '
        Me.LBL_MAXVEL_STK2.AutoSize = True
        Me.LBL_MAXVEL_STK2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXVEL_STK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXVEL_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXVEL_STK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAXVEL_STK2.Location = New System.Drawing.Point(356, 208)
        Me.LBL_MAXVEL_STK2.Name = "LBL_MAXVEL_STK2"
        Me.LBL_MAXVEL_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXVEL_STK2.Size = New System.Drawing.Size(95, 14)
        Me.LBL_MAXVEL_STK2.TabIndex = 253
        Me.LBL_MAXVEL_STK2.Text = "Maximum Velocity:"
        '
        'LBL_COMP_STK2
        '
        Me.LBL_COMP_STK2.AutoSize = True
        Me.LBL_COMP_STK2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_COMP_STK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_COMP_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COMP_STK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_COMP_STK2.Location = New System.Drawing.Point(16, 16)
        Me.LBL_COMP_STK2.Name = "LBL_COMP_STK2"
        Me.LBL_COMP_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_COMP_STK2.Size = New System.Drawing.Size(76, 14)
        Me.LBL_COMP_STK2.TabIndex = 252
        Me.LBL_COMP_STK2.Text = "Components..."
        '
        'UNITS_PUS_STK2
        '
        Me.UNITS_PUS_STK2.AutoSize = True
        Me.UNITS_PUS_STK2.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_PUS_STK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_PUS_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_PUS_STK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_PUS_STK2.Location = New System.Drawing.Point(560, 64)
        Me.UNITS_PUS_STK2.Name = "UNITS_PUS_STK2"
        Me.UNITS_PUS_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_PUS_STK2.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_PUS_STK2.TabIndex = 251
        Me.UNITS_PUS_STK2.Text = "Units"
        '
        'LBL_QOUTP_STK2
        '
        Me.LBL_QOUTP_STK2.AutoSize = True
        Me.LBL_QOUTP_STK2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_QOUTP_STK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_QOUTP_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_QOUTP_STK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_QOUTP_STK2.Location = New System.Drawing.Point(356, 40)
        Me.LBL_QOUTP_STK2.Name = "LBL_QOUTP_STK2"
        Me.LBL_QOUTP_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_QOUTP_STK2.Size = New System.Drawing.Size(85, 14)
        Me.LBL_QOUTP_STK2.TabIndex = 250
        Me.LBL_QOUTP_STK2.Text = "Outlet Pressure:"
        '
        'LBL_CALC_STK2
        '
        Me.LBL_CALC_STK2.AutoSize = True
        Me.LBL_CALC_STK2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC_STK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC_STK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC_STK2.Location = New System.Drawing.Point(348, 112)
        Me.LBL_CALC_STK2.Name = "LBL_CALC_STK2"
        Me.LBL_CALC_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC_STK2.Size = New System.Drawing.Size(102, 14)
        Me.LBL_CALC_STK2.TabIndex = 249
        Me.LBL_CALC_STK2.Text = "Calculated Values..."
        '
        'LBL_OUTP_STK2
        '
        Me.LBL_OUTP_STK2.AutoSize = True
        Me.LBL_OUTP_STK2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OUTP_STK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OUTP_STK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OUTP_STK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OUTP_STK2.Location = New System.Drawing.Point(356, 160)
        Me.LBL_OUTP_STK2.Name = "LBL_OUTP_STK2"
        Me.LBL_OUTP_STK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OUTP_STK2.Size = New System.Drawing.Size(85, 14)
        Me.LBL_OUTP_STK2.TabIndex = 248
        Me.LBL_OUTP_STK2.Text = "Outlet Pressure:"
        '
        'ShapeContainer12
        '
        Me.ShapeContainer12.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer12.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer12.Name = "ShapeContainer12"
        Me.ShapeContainer12.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LINE_STK2_1, Me.LINE_STK2_2})
        Me.ShapeContainer12.Size = New System.Drawing.Size(671, 268)
        Me.ShapeContainer12.TabIndex = 257
        Me.ShapeContainer12.TabStop = False
        '
        'LINE_STK2_1
        '
        Me.LINE_STK2_1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LINE_STK2_1.Enabled = False
        Me.LINE_STK2_1.Name = "LINE_STK2_1"
        Me.LINE_STK2_1.X1 = 332
        Me.LINE_STK2_1.X2 = 332
        Me.LINE_STK2_1.Y1 = 3
        Me.LINE_STK2_1.Y2 = 228
        '
        'LINE_STK2_2
        '
        Me.LINE_STK2_2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LINE_STK2_2.Enabled = False
        Me.LINE_STK2_2.Name = "LINE_STK2_2"
        Me.LINE_STK2_2.X1 = 342
        Me.LINE_STK2_2.X2 = 648
        Me.LINE_STK2_2.Y1 = 87
        Me.LINE_STK2_2.Y2 = 87
        '
        'TB_OUTLET
        '
        Me.TB_OUTLET.Controls.Add(Me.FRM_OUTLET)
        Me.TB_OUTLET.Location = New System.Drawing.Point(4, 22)
        Me.TB_OUTLET.Name = "TB_OUTLET"
        Me.TB_OUTLET.Size = New System.Drawing.Size(681, 319)
        Me.TB_OUTLET.TabIndex = 3
        Me.TB_OUTLET.Text = "Outlet"
        '
        'FRM_OUTLET
        '
        Me.FRM_OUTLET.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_OUTLET.Controls.Add(Me.CMD_BACK_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.CMD_NEXT_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.DAT_MAXVEL_DOWN)
        Me.FRM_OUTLET.Controls.Add(Me.UNIT_LST_QUS)
        Me.FRM_OUTLET.Controls.Add(Me.DAT_MINQ_DOWN)
        Me.FRM_OUTLET.Controls.Add(Me.DAT_MAXQ_DOWN)
        Me.FRM_OUTLET.Controls.Add(Me.COMP_OUTLET)
        Me.FRM_OUTLET.Controls.Add(Me.CMD_ADD_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.CMD_DEL_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.CMD_INS_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.CMD_CLR_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.DAT_Q_DOWN)
        Me.FRM_OUTLET.Controls.Add(Me.DAT_INP_DOWN)
        Me.FRM_OUTLET.Controls.Add(Me.DAT_OUTP_DOWN)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_MAXVEL_DOWN)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_MAXQ_DOWN)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_DOWNQ)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_MINQ_DOWN)
        Me.FRM_OUTLET.Controls.Add(Me.UNITS_QUS_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_COMP_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_OUTP_DOWN)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_INP_DOWN)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_Q_DOWN)
        Me.FRM_OUTLET.Controls.Add(Me.LBL_CALC_OUT)
        Me.FRM_OUTLET.Controls.Add(Me.ShapeContainer13)
        Me.FRM_OUTLET.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_OUTLET.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_OUTLET.Location = New System.Drawing.Point(8, 4)
        Me.FRM_OUTLET.Name = "FRM_OUTLET"
        Me.FRM_OUTLET.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_OUTLET.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_OUTLET.Size = New System.Drawing.Size(666, 309)
        Me.FRM_OUTLET.TabIndex = 0
        Me.FRM_OUTLET.TabStop = False
        '
        'CMD_BACK_OUT
        '
        Me.CMD_BACK_OUT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK_OUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK_OUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK_OUT.Location = New System.Drawing.Point(16, 270)
        Me.CMD_BACK_OUT.Name = "CMD_BACK_OUT"
        Me.CMD_BACK_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK_OUT.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK_OUT.TabIndex = 23
        Me.CMD_BACK_OUT.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK_OUT, "Click To Display The Previous Data Tab")
        Me.CMD_BACK_OUT.UseVisualStyleBackColor = False
        '
        'CMD_NEXT_OUT
        '
        Me.CMD_NEXT_OUT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT_OUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT_OUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT_OUT.Location = New System.Drawing.Point(592, 270)
        Me.CMD_NEXT_OUT.Name = "CMD_NEXT_OUT"
        Me.CMD_NEXT_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT_OUT.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT_OUT.TabIndex = 24
        Me.CMD_NEXT_OUT.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT_OUT, "Click To Display The Next Data Tab")
        Me.CMD_NEXT_OUT.UseVisualStyleBackColor = False
        '
        'DAT_MAXVEL_DOWN
        '
        Me.DAT_MAXVEL_DOWN.AcceptsReturn = True
        Me.DAT_MAXVEL_DOWN.BackColor = System.Drawing.Color.Yellow
        Me.DAT_MAXVEL_DOWN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAXVEL_DOWN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAXVEL_DOWN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAXVEL_DOWN.Location = New System.Drawing.Point(480, 200)
        Me.DAT_MAXVEL_DOWN.MaxLength = 0
        Me.DAT_MAXVEL_DOWN.Multiline = True
        Me.DAT_MAXVEL_DOWN.Name = "DAT_MAXVEL_DOWN"
        Me.DAT_MAXVEL_DOWN.ReadOnly = True
        Me.DAT_MAXVEL_DOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAXVEL_DOWN.Size = New System.Drawing.Size(165, 22)
        Me.DAT_MAXVEL_DOWN.TabIndex = 22
        Me.DAT_MAXVEL_DOWN.TabStop = False
        Me.TT.SetToolTip(Me.DAT_MAXVEL_DOWN, "Calculated Value")
        '
        'UNIT_LST_QUS
        '
        Me.UNIT_LST_QUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_QUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_QUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_QUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_QUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_QUS.Location = New System.Drawing.Point(556, 36)
        Me.UNIT_LST_QUS.Name = "UNIT_LST_QUS"
        Me.UNIT_LST_QUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_QUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_QUS.TabIndex = 10
        Me.TT.SetToolTip(Me.UNIT_LST_QUS, "Dimensionsal Units - Select A Unit From The List")
        '
        'DAT_MINQ_DOWN
        '
        Me.DAT_MINQ_DOWN.AcceptsReturn = True
        Me.DAT_MINQ_DOWN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_MINQ_DOWN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MINQ_DOWN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MINQ_DOWN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MINQ_DOWN.Location = New System.Drawing.Point(480, 36)
        Me.DAT_MINQ_DOWN.MaxLength = 0
        Me.DAT_MINQ_DOWN.Multiline = True
        Me.DAT_MINQ_DOWN.Name = "DAT_MINQ_DOWN"
        Me.DAT_MINQ_DOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MINQ_DOWN.Size = New System.Drawing.Size(73, 22)
        Me.DAT_MINQ_DOWN.TabIndex = 9
        Me.TT.SetToolTip(Me.DAT_MINQ_DOWN, "Type A Value")
        '
        'DAT_MAXQ_DOWN
        '
        Me.DAT_MAXQ_DOWN.AcceptsReturn = True
        Me.DAT_MAXQ_DOWN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_MAXQ_DOWN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAXQ_DOWN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAXQ_DOWN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAXQ_DOWN.Location = New System.Drawing.Point(480, 60)
        Me.DAT_MAXQ_DOWN.MaxLength = 0
        Me.DAT_MAXQ_DOWN.Multiline = True
        Me.DAT_MAXQ_DOWN.Name = "DAT_MAXQ_DOWN"
        Me.DAT_MAXQ_DOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAXQ_DOWN.Size = New System.Drawing.Size(73, 22)
        Me.DAT_MAXQ_DOWN.TabIndex = 12
        Me.TT.SetToolTip(Me.DAT_MAXQ_DOWN, "Type A Value")
        '
        'COMP_OUTLET
        '
        Me.COMP_OUTLET.BackColor = System.Drawing.SystemColors.Window
        Me.COMP_OUTLET.Cursor = System.Windows.Forms.Cursors.Default
        Me.COMP_OUTLET.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMP_OUTLET.ForeColor = System.Drawing.SystemColors.WindowText
        Me.COMP_OUTLET.ItemHeight = 14
        Me.COMP_OUTLET.Location = New System.Drawing.Point(24, 36)
        Me.COMP_OUTLET.Name = "COMP_OUTLET"
        Me.COMP_OUTLET.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.COMP_OUTLET.Size = New System.Drawing.Size(281, 130)
        Me.COMP_OUTLET.TabIndex = 2
        Me.TT.SetToolTip(Me.COMP_OUTLET, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        '
        'CMD_ADD_OUT
        '
        Me.CMD_ADD_OUT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_ADD_OUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ADD_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ADD_OUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ADD_OUT.Location = New System.Drawing.Point(24, 176)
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
        Me.CMD_DEL_OUT.Location = New System.Drawing.Point(167, 176)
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
        Me.CMD_INS_OUT.Location = New System.Drawing.Point(24, 204)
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
        Me.CMD_CLR_OUT.Location = New System.Drawing.Point(167, 204)
        Me.CMD_CLR_OUT.Name = "CMD_CLR_OUT"
        Me.CMD_CLR_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLR_OUT.Size = New System.Drawing.Size(139, 25)
        Me.CMD_CLR_OUT.TabIndex = 6
        Me.CMD_CLR_OUT.Text = "Clear"
        Me.TT.SetToolTip(Me.CMD_CLR_OUT, "Click To Clear The List")
        Me.CMD_CLR_OUT.UseVisualStyleBackColor = False
        '
        'DAT_Q_DOWN
        '
        Me.DAT_Q_DOWN.AcceptsReturn = True
        Me.DAT_Q_DOWN.BackColor = System.Drawing.Color.Yellow
        Me.DAT_Q_DOWN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q_DOWN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q_DOWN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q_DOWN.Location = New System.Drawing.Point(480, 176)
        Me.DAT_Q_DOWN.MaxLength = 0
        Me.DAT_Q_DOWN.Multiline = True
        Me.DAT_Q_DOWN.Name = "DAT_Q_DOWN"
        Me.DAT_Q_DOWN.ReadOnly = True
        Me.DAT_Q_DOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q_DOWN.Size = New System.Drawing.Size(165, 22)
        Me.DAT_Q_DOWN.TabIndex = 20
        Me.DAT_Q_DOWN.TabStop = False
        Me.TT.SetToolTip(Me.DAT_Q_DOWN, "Calculated Value")
        '
        'DAT_INP_DOWN
        '
        Me.DAT_INP_DOWN.AcceptsReturn = True
        Me.DAT_INP_DOWN.BackColor = System.Drawing.Color.Yellow
        Me.DAT_INP_DOWN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_INP_DOWN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_INP_DOWN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_INP_DOWN.Location = New System.Drawing.Point(480, 128)
        Me.DAT_INP_DOWN.MaxLength = 0
        Me.DAT_INP_DOWN.Multiline = True
        Me.DAT_INP_DOWN.Name = "DAT_INP_DOWN"
        Me.DAT_INP_DOWN.ReadOnly = True
        Me.DAT_INP_DOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_INP_DOWN.Size = New System.Drawing.Size(165, 22)
        Me.DAT_INP_DOWN.TabIndex = 16
        Me.DAT_INP_DOWN.TabStop = False
        Me.TT.SetToolTip(Me.DAT_INP_DOWN, "Calculated Value")
        '
        'DAT_OUTP_DOWN
        '
        Me.DAT_OUTP_DOWN.AcceptsReturn = True
        Me.DAT_OUTP_DOWN.BackColor = System.Drawing.Color.Yellow
        Me.DAT_OUTP_DOWN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_OUTP_DOWN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_OUTP_DOWN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_OUTP_DOWN.Location = New System.Drawing.Point(480, 152)
        Me.DAT_OUTP_DOWN.MaxLength = 0
        Me.DAT_OUTP_DOWN.Multiline = True
        Me.DAT_OUTP_DOWN.Name = "DAT_OUTP_DOWN"
        Me.DAT_OUTP_DOWN.ReadOnly = True
        Me.DAT_OUTP_DOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OUTP_DOWN.Size = New System.Drawing.Size(165, 22)
        Me.DAT_OUTP_DOWN.TabIndex = 18
        Me.DAT_OUTP_DOWN.TabStop = False
        Me.TT.SetToolTip(Me.DAT_OUTP_DOWN, "Calculated Value")
        '
        'LBL_MAXVEL_DOWN
        '
        Me.LBL_MAXVEL_DOWN.AutoSize = True
        Me.LBL_MAXVEL_DOWN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXVEL_DOWN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXVEL_DOWN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXVEL_DOWN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAXVEL_DOWN.Location = New System.Drawing.Point(356, 204)
        Me.LBL_MAXVEL_DOWN.Name = "LBL_MAXVEL_DOWN"
        Me.LBL_MAXVEL_DOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXVEL_DOWN.Size = New System.Drawing.Size(95, 14)
        Me.LBL_MAXVEL_DOWN.TabIndex = 21
        Me.LBL_MAXVEL_DOWN.Text = "Maximum Velocity:"
        '
        'LBL_MAXQ_DOWN
        '
        Me.LBL_MAXQ_DOWN.AutoSize = True
        Me.LBL_MAXQ_DOWN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXQ_DOWN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXQ_DOWN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXQ_DOWN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAXQ_DOWN.Location = New System.Drawing.Point(356, 64)
        Me.LBL_MAXQ_DOWN.Name = "LBL_MAXQ_DOWN"
        Me.LBL_MAXQ_DOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXQ_DOWN.Size = New System.Drawing.Size(106, 14)
        Me.LBL_MAXQ_DOWN.TabIndex = 11
        Me.LBL_MAXQ_DOWN.Text = "Maximum Flow Rate:"
        '
        'LBL_DOWNQ
        '
        Me.LBL_DOWNQ.AutoSize = True
        Me.LBL_DOWNQ.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DOWNQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DOWNQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DOWNQ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DOWNQ.Location = New System.Drawing.Point(348, 16)
        Me.LBL_DOWNQ.Name = "LBL_DOWNQ"
        Me.LBL_DOWNQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DOWNQ.Size = New System.Drawing.Size(136, 14)
        Me.LBL_DOWNQ.TabIndex = 7
        Me.LBL_DOWNQ.Text = "Downstream Flow Rates..."
        '
        'LBL_MINQ_DOWN
        '
        Me.LBL_MINQ_DOWN.AutoSize = True
        Me.LBL_MINQ_DOWN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MINQ_DOWN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MINQ_DOWN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MINQ_DOWN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MINQ_DOWN.Location = New System.Drawing.Point(356, 40)
        Me.LBL_MINQ_DOWN.Name = "LBL_MINQ_DOWN"
        Me.LBL_MINQ_DOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MINQ_DOWN.Size = New System.Drawing.Size(102, 14)
        Me.LBL_MINQ_DOWN.TabIndex = 8
        Me.LBL_MINQ_DOWN.Text = "Minimum Flow Rate:"
        '
        'UNITS_QUS_OUT
        '
        Me.UNITS_QUS_OUT.AutoSize = True
        Me.UNITS_QUS_OUT.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_QUS_OUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_QUS_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_QUS_OUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_QUS_OUT.Location = New System.Drawing.Point(560, 64)
        Me.UNITS_QUS_OUT.Name = "UNITS_QUS_OUT"
        Me.UNITS_QUS_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_QUS_OUT.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_QUS_OUT.TabIndex = 13
        Me.UNITS_QUS_OUT.Text = "Units"
        '
        'LBL_COMP_OUT
        '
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
        '
        'LBL_OUTP_DOWN
        '
        Me.LBL_OUTP_DOWN.AutoSize = True
        Me.LBL_OUTP_DOWN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OUTP_DOWN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OUTP_DOWN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OUTP_DOWN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OUTP_DOWN.Location = New System.Drawing.Point(356, 156)
        Me.LBL_OUTP_DOWN.Name = "LBL_OUTP_DOWN"
        Me.LBL_OUTP_DOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OUTP_DOWN.Size = New System.Drawing.Size(85, 14)
        Me.LBL_OUTP_DOWN.TabIndex = 17
        Me.LBL_OUTP_DOWN.Text = "Outlet Pressure:"
        '
        'LBL_INP_DOWN
        '
        Me.LBL_INP_DOWN.AutoSize = True
        Me.LBL_INP_DOWN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_INP_DOWN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_INP_DOWN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_INP_DOWN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_INP_DOWN.Location = New System.Drawing.Point(356, 132)
        Me.LBL_INP_DOWN.Name = "LBL_INP_DOWN"
        Me.LBL_INP_DOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_INP_DOWN.Size = New System.Drawing.Size(76, 14)
        Me.LBL_INP_DOWN.TabIndex = 15
        Me.LBL_INP_DOWN.Text = "Inlet Pressure:"
        '
        'LBL_Q_DOWN
        '
        Me.LBL_Q_DOWN.AutoSize = True
        Me.LBL_Q_DOWN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Q_DOWN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Q_DOWN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Q_DOWN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Q_DOWN.Location = New System.Drawing.Point(356, 180)
        Me.LBL_Q_DOWN.Name = "LBL_Q_DOWN"
        Me.LBL_Q_DOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Q_DOWN.Size = New System.Drawing.Size(59, 14)
        Me.LBL_Q_DOWN.TabIndex = 19
        Me.LBL_Q_DOWN.Text = "Flow Rate:"
        '
        'LBL_CALC_OUT
        '
        Me.LBL_CALC_OUT.AutoSize = True
        Me.LBL_CALC_OUT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC_OUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC_OUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC_OUT.Location = New System.Drawing.Point(348, 112)
        Me.LBL_CALC_OUT.Name = "LBL_CALC_OUT"
        Me.LBL_CALC_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC_OUT.Size = New System.Drawing.Size(102, 14)
        Me.LBL_CALC_OUT.TabIndex = 14
        Me.LBL_CALC_OUT.Text = "Calculated Values..."
        '
        'ShapeContainer13
        '
        Me.ShapeContainer13.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer13.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer13.Name = "ShapeContainer13"
        Me.ShapeContainer13.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LINE_OUT2, Me.LINE_OUT1})
        Me.ShapeContainer13.Size = New System.Drawing.Size(666, 296)
        Me.ShapeContainer13.TabIndex = 0
        Me.ShapeContainer13.TabStop = False
        '
        'LINE_OUT2
        '
        Me.LINE_OUT2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LINE_OUT2.Enabled = False
        Me.LINE_OUT2.Name = "LINE_OUT2"
        Me.LINE_OUT2.X1 = 648
        Me.LINE_OUT2.X2 = 342
        Me.LINE_OUT2.Y1 = 87
        Me.LINE_OUT2.Y2 = 87
        '
        'LINE_OUT1
        '
        Me.LINE_OUT1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LINE_OUT1.Enabled = False
        Me.LINE_OUT1.Name = "LINE_OUT1"
        Me.LINE_OUT1.X1 = 332
        Me.LINE_OUT1.X2 = 332
        Me.LINE_OUT1.Y1 = 3
        Me.LINE_OUT1.Y2 = 239
        '
        'TB_CMPL
        '
        Me.TB_CMPL.Controls.Add(Me.FRM_QCOMP)
        Me.TB_CMPL.Controls.Add(Me.FRM_PCOMP)
        Me.TB_CMPL.Location = New System.Drawing.Point(4, 22)
        Me.TB_CMPL.Name = "TB_CMPL"
        Me.TB_CMPL.Size = New System.Drawing.Size(681, 319)
        Me.TB_CMPL.TabIndex = 4
        Me.TB_CMPL.Text = "Compliance"
        '
        'FRM_QCOMP
        '
        Me.FRM_QCOMP.Controls.Add(Me.DAT_REG1)
        Me.FRM_QCOMP.Controls.Add(Me.DAT_RLFV1)
        Me.FRM_QCOMP.Controls.Add(Me.DAT_RLFV2)
        Me.FRM_QCOMP.Controls.Add(Me.DAT_REG2)
        Me.FRM_QCOMP.Controls.Add(Me.LBL_REG1)
        Me.FRM_QCOMP.Controls.Add(Me.LBL_RLFV1)
        Me.FRM_QCOMP.Controls.Add(Me.LBL_RLFV2)
        Me.FRM_QCOMP.Controls.Add(Me.LBL_REG2)
        Me.FRM_QCOMP.Location = New System.Drawing.Point(8, 4)
        Me.FRM_QCOMP.Name = "FRM_QCOMP"
        Me.FRM_QCOMP.Size = New System.Drawing.Size(666, 81)
        Me.FRM_QCOMP.TabIndex = 0
        Me.FRM_QCOMP.TabStop = False
        Me.FRM_QCOMP.Text = "Capacity..."
        '
        'DAT_REG1
        '
        Me.DAT_REG1.AcceptsReturn = True
        Me.DAT_REG1.BackColor = System.Drawing.Color.Yellow
        Me.DAT_REG1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_REG1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_REG1.Location = New System.Drawing.Point(128, 20)
        Me.DAT_REG1.MaxLength = 0
        Me.DAT_REG1.Multiline = True
        Me.DAT_REG1.Name = "DAT_REG1"
        Me.DAT_REG1.ReadOnly = True
        Me.DAT_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_REG1.Size = New System.Drawing.Size(165, 22)
        Me.DAT_REG1.TabIndex = 1
        Me.DAT_REG1.TabStop = False
        Me.TT.SetToolTip(Me.DAT_REG1, "Calculated Value")
        '
        'DAT_RLFV1
        '
        Me.DAT_RLFV1.AcceptsReturn = True
        Me.DAT_RLFV1.BackColor = System.Drawing.Color.Yellow
        Me.DAT_RLFV1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_RLFV1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_RLFV1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_RLFV1.Location = New System.Drawing.Point(468, 20)
        Me.DAT_RLFV1.MaxLength = 0
        Me.DAT_RLFV1.Multiline = True
        Me.DAT_RLFV1.Name = "DAT_RLFV1"
        Me.DAT_RLFV1.ReadOnly = True
        Me.DAT_RLFV1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_RLFV1.Size = New System.Drawing.Size(165, 22)
        Me.DAT_RLFV1.TabIndex = 3
        Me.DAT_RLFV1.TabStop = False
        Me.TT.SetToolTip(Me.DAT_RLFV1, "Calculated Value")
        '
        'DAT_RLFV2
        '
        Me.DAT_RLFV2.AcceptsReturn = True
        Me.DAT_RLFV2.BackColor = System.Drawing.Color.Yellow
        Me.DAT_RLFV2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_RLFV2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_RLFV2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_RLFV2.Location = New System.Drawing.Point(468, 44)
        Me.DAT_RLFV2.MaxLength = 0
        Me.DAT_RLFV2.Multiline = True
        Me.DAT_RLFV2.Name = "DAT_RLFV2"
        Me.DAT_RLFV2.ReadOnly = True
        Me.DAT_RLFV2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_RLFV2.Size = New System.Drawing.Size(165, 22)
        Me.DAT_RLFV2.TabIndex = 7
        Me.DAT_RLFV2.TabStop = False
        Me.TT.SetToolTip(Me.DAT_RLFV2, "Calculated Value")
        '
        'DAT_REG2
        '
        Me.DAT_REG2.AcceptsReturn = True
        Me.DAT_REG2.BackColor = System.Drawing.Color.Yellow
        Me.DAT_REG2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_REG2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_REG2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_REG2.Location = New System.Drawing.Point(128, 44)
        Me.DAT_REG2.MaxLength = 0
        Me.DAT_REG2.Multiline = True
        Me.DAT_REG2.Name = "DAT_REG2"
        Me.DAT_REG2.ReadOnly = True
        Me.DAT_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_REG2.Size = New System.Drawing.Size(165, 22)
        Me.DAT_REG2.TabIndex = 5
        Me.DAT_REG2.TabStop = False
        Me.TT.SetToolTip(Me.DAT_REG2, "Calculated Value")
        '
        'LBL_REG1
        '
        Me.LBL_REG1.AutoSize = True
        Me.LBL_REG1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_REG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_REG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_REG1.Location = New System.Drawing.Point(16, 24)
        Me.LBL_REG1.Name = "LBL_REG1"
        Me.LBL_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_REG1.Size = New System.Drawing.Size(65, 14)
        Me.LBL_REG1.TabIndex = 0
        Me.LBL_REG1.Text = "Regulator 1:"
        '
        'LBL_RLFV1
        '
        Me.LBL_RLFV1.AutoSize = True
        Me.LBL_RLFV1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_RLFV1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_RLFV1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_RLFV1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_RLFV1.Location = New System.Drawing.Point(377, 24)
        Me.LBL_RLFV1.Name = "LBL_RLFV1"
        Me.LBL_RLFV1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_RLFV1.Size = New System.Drawing.Size(76, 14)
        Me.LBL_RLFV1.TabIndex = 2
        Me.LBL_RLFV1.Text = "Relief Valve 1:"
        Me.LBL_RLFV1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LBL_RLFV2
        '
        Me.LBL_RLFV2.AutoSize = True
        Me.LBL_RLFV2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_RLFV2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_RLFV2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_RLFV2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_RLFV2.Location = New System.Drawing.Point(377, 48)
        Me.LBL_RLFV2.Name = "LBL_RLFV2"
        Me.LBL_RLFV2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_RLFV2.Size = New System.Drawing.Size(76, 14)
        Me.LBL_RLFV2.TabIndex = 6
        Me.LBL_RLFV2.Text = "Relief Valve 2:"
        Me.LBL_RLFV2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LBL_REG2
        '
        Me.LBL_REG2.AutoSize = True
        Me.LBL_REG2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_REG2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_REG2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_REG2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_REG2.Location = New System.Drawing.Point(16, 48)
        Me.LBL_REG2.Name = "LBL_REG2"
        Me.LBL_REG2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_REG2.Size = New System.Drawing.Size(65, 14)
        Me.LBL_REG2.TabIndex = 4
        Me.LBL_REG2.Text = "Regulator 2:"
        '
        'FRM_PCOMP
        '
        Me.FRM_PCOMP.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_PCOMP.Controls.Add(Me.LST_CODE)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_CODE)
        Me.FRM_PCOMP.Controls.Add(Me.CMD_BACK_COMP)
        Me.FRM_PCOMP.Controls.Add(Me.CMD_NEXT_COMP)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_OUT_MAOP)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_OUT_MAXC)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_OUT_MAXA)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_OUTLET)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_UP2_MAOP)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_INT2_MAOP)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_UP2_MAXC)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_INT2_MAXC)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_UP2_MAXA)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_INT2_MAXA)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_INT2)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_UP_SUP2)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_UP1_MAOP)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_INT1_MAOP)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_UP1_MAXC)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_INT1_MAXC)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_UP1_MAXA)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_INT1_MAXA)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_INT1)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_UP_SUP1)
        Me.FRM_PCOMP.Controls.Add(Me.UNITS_5)
        Me.FRM_PCOMP.Controls.Add(Me.UNITS_4)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_OUTLET)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_INT2)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_UP_SUP2)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_PER_MAOP)
        Me.FRM_PCOMP.Controls.Add(Me.UNITS_3)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_MAX_CALC)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_MAX_ALLOW)
        Me.FRM_PCOMP.Controls.Add(Me.UNITS_2)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_INT1)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_UP_SUP1)
        Me.FRM_PCOMP.Controls.Add(Me.UNITS_1)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_MAOP)
        Me.FRM_PCOMP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_PCOMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_PCOMP.Location = New System.Drawing.Point(8, 88)
        Me.FRM_PCOMP.Name = "FRM_PCOMP"
        Me.FRM_PCOMP.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_PCOMP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_PCOMP.Size = New System.Drawing.Size(666, 225)
        Me.FRM_PCOMP.TabIndex = 1
        Me.FRM_PCOMP.TabStop = False
        Me.FRM_PCOMP.Text = "Pressure..."
        '
        'LST_CODE
        '
        Me.LST_CODE.BackColor = System.Drawing.SystemColors.Window
    End Sub
#End Region
End Class
