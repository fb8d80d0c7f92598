Partial Friend Class CalcRegRlf2Cut
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
		'Do not modify it using the code editor.
				Me.LBL_QEQN_INT1.Cursor = System.Windows.Forms.Cursors.Default
				Me.LBL_QEQN_INT1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.LBL_QEQN_INT1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.LBL_QEQN_INT1.Location = New System.Drawing.Point(24, 192)
				Me.LBL_QEQN_INT1.Name = "LBL_QEQN_INT1"
				Me.LBL_QEQN_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.LBL_QEQN_INT1.Size = New System.Drawing.Size(101, 14)
				Me.LBL_QEQN_INT1.TabIndex = 320
				Me.LBL_QEQN_INT1.Text = "Pipe Flow Equation:"
				Me.LBL_EFF_INT1.AutoSize = True
				Me.LBL_EFF_INT1.BackColor = System.Drawing.Color.Transparent
				Me.LBL_EFF_INT1.Cursor = System.Windows.Forms.Cursors.Default
				Me.LBL_EFF_INT1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.LBL_EFF_INT1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.LBL_EFF_INT1.Location = New System.Drawing.Point(24, 168)
				Me.LBL_EFF_INT1.Name = "LBL_EFF_INT1"
				Me.LBL_EFF_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.LBL_EFF_INT1.Size = New System.Drawing.Size(81, 14)
				Me.LBL_EFF_INT1.TabIndex = 319
				Me.LBL_EFF_INT1.Text = "Pipe Efficiency:"
				Me.UNITS_EUS_INT1.AutoSize = True
				Me.UNITS_EUS_INT1.BackColor = System.Drawing.Color.Transparent
				Me.UNITS_EUS_INT1.Cursor = System.Windows.Forms.Cursors.Default
				Me.UNITS_EUS_INT1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.UNITS_EUS_INT1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.UNITS_EUS_INT1.Location = New System.Drawing.Point(220, 168)
				Me.UNITS_EUS_INT1.Name = "UNITS_EUS_INT1"
				Me.UNITS_EUS_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.UNITS_EUS_INT1.Size = New System.Drawing.Size(31, 14)
				Me.UNITS_EUS_INT1.TabIndex = 318
				Me.UNITS_EUS_INT1.Text = "Units"
				Me.ShapeContainer5.Location = New System.Drawing.Point(0, 13)
				Me.ShapeContainer5.Margin = New System.Windows.Forms.Padding(0)
				Me.ShapeContainer5.Name = "ShapeContainer5"
				Me.ShapeContainer5.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape(){Me.LINE_INT1_1})
				Me.ShapeContainer5.Size = New System.Drawing.Size(671, 268)
				Me.ShapeContainer5.TabIndex = 327
				Me.ShapeContainer5.TabStop = False
				Me.LINE_INT1_1.BorderColor = System.Drawing.SystemColors.WindowText
				Me.LINE_INT1_1.Enabled = False
				Me.LINE_INT1_1.Name = "LINE_INT1_1"
				Me.LINE_INT1_1.X1 = 332
				Me.LINE_INT1_1.X2 = 332
				Me.LINE_INT1_1.Y1 = 3
				Me.LINE_INT1_1.Y2 = 228
				Me.TB_RLF1.Controls.Add(Me.FRM_RLF1)
				Me.TB_RLF1.Location = New System.Drawing.Point(4, 4)
				Me.TB_RLF1.Name = "TB_RLF1"
				Me.TB_RLF1.Size = New System.Drawing.Size(681, 290)
				Me.TB_RLF1.TabIndex = 3
				Me.TB_RLF1.Text = "Relief Valve 1"
				Me.FRM_RLF1.BackColor = System.Drawing.SystemColors.Control
				Me.FRM_RLF1.Controls.Add(Me.DAT_LST_NO_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.CMD_BACK_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.CMD_NEXT_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.CMD_INFO_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.CMD_SEL_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.UNIT_LST_AUS_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.DAT_FACTOR_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.DAT_OP_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.DAT_SETP_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.DAT_INP_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.DAT_Q_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.DAT_LST_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.DAT_OUTP_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.UNIT_LST_PUS_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.DAT_BUILD_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.LBL_BUILD_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.LBL_FACT_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.LBL_OP_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.LBL_SETP_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.LBL_VLV_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.LBL_CALC_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.LBL_Q_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.LBL_INP_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.LBL_STC_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.LBL_OUTP_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.LBL_NO_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.UNITS_BUILD_RLF1)
				Me.FRM_RLF1.Controls.Add(Me.ShapeContainer6)
				Me.FRM_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.FRM_RLF1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.FRM_RLF1.Location = New System.Drawing.Point(3, 4)
				Me.FRM_RLF1.Name = "FRM_RLF1"
				Me.FRM_RLF1.Padding = New System.Windows.Forms.Padding(0)
				Me.FRM_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.FRM_RLF1.Size = New System.Drawing.Size(671, 281)
				Me.FRM_RLF1.TabIndex = 327
				Me.FRM_RLF1.TabStop = False
				Me.DAT_LST_NO_RLF1.BackColor = System.Drawing.SystemColors.Window
				Me.DAT_LST_NO_RLF1.Cursor = System.Windows.Forms.Cursors.Default
				Me.DAT_LST_NO_RLF1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
				Me.DAT_LST_NO_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.DAT_LST_NO_RLF1.ForeColor = System.Drawing.SystemColors.WindowText
				Me.DAT_LST_NO_RLF1.Location = New System.Drawing.Point(132, 132)
				Me.DAT_LST_NO_RLF1.Name = "DAT_LST_NO_RLF1"
				Me.DAT_LST_NO_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.DAT_LST_NO_RLF1.Size = New System.Drawing.Size(73, 22)
				Me.DAT_LST_NO_RLF1.TabIndex = 68
				Me.TT.SetToolTip(Me.DAT_LST_NO_RLF1, "Select A Number From The List")
				Me.CMD_BACK_RLF1.BackColor = System.Drawing.SystemColors.Control
				Me.CMD_BACK_RLF1.Cursor = System.Windows.Forms.Cursors.Default
				Me.CMD_BACK_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.CMD_BACK_RLF1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.CMD_BACK_RLF1.Location = New System.Drawing.Point(16, 244)
				Me.CMD_BACK_RLF1.Name = "CMD_BACK_RLF1"
				Me.CMD_BACK_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.CMD_BACK_RLF1.Size = New System.Drawing.Size(57, 25)
				Me.CMD_BACK_RLF1.TabIndex = 69
				Me.CMD_BACK_RLF1.Text = "<Bac&k"
				Me.TT.SetToolTip(Me.CMD_BACK_RLF1, "Click To Display The Previous Data Tab")
				Me.CMD_BACK_RLF1.UseVisualStyleBackColor = False
				Me.CMD_NEXT_RLF1.BackColor = System.Drawing.SystemColors.Control
				Me.CMD_NEXT_RLF1.Cursor = System.Windows.Forms.Cursors.Default
				Me.CMD_NEXT_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.CMD_NEXT_RLF1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.CMD_NEXT_RLF1.Location = New System.Drawing.Point(588, 244)
				Me.CMD_NEXT_RLF1.Name = "CMD_NEXT_RLF1"
				Me.CMD_NEXT_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.CMD_NEXT_RLF1.Size = New System.Drawing.Size(57, 25)
				Me.CMD_NEXT_RLF1.TabIndex = 70
				Me.CMD_NEXT_RLF1.Text = "Ne&xt>"
				Me.TT.SetToolTip(Me.CMD_NEXT_RLF1, "Click To Display The Next Data Tab")
				Me.CMD_NEXT_RLF1.UseVisualStyleBackColor = False
				Me.CMD_INFO_RLF1.BackColor = System.Drawing.SystemColors.Control
				Me.CMD_INFO_RLF1.Cursor = System.Windows.Forms.Cursors.Default
				Me.CMD_INFO_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.CMD_INFO_RLF1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.CMD_INFO_RLF1.Location = New System.Drawing.Point(299, 36)
				Me.CMD_INFO_RLF1.Name = "CMD_INFO_RLF1"
				Me.CMD_INFO_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.CMD_INFO_RLF1.Size = New System.Drawing.Size(13, 20)
				Me.CMD_INFO_RLF1.TabIndex = 63
				Me.CMD_INFO_RLF1.Text = "i"
				Me.TT.SetToolTip(Me.CMD_INFO_RLF1, "Click To Display The Device Data")
				Me.CMD_INFO_RLF1.UseVisualStyleBackColor = False
				Me.CMD_SEL_RLF1.BackColor = System.Drawing.SystemColors.Control
				Me.CMD_SEL_RLF1.Cursor = System.Windows.Forms.Cursors.Default
				Me.CMD_SEL_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.CMD_SEL_RLF1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.CMD_SEL_RLF1.Location = New System.Drawing.Point(109, 36)
				Me.CMD_SEL_RLF1.Name = "CMD_SEL_RLF1"
				Me.CMD_SEL_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.CMD_SEL_RLF1.Size = New System.Drawing.Size(13, 20)
				Me.CMD_SEL_RLF1.TabIndex = 61
				Me.CMD_SEL_RLF1.Text = "?"
				Me.TT.SetToolTip(Me.CMD_SEL_RLF1, "Click To Display A Selection Screen")
				Me.CMD_SEL_RLF1.UseVisualStyleBackColor = False
				Me.UNIT_LST_AUS_RLF1.BackColor = System.Drawing.SystemColors.Window
				Me.UNIT_LST_AUS_RLF1.Cursor = System.Windows.Forms.Cursors.Default
				Me.UNIT_LST_AUS_RLF1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
				Me.UNIT_LST_AUS_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.UNIT_LST_AUS_RLF1.ForeColor = System.Drawing.SystemColors.WindowText
				Me.UNIT_LST_AUS_RLF1.Location = New System.Drawing.Point(208, 60)
				Me.UNIT_LST_AUS_RLF1.Name = "UNIT_LST_AUS_RLF1"
				Me.UNIT_LST_AUS_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.UNIT_LST_AUS_RLF1.Size = New System.Drawing.Size(89, 22)
				Me.UNIT_LST_AUS_RLF1.TabIndex = 64
				Me.TT.SetToolTip(Me.UNIT_LST_AUS_RLF1, "Dimensional Units - Select A Unit From The List")
				Me.DAT_FACTOR_RLF1.AcceptsReturn = True
				Me.DAT_FACTOR_RLF1.BackColor = System.Drawing.Color.Yellow
				Me.DAT_FACTOR_RLF1.Cursor = System.Windows.Forms.Cursors.IBeam
				Me.DAT_FACTOR_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.DAT_FACTOR_RLF1.ForeColor = System.Drawing.SystemColors.WindowText
				Me.DAT_FACTOR_RLF1.Location = New System.Drawing.Point(132, 60)
				Me.DAT_FACTOR_RLF1.MaxLength = 0
				Me.DAT_FACTOR_RLF1.Multiline = True
				Me.DAT_FACTOR_RLF1.Name = "DAT_FACTOR_RLF1"
				Me.DAT_FACTOR_RLF1.ReadOnly = True
				Me.DAT_FACTOR_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.DAT_FACTOR_RLF1.Size = New System.Drawing.Size(73, 22)
				Me.DAT_FACTOR_RLF1.TabIndex = 332
				Me.DAT_FACTOR_RLF1.TabStop = False
				Me.TT.SetToolTip(Me.DAT_FACTOR_RLF1, "Calculated Value")
				Me.DAT_OP_RLF1.AcceptsReturn = True
				Me.DAT_OP_RLF1.BackColor = System.Drawing.Color.Yellow
				Me.DAT_OP_RLF1.Cursor = System.Windows.Forms.Cursors.IBeam
				Me.DAT_OP_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.DAT_OP_RLF1.ForeColor = System.Drawing.SystemColors.WindowText
				Me.DAT_OP_RLF1.Location = New System.Drawing.Point(24, 196)
				Me.DAT_OP_RLF1.MaxLength = 0
				Me.DAT_OP_RLF1.Multiline = True
				Me.DAT_OP_RLF1.Name = "DAT_OP_RLF1"
				Me.DAT_OP_RLF1.ReadOnly = True
				Me.DAT_OP_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.DAT_OP_RLF1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
				Me.DAT_OP_RLF1.Size = New System.Drawing.Size(621, 37)
				Me.DAT_OP_RLF1.TabIndex = 331
				Me.DAT_OP_RLF1.TabStop = False
				Me.TT.SetToolTip(Me.DAT_OP_RLF1, "Calculation Details")
				Me.DAT_SETP_RLF1.AcceptsReturn = True
				Me.DAT_SETP_RLF1.BackColor = System.Drawing.SystemColors.Window
				Me.DAT_SETP_RLF1.Cursor = System.Windows.Forms.Cursors.IBeam
				Me.DAT_SETP_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.DAT_SETP_RLF1.ForeColor = System.Drawing.SystemColors.WindowText
				Me.DAT_SETP_RLF1.Location = New System.Drawing.Point(132, 84)
				Me.DAT_SETP_RLF1.MaxLength = 0
				Me.DAT_SETP_RLF1.Multiline = True
				Me.DAT_SETP_RLF1.Name = "DAT_SETP_RLF1"
				Me.DAT_SETP_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.DAT_SETP_RLF1.Size = New System.Drawing.Size(73, 22)
				Me.DAT_SETP_RLF1.TabIndex = 65
				Me.TT.SetToolTip(Me.DAT_SETP_RLF1, "Type A Value")
				Me.DAT_INP_RLF1.AcceptsReturn = True
				Me.DAT_INP_RLF1.BackColor = System.Drawing.Color.Yellow
				Me.DAT_INP_RLF1.Cursor = System.Windows.Forms.Cursors.IBeam
				Me.DAT_INP_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.DAT_INP_RLF1.ForeColor = System.Drawing.SystemColors.WindowText
				Me.DAT_INP_RLF1.Location = New System.Drawing.Point(480, 36)
				Me.DAT_INP_RLF1.MaxLength = 0
				Me.DAT_INP_RLF1.Multiline = True
				Me.DAT_INP_RLF1.Name = "DAT_INP_RLF1"
				Me.DAT_INP_RLF1.ReadOnly = True
				Me.DAT_INP_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.DAT_INP_RLF1.Size = New System.Drawing.Size(165, 22)
				Me.DAT_INP_RLF1.TabIndex = 330
				Me.DAT_INP_RLF1.TabStop = False
				Me.TT.SetToolTip(Me.DAT_INP_RLF1, "Calculated Value")
				Me.DAT_Q_RLF1.AcceptsReturn = True
				Me.DAT_Q_RLF1.BackColor = System.Drawing.Color.Yellow
				Me.DAT_Q_RLF1.Cursor = System.Windows.Forms.Cursors.IBeam
				Me.DAT_Q_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.DAT_Q_RLF1.ForeColor = System.Drawing.SystemColors.WindowText
				Me.DAT_Q_RLF1.Location = New System.Drawing.Point(480, 84)
				Me.DAT_Q_RLF1.MaxLength = 0
				Me.DAT_Q_RLF1.Multiline = True
				Me.DAT_Q_RLF1.Name = "DAT_Q_RLF1"
				Me.DAT_Q_RLF1.ReadOnly = True
				Me.DAT_Q_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.DAT_Q_RLF1.Size = New System.Drawing.Size(165, 22)
				Me.DAT_Q_RLF1.TabIndex = 329
				Me.DAT_Q_RLF1.TabStop = False
				Me.TT.SetToolTip(Me.DAT_Q_RLF1, "Calculated Value")
				Me.DAT_LST_RLF1.BackColor = System.Drawing.SystemColors.Window
				Me.DAT_LST_RLF1.Cursor = System.Windows.Forms.Cursors.Default
				Me.DAT_LST_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.DAT_LST_RLF1.ForeColor = System.Drawing.SystemColors.WindowText
				Me.DAT_LST_RLF1.Location = New System.Drawing.Point(124, 36)
				Me.DAT_LST_RLF1.Name = "DAT_LST_RLF1"
				Me.DAT_LST_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.DAT_LST_RLF1.Size = New System.Drawing.Size(174, 22)
				Me.DAT_LST_RLF1.TabIndex = 62
				Me.DAT_LST_RLF1.Text = "DAT_LST"
				Me.TT.SetToolTip(Me.DAT_LST_RLF1, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection " &
		"Screen")
				Me.DAT_OUTP_RLF1.AcceptsReturn = True
				Me.DAT_OUTP_RLF1.BackColor = System.Drawing.Color.Yellow
				Me.DAT_OUTP_RLF1.Cursor = System.Windows.Forms.Cursors.IBeam
				Me.DAT_OUTP_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.DAT_OUTP_RLF1.ForeColor = System.Drawing.SystemColors.WindowText
				Me.DAT_OUTP_RLF1.Location = New System.Drawing.Point(480, 60)
				Me.DAT_OUTP_RLF1.MaxLength = 0
				Me.DAT_OUTP_RLF1.Multiline = True
				Me.DAT_OUTP_RLF1.Name = "DAT_OUTP_RLF1"
				Me.DAT_OUTP_RLF1.ReadOnly = True
				Me.DAT_OUTP_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.DAT_OUTP_RLF1.Size = New System.Drawing.Size(165, 22)
				Me.DAT_OUTP_RLF1.TabIndex = 328
				Me.DAT_OUTP_RLF1.TabStop = False
				Me.TT.SetToolTip(Me.DAT_OUTP_RLF1, "Calculated Value")
				Me.UNIT_LST_PUS_RLF1.BackColor = System.Drawing.SystemColors.Window
				Me.UNIT_LST_PUS_RLF1.Cursor = System.Windows.Forms.Cursors.Default
				Me.UNIT_LST_PUS_RLF1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
				Me.UNIT_LST_PUS_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.UNIT_LST_PUS_RLF1.ForeColor = System.Drawing.SystemColors.WindowText
				Me.UNIT_LST_PUS_RLF1.Location = New System.Drawing.Point(208, 84)
				Me.UNIT_LST_PUS_RLF1.Name = "UNIT_LST_PUS_RLF1"
				Me.UNIT_LST_PUS_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.UNIT_LST_PUS_RLF1.Size = New System.Drawing.Size(89, 22)
				Me.UNIT_LST_PUS_RLF1.Sorted = True
				Me.UNIT_LST_PUS_RLF1.TabIndex = 66
				Me.TT.SetToolTip(Me.UNIT_LST_PUS_RLF1, "Dimensional Units - Select A Unit From The List")
				Me.DAT_BUILD_RLF1.AcceptsReturn = True
				Me.DAT_BUILD_RLF1.BackColor = System.Drawing.SystemColors.Window
				Me.DAT_BUILD_RLF1.Cursor = System.Windows.Forms.Cursors.IBeam
				Me.DAT_BUILD_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.DAT_BUILD_RLF1.ForeColor = System.Drawing.SystemColors.WindowText
				Me.DAT_BUILD_RLF1.Location = New System.Drawing.Point(132, 108)
				Me.DAT_BUILD_RLF1.MaxLength = 0
				Me.DAT_BUILD_RLF1.Multiline = True
				Me.DAT_BUILD_RLF1.Name = "DAT_BUILD_RLF1"
				Me.DAT_BUILD_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.DAT_BUILD_RLF1.Size = New System.Drawing.Size(73, 22)
				Me.DAT_BUILD_RLF1.TabIndex = 67
				Me.TT.SetToolTip(Me.DAT_BUILD_RLF1, "Type A Value Above The Set Pressure")
				Me.LBL_BUILD_RLF1.AutoSize = True
				Me.LBL_BUILD_RLF1.BackColor = System.Drawing.Color.Transparent
				Me.LBL_BUILD_RLF1.Cursor = System.Windows.Forms.Cursors.Default
				Me.LBL_BUILD_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.LBL_BUILD_RLF1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.LBL_BUILD_RLF1.Location = New System.Drawing.Point(24, 112)
				Me.LBL_BUILD_RLF1.Name = "LBL_BUILD_RLF1"
				Me.LBL_BUILD_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.LBL_BUILD_RLF1.Size = New System.Drawing.Size(93, 14)
				Me.LBL_BUILD_RLF1.TabIndex = 344
				Me.LBL_BUILD_RLF1.Text = "Minimum Build-Up:"
				Me.LBL_FACT_RLF1.AutoSize = True
				Me.LBL_FACT_RLF1.BackColor = System.Drawing.Color.Transparent
				Me.LBL_FACT_RLF1.Cursor = System.Windows.Forms.Cursors.Default
				Me.LBL_FACT_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.LBL_FACT_RLF1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.LBL_FACT_RLF1.Location = New System.Drawing.Point(24, 64)
				Me.LBL_FACT_RLF1.Name = "LBL_FACT_RLF1"
				Me.LBL_FACT_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.LBL_FACT_RLF1.Size = New System.Drawing.Size(73, 14)
				Me.LBL_FACT_RLF1.TabIndex = 343
				Me.LBL_FACT_RLF1.Text = "Sizing Factor:"
				Me.LBL_OP_RLF1.AutoSize = True
				Me.LBL_OP_RLF1.BackColor = System.Drawing.Color.Transparent
				Me.LBL_OP_RLF1.Cursor = System.Windows.Forms.Cursors.Default
				Me.LBL_OP_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.LBL_OP_RLF1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.LBL_OP_RLF1.Location = New System.Drawing.Point(16, 176)
				Me.LBL_OP_RLF1.Name = "LBL_OP_RLF1"
				Me.LBL_OP_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.LBL_OP_RLF1.Size = New System.Drawing.Size(97, 14)
				Me.LBL_OP_RLF1.TabIndex = 342
				Me.LBL_OP_RLF1.Text = "Operating Status..."
				Me.LBL_SETP_RLF1.AutoSize = True
				Me.LBL_SETP_RLF1.BackColor = System.Drawing.Color.Transparent
				Me.LBL_SETP_RLF1.Cursor = System.Windows.Forms.Cursors.Default
				Me.LBL_SETP_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.LBL_SETP_RLF1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.LBL_SETP_RLF1.Location = New System.Drawing.Point(24, 88)
				Me.LBL_SETP_RLF1.Name = "LBL_SETP_RLF1"
				Me.LBL_SETP_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.LBL_SETP_RLF1.Size = New System.Drawing.Size(73, 14)
				Me.LBL_SETP_RLF1.TabIndex = 341
				Me.LBL_SETP_RLF1.Text = "Set Pressure:"
				Me.LBL_VLV_RLF1.AutoSize = True
				Me.LBL_VLV_RLF1.BackColor = System.Drawing.Color.Transparent
				Me.LBL_VLV_RLF1.Cursor = System.Windows.Forms.Cursors.Default
				Me.LBL_VLV_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.LBL_VLV_RLF1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.LBL_VLV_RLF1.Location = New System.Drawing.Point(16, 16)
				Me.LBL_VLV_RLF1.Name = "LBL_VLV_RLF1"
				Me.LBL_VLV_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.LBL_VLV_RLF1.Size = New System.Drawing.Size(98, 14)
				Me.LBL_VLV_RLF1.TabIndex = 340
				Me.LBL_VLV_RLF1.Text = "Relief Valve Data..."
				Me.LBL_CALC_RLF1.AutoSize = True
				Me.LBL_CALC_RLF1.BackColor = System.Drawing.Color.Transparent
				Me.LBL_CALC_RLF1.Cursor = System.Windows.Forms.Cursors.Default
				Me.LBL_CALC_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.LBL_CALC_RLF1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.LBL_CALC_RLF1.Location = New System.Drawing.Point(348, 16)
				Me.LBL_CALC_RLF1.Name = "LBL_CALC_RLF1"
				Me.LBL_CALC_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.LBL_CALC_RLF1.Size = New System.Drawing.Size(102, 14)
				Me.LBL_CALC_RLF1.TabIndex = 339
				Me.LBL_CALC_RLF1.Text = "Calculated Values..."
				Me.LBL_Q_RLF1.AutoSize = True
				Me.LBL_Q_RLF1.BackColor = System.Drawing.Color.Transparent
				Me.LBL_Q_RLF1.Cursor = System.Windows.Forms.Cursors.Default
				Me.LBL_Q_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.LBL_Q_RLF1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.LBL_Q_RLF1.Location = New System.Drawing.Point(356, 88)
				Me.LBL_Q_RLF1.Name = "LBL_Q_RLF1"
				Me.LBL_Q_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.LBL_Q_RLF1.Size = New System.Drawing.Size(59, 14)
				Me.LBL_Q_RLF1.TabIndex = 338
				Me.LBL_Q_RLF1.Text = "Flow Rate:"
				Me.LBL_INP_RLF1.AutoSize = True
				Me.LBL_INP_RLF1.BackColor = System.Drawing.Color.Transparent
				Me.LBL_INP_RLF1.Cursor = System.Windows.Forms.Cursors.Default
				Me.LBL_INP_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.LBL_INP_RLF1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.LBL_INP_RLF1.Location = New System.Drawing.Point(356, 40)
				Me.LBL_INP_RLF1.Name = "LBL_INP_RLF1"
				Me.LBL_INP_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.LBL_INP_RLF1.Size = New System.Drawing.Size(76, 14)
				Me.LBL_INP_RLF1.TabIndex = 337
				Me.LBL_INP_RLF1.Text = "Inlet Pressure:"
				Me.LBL_STC_RLF1.AutoSize = True
				Me.LBL_STC_RLF1.BackColor = System.Drawing.Color.Transparent
				Me.LBL_STC_RLF1.Cursor = System.Windows.Forms.Cursors.Default
				Me.LBL_STC_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.LBL_STC_RLF1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.LBL_STC_RLF1.Location = New System.Drawing.Point(24, 40)
				Me.LBL_STC_RLF1.Name = "LBL_STC_RLF1"
				Me.LBL_STC_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.LBL_STC_RLF1.Size = New System.Drawing.Size(57, 14)
				Me.LBL_STC_RLF1.TabIndex = 336
				Me.LBL_STC_RLF1.Text = "Size/Type:"
				Me.LBL_OUTP_RLF1.AutoSize = True
				Me.LBL_OUTP_RLF1.BackColor = System.Drawing.Color.Transparent
				Me.LBL_OUTP_RLF1.Cursor = System.Windows.Forms.Cursors.Default
				Me.LBL_OUTP_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.LBL_OUTP_RLF1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.LBL_OUTP_RLF1.Location = New System.Drawing.Point(356, 64)
				Me.LBL_OUTP_RLF1.Name = "LBL_OUTP_RLF1"
				Me.LBL_OUTP_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.LBL_OUTP_RLF1.Size = New System.Drawing.Size(85, 14)
				Me.LBL_OUTP_RLF1.TabIndex = 335
				Me.LBL_OUTP_RLF1.Text = "Outlet Pressure:"
				Me.LBL_NO_RLF1.AutoSize = True
				Me.LBL_NO_RLF1.BackColor = System.Drawing.Color.Transparent
				Me.LBL_NO_RLF1.Cursor = System.Windows.Forms.Cursors.Default
				Me.LBL_NO_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.LBL_NO_RLF1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.LBL_NO_RLF1.Location = New System.Drawing.Point(24, 136)
				Me.LBL_NO_RLF1.Name = "LBL_NO_RLF1"
				Me.LBL_NO_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.LBL_NO_RLF1.Size = New System.Drawing.Size(98, 14)
				Me.LBL_NO_RLF1.TabIndex = 334
				Me.LBL_NO_RLF1.Text = "Number Of Valves:"
				Me.UNITS_BUILD_RLF1.AutoSize = True
				Me.UNITS_BUILD_RLF1.BackColor = System.Drawing.Color.Transparent
				Me.UNITS_BUILD_RLF1.Cursor = System.Windows.Forms.Cursors.Default
				Me.UNITS_BUILD_RLF1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.UNITS_BUILD_RLF1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.UNITS_BUILD_RLF1.Location = New System.Drawing.Point(212, 112)
				Me.UNITS_BUILD_RLF1.Name = "UNITS_BUILD_RLF1"
				Me.UNITS_BUILD_RLF1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.UNITS_BUILD_RLF1.Size = New System.Drawing.Size(31, 14)
				Me.UNITS_BUILD_RLF1.TabIndex = 333
				Me.UNITS_BUILD_RLF1.Text = "Units"
				Me.ShapeContainer6.Location = New System.Drawing.Point(0, 13)
				Me.ShapeContainer6.Margin = New System.Windows.Forms.Padding(0)
				Me.ShapeContainer6.Name = "ShapeContainer6"
				Me.ShapeContainer6.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape(){Me.LN_RLF1_1, Me.LN_RLF1_2})
				Me.ShapeContainer6.Size = New System.Drawing.Size(671, 268)
				Me.ShapeContainer6.TabIndex = 345
				Me.ShapeContainer6.TabStop = False
				Me.LN_RLF1_1.BorderColor = System.Drawing.SystemColors.WindowText
				Me.LN_RLF1_1.Enabled = False
				Me.LN_RLF1_1.Name = "LN_RLF1_1"
				Me.LN_RLF1_1.X1 = 12
				Me.LN_RLF1_1.X2 = 648
				Me.LN_RLF1_1.Y1 = 155
				Me.LN_RLF1_1.Y2 = 155
				Me.LN_RLF1_2.BorderColor = System.Drawing.SystemColors.WindowText
				Me.LN_RLF1_2.Enabled = False
				Me.LN_RLF1_2.Name = "LN_RLF1_2"
				Me.LN_RLF1_2.X1 = 332
				Me.LN_RLF1_2.X2 = 332
				Me.LN_RLF1_2.Y1 = 3
				Me.LN_RLF1_2.Y2 = 145
				Me.TB_STK1.Controls.Add(Me.FRM_STK1)
				Me.TB_STK1.Location = New System.Drawing.Point(4, 4)
				Me.TB_STK1.Name = "TB_STK1"
				Me.TB_STK1.Size = New System.Drawing.Size(681, 290)
				Me.TB_STK1.TabIndex = 4
				Me.TB_STK1.Text = "Stack Piping 1"
				Me.FRM_STK1.BackColor = System.Drawing.SystemColors.Control
				Me.FRM_STK1.Controls.Add(Me.CMD_BACK_STK1)
				Me.FRM_STK1.Controls.Add(Me.CMD_NEXT_STK1)
				Me.FRM_STK1.Controls.Add(Me.DAT_QOUTP_STK1)
				Me.FRM_STK1.Controls.Add(Me.CK_ATMP_STK1)
				Me.FRM_STK1.Controls.Add(Me.DAT_LST_EQN_STK1)
				Me.FRM_STK1.Controls.Add(Me.COMP_STK1)
				Me.FRM_STK1.Controls.Add(Me.CMD_ADD_STK1)
				Me.FRM_STK1.Controls.Add(Me.CMD_DEL_STK1)
				Me.FRM_STK1.Controls.Add(Me.CMD_INS_STK1)
				Me.FRM_STK1.Controls.Add(Me.CMD_CLR_STK1)
				Me.FRM_STK1.Controls.Add(Me.DAT_MAXVEL_STK1)
				Me.FRM_STK1.Controls.Add(Me.DAT_INP_STK1)
				Me.FRM_STK1.Controls.Add(Me.DAT_Q_STK1)
				Me.FRM_STK1.Controls.Add(Me.DAT_EFF_STK1)
				Me.FRM_STK1.Controls.Add(Me.DAT_OUTP_STK1)
				Me.FRM_STK1.Controls.Add(Me.LBL_CALC_STK1)
				Me.FRM_STK1.Controls.Add(Me.LBL_Q_OUTP_STK1)
				Me.FRM_STK1.Controls.Add(Me.UNITS_PUS_STK1)
				Me.FRM_STK1.Controls.Add(Me.LBL_EQN_STK1)
				Me.FRM_STK1.Controls.Add(Me.LBL_COMP_STK1)
				Me.FRM_STK1.Controls.Add(Me.LBL_MAXVEL_STK1)
				Me.FRM_STK1.Controls.Add(Me.LBL_INP_STK1)
				Me.FRM_STK1.Controls.Add(Me.LBL_Q_STK1)
				Me.FRM_STK1.Controls.Add(Me.LBL_QCOND_STK1)
				Me.FRM_STK1.Controls.Add(Me.LBL_EFF_STK1)
				Me.FRM_STK1.Controls.Add(Me.UNITS_EUS_STK1)
				Me.FRM_STK1.Controls.Add(Me.LBL_OUTP_STK1)
				Me.FRM_STK1.Controls.Add(Me.ShapeContainer7)
				Me.FRM_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.FRM_STK1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.FRM_STK1.Location = New System.Drawing.Point(3, 4)
				Me.FRM_STK1.Name = "FRM_STK1"
				Me.FRM_STK1.Padding = New System.Windows.Forms.Padding(0)
				Me.FRM_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.FRM_STK1.Size = New System.Drawing.Size(671, 281)
				Me.FRM_STK1.TabIndex = 345
				Me.FRM_STK1.TabStop = False
				Me.CMD_BACK_STK1.BackColor = System.Drawing.SystemColors.Control
				Me.CMD_BACK_STK1.Cursor = System.Windows.Forms.Cursors.Default
				Me.CMD_BACK_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.CMD_BACK_STK1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.CMD_BACK_STK1.Location = New System.Drawing.Point(16, 244)
				Me.CMD_BACK_STK1.Name = "CMD_BACK_STK1"
				Me.CMD_BACK_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.CMD_BACK_STK1.Size = New System.Drawing.Size(57, 25)
				Me.CMD_BACK_STK1.TabIndex = 80
				Me.CMD_BACK_STK1.Text = "<Bac&k"
				Me.TT.SetToolTip(Me.CMD_BACK_STK1, "Click To Display The Previous Data Tab")
				Me.CMD_BACK_STK1.UseVisualStyleBackColor = False
				Me.CMD_NEXT_STK1.BackColor = System.Drawing.SystemColors.Control
				Me.CMD_NEXT_STK1.Cursor = System.Windows.Forms.Cursors.Default
				Me.CMD_NEXT_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.CMD_NEXT_STK1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.CMD_NEXT_STK1.Location = New System.Drawing.Point(588, 244)
				Me.CMD_NEXT_STK1.Name = "CMD_NEXT_STK1"
				Me.CMD_NEXT_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.CMD_NEXT_STK1.Size = New System.Drawing.Size(57, 25)
				Me.CMD_NEXT_STK1.TabIndex = 81
				Me.CMD_NEXT_STK1.Text = "Ne&xt>"
				Me.TT.SetToolTip(Me.CMD_NEXT_STK1, "Click To Display The Next Data Tab")
				Me.CMD_NEXT_STK1.UseVisualStyleBackColor = False
				Me.DAT_QOUTP_STK1.AcceptsReturn = True
				Me.DAT_QOUTP_STK1.BackColor = System.Drawing.SystemColors.Window
				Me.DAT_QOUTP_STK1.Cursor = System.Windows.Forms.Cursors.IBeam
				Me.DAT_QOUTP_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.DAT_QOUTP_STK1.ForeColor = System.Drawing.SystemColors.WindowText
				Me.DAT_QOUTP_STK1.Location = New System.Drawing.Point(480, 60)
				Me.DAT_QOUTP_STK1.MaxLength = 0
				Me.DAT_QOUTP_STK1.Multiline = True
				Me.DAT_QOUTP_STK1.Name = "DAT_QOUTP_STK1"
				Me.DAT_QOUTP_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.DAT_QOUTP_STK1.Size = New System.Drawing.Size(73, 22)
				Me.DAT_QOUTP_STK1.TabIndex = 79
				Me.TT.SetToolTip(Me.DAT_QOUTP_STK1, "Type A Value")
				Me.CK_ATMP_STK1.BackColor = System.Drawing.SystemColors.Control
				Me.CK_ATMP_STK1.Cursor = System.Windows.Forms.Cursors.Default
				Me.CK_ATMP_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.CK_ATMP_STK1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.CK_ATMP_STK1.Location = New System.Drawing.Point(480, 40)
				Me.CK_ATMP_STK1.Name = "CK_ATMP_STK1"
				Me.CK_ATMP_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.CK_ATMP_STK1.Size = New System.Drawing.Size(169, 17)
				Me.CK_ATMP_STK1.TabIndex = 78
				Me.CK_ATMP_STK1.Text = "Set To Atmospheric Pressure"
				Me.TT.SetToolTip(Me.CK_ATMP_STK1, "Select To Set The Outlet Pressure To The Atmospheric Pressure")
				Me.CK_ATMP_STK1.UseVisualStyleBackColor = False
				Me.DAT_LST_EQN_STK1.BackColor = System.Drawing.SystemColors.Window
				Me.DAT_LST_EQN_STK1.Cursor = System.Windows.Forms.Cursors.Default
				Me.DAT_LST_EQN_STK1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
				Me.DAT_LST_EQN_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.DAT_LST_EQN_STK1.ForeColor = System.Drawing.SystemColors.WindowText
				Me.DAT_LST_EQN_STK1.Location = New System.Drawing.Point(140, 188)
				Me.DAT_LST_EQN_STK1.Name = "DAT_LST_EQN_STK1"
				Me.DAT_LST_EQN_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.DAT_LST_EQN_STK1.Size = New System.Drawing.Size(165, 22)
				Me.DAT_LST_EQN_STK1.TabIndex = 77
				Me.TT.SetToolTip(Me.DAT_LST_EQN_STK1, "Select An Item From The List")
				Me.COMP_STK1.BackColor = System.Drawing.SystemColors.Window
				Me.COMP_STK1.Cursor = System.Windows.Forms.Cursors.Default
				Me.COMP_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.COMP_STK1.ForeColor = System.Drawing.SystemColors.WindowText
				Me.COMP_STK1.ItemHeight = 14
				Me.COMP_STK1.Location = New System.Drawing.Point(24, 36)
				Me.COMP_STK1.Name = "COMP_STK1"
				Me.COMP_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.COMP_STK1.Size = New System.Drawing.Size(281, 60)
				Me.COMP_STK1.TabIndex = 71
				Me.TT.SetToolTip(Me.COMP_STK1, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
				Me.CMD_ADD_STK1.BackColor = System.Drawing.SystemColors.Control
				Me.CMD_ADD_STK1.Cursor = System.Windows.Forms.Cursors.Default
				Me.CMD_ADD_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.CMD_ADD_STK1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.CMD_ADD_STK1.Location = New System.Drawing.Point(24, 104)
				Me.CMD_ADD_STK1.Name = "CMD_ADD_STK1"
				Me.CMD_ADD_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.CMD_ADD_STK1.Size = New System.Drawing.Size(139, 25)
				Me.CMD_ADD_STK1.TabIndex = 72
				Me.CMD_ADD_STK1.Text = "Add"
				Me.TT.SetToolTip(Me.CMD_ADD_STK1, "Click To Add An Item To The List")
				Me.CMD_ADD_STK1.UseVisualStyleBackColor = False
				Me.CMD_DEL_STK1.BackColor = System.Drawing.SystemColors.Control
				Me.CMD_DEL_STK1.Cursor = System.Windows.Forms.Cursors.Default
				Me.CMD_DEL_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.CMD_DEL_STK1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.CMD_DEL_STK1.Location = New System.Drawing.Point(167, 104)
				Me.CMD_DEL_STK1.Name = "CMD_DEL_STK1"
				Me.CMD_DEL_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.CMD_DEL_STK1.Size = New System.Drawing.Size(139, 25)
				Me.CMD_DEL_STK1.TabIndex = 73
				Me.CMD_DEL_STK1.Text = "Delete"
				Me.TT.SetToolTip(Me.CMD_DEL_STK1, "Click To Delete The Selected Item From The List")
				Me.CMD_DEL_STK1.UseVisualStyleBackColor = False
				Me.CMD_INS_STK1.BackColor = System.Drawing.SystemColors.Control
				Me.CMD_INS_STK1.Cursor = System.Windows.Forms.Cursors.Default
				Me.CMD_INS_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.CMD_INS_STK1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.CMD_INS_STK1.Location = New System.Drawing.Point(24, 132)
				Me.CMD_INS_STK1.Name = "CMD_INS_STK1"
				Me.CMD_INS_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.CMD_INS_STK1.Size = New System.Drawing.Size(139, 25)
				Me.CMD_INS_STK1.TabIndex = 74
				Me.CMD_INS_STK1.Text = "Insert"
				Me.TT.SetToolTip(Me.CMD_INS_STK1, "Click To Insert An Item To The List")
				Me.CMD_INS_STK1.UseVisualStyleBackColor = False
				Me.CMD_CLR_STK1.BackColor = System.Drawing.SystemColors.Control
				Me.CMD_CLR_STK1.Cursor = System.Windows.Forms.Cursors.Default
				Me.CMD_CLR_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.CMD_CLR_STK1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.CMD_CLR_STK1.Location = New System.Drawing.Point(167, 132)
				Me.CMD_CLR_STK1.Name = "CMD_CLR_STK1"
				Me.CMD_CLR_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.CMD_CLR_STK1.Size = New System.Drawing.Size(139, 25)
				Me.CMD_CLR_STK1.TabIndex = 75
				Me.CMD_CLR_STK1.Text = "Clear"
				Me.TT.SetToolTip(Me.CMD_CLR_STK1, "Click To Clear The List")
				Me.CMD_CLR_STK1.UseVisualStyleBackColor = False
				Me.DAT_MAXVEL_STK1.AcceptsReturn = True
				Me.DAT_MAXVEL_STK1.BackColor = System.Drawing.Color.Yellow
				Me.DAT_MAXVEL_STK1.Cursor = System.Windows.Forms.Cursors.IBeam
				Me.DAT_MAXVEL_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.DAT_MAXVEL_STK1.ForeColor = System.Drawing.SystemColors.WindowText
				Me.DAT_MAXVEL_STK1.Location = New System.Drawing.Point(480, 204)
				Me.DAT_MAXVEL_STK1.MaxLength = 0
				Me.DAT_MAXVEL_STK1.Multiline = True
				Me.DAT_MAXVEL_STK1.Name = "DAT_MAXVEL_STK1"
				Me.DAT_MAXVEL_STK1.ReadOnly = True
				Me.DAT_MAXVEL_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.DAT_MAXVEL_STK1.Size = New System.Drawing.Size(165, 22)
				Me.DAT_MAXVEL_STK1.TabIndex = 349
				Me.DAT_MAXVEL_STK1.TabStop = False
				Me.TT.SetToolTip(Me.DAT_MAXVEL_STK1, "Calculated Value")
				Me.DAT_INP_STK1.AcceptsReturn = True
				Me.DAT_INP_STK1.BackColor = System.Drawing.Color.Yellow
				Me.DAT_INP_STK1.Cursor = System.Windows.Forms.Cursors.IBeam
				Me.DAT_INP_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.DAT_INP_STK1.ForeColor = System.Drawing.SystemColors.WindowText
				Me.DAT_INP_STK1.Location = New System.Drawing.Point(480, 132)
				Me.DAT_INP_STK1.MaxLength = 0
				Me.DAT_INP_STK1.Multiline = True
				Me.DAT_INP_STK1.Name = "DAT_INP_STK1"
				Me.DAT_INP_STK1.ReadOnly = True
				Me.DAT_INP_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.DAT_INP_STK1.Size = New System.Drawing.Size(165, 22)
				Me.DAT_INP_STK1.TabIndex = 348
				Me.DAT_INP_STK1.TabStop = False
				Me.TT.SetToolTip(Me.DAT_INP_STK1, "Calculated Value")
				Me.DAT_Q_STK1.AcceptsReturn = True
				Me.DAT_Q_STK1.BackColor = System.Drawing.Color.Yellow
				Me.DAT_Q_STK1.Cursor = System.Windows.Forms.Cursors.IBeam
				Me.DAT_Q_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.DAT_Q_STK1.ForeColor = System.Drawing.SystemColors.WindowText
				Me.DAT_Q_STK1.Location = New System.Drawing.Point(480, 180)
				Me.DAT_Q_STK1.MaxLength = 0
				Me.DAT_Q_STK1.Multiline = True
				Me.DAT_Q_STK1.Name = "DAT_Q_STK1"
				Me.DAT_Q_STK1.ReadOnly = True
				Me.DAT_Q_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.DAT_Q_STK1.Size = New System.Drawing.Size(165, 22)
				Me.DAT_Q_STK1.TabIndex = 347
				Me.DAT_Q_STK1.TabStop = False
				Me.TT.SetToolTip(Me.DAT_Q_STK1, "Calculated Value")
				Me.DAT_EFF_STK1.AcceptsReturn = True
				Me.DAT_EFF_STK1.BackColor = System.Drawing.SystemColors.Window
				Me.DAT_EFF_STK1.Cursor = System.Windows.Forms.Cursors.IBeam
				Me.DAT_EFF_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.DAT_EFF_STK1.ForeColor = System.Drawing.SystemColors.WindowText
				Me.DAT_EFF_STK1.Location = New System.Drawing.Point(140, 164)
				Me.DAT_EFF_STK1.MaxLength = 0
				Me.DAT_EFF_STK1.Multiline = True
				Me.DAT_EFF_STK1.Name = "DAT_EFF_STK1"
				Me.DAT_EFF_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.DAT_EFF_STK1.Size = New System.Drawing.Size(73, 22)
				Me.DAT_EFF_STK1.TabIndex = 76
				Me.TT.SetToolTip(Me.DAT_EFF_STK1, "Type A Value")
				Me.DAT_OUTP_STK1.AcceptsReturn = True
				Me.DAT_OUTP_STK1.BackColor = System.Drawing.Color.Yellow
				Me.DAT_OUTP_STK1.Cursor = System.Windows.Forms.Cursors.IBeam
				Me.DAT_OUTP_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.DAT_OUTP_STK1.ForeColor = System.Drawing.SystemColors.WindowText
				Me.DAT_OUTP_STK1.Location = New System.Drawing.Point(480, 156)
				Me.DAT_OUTP_STK1.MaxLength = 0
				Me.DAT_OUTP_STK1.Multiline = True
				Me.DAT_OUTP_STK1.Name = "DAT_OUTP_STK1"
				Me.DAT_OUTP_STK1.ReadOnly = True
				Me.DAT_OUTP_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.DAT_OUTP_STK1.Size = New System.Drawing.Size(165, 22)
				Me.DAT_OUTP_STK1.TabIndex = 346
				Me.DAT_OUTP_STK1.TabStop = False
				Me.TT.SetToolTip(Me.DAT_OUTP_STK1, "Calculated Value")
				Me.LBL_CALC_STK1.AutoSize = True
				Me.LBL_CALC_STK1.BackColor = System.Drawing.Color.Transparent
				Me.LBL_CALC_STK1.Cursor = System.Windows.Forms.Cursors.Default
				Me.LBL_CALC_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.LBL_CALC_STK1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.LBL_CALC_STK1.Location = New System.Drawing.Point(348, 112)
				Me.LBL_CALC_STK1.Name = "LBL_CALC_STK1"
				Me.LBL_CALC_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.LBL_CALC_STK1.Size = New System.Drawing.Size(102, 14)
				Me.LBL_CALC_STK1.TabIndex = 361
				Me.LBL_CALC_STK1.Text = "Calculated Values..."
				Me.LBL_Q_OUTP_STK1.AutoSize = True
				Me.LBL_Q_OUTP_STK1.BackColor = System.Drawing.Color.Transparent
				Me.LBL_Q_OUTP_STK1.Cursor = System.Windows.Forms.Cursors.Default
				Me.LBL_Q_OUTP_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.LBL_Q_OUTP_STK1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.LBL_Q_OUTP_STK1.Location = New System.Drawing.Point(356, 40)
				Me.LBL_Q_OUTP_STK1.Name = "LBL_Q_OUTP_STK1"
				Me.LBL_Q_OUTP_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.LBL_Q_OUTP_STK1.Size = New System.Drawing.Size(85, 14)
				Me.LBL_Q_OUTP_STK1.TabIndex = 360
				Me.LBL_Q_OUTP_STK1.Text = "Outlet Pressure:"
				Me.UNITS_PUS_STK1.AutoSize = True
				Me.UNITS_PUS_STK1.BackColor = System.Drawing.Color.Transparent
				Me.UNITS_PUS_STK1.Cursor = System.Windows.Forms.Cursors.Default
				Me.UNITS_PUS_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.UNITS_PUS_STK1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.UNITS_PUS_STK1.Location = New System.Drawing.Point(560, 64)
				Me.UNITS_PUS_STK1.Name = "UNITS_PUS_STK1"
				Me.UNITS_PUS_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.UNITS_PUS_STK1.Size = New System.Drawing.Size(31, 14)
				Me.UNITS_PUS_STK1.TabIndex = 359
				Me.UNITS_PUS_STK1.Text = "Units"
				Me.LBL_EQN_STK1.AutoSize = True
				Me.LBL_EQN_STK1.BackColor = System.Drawing.Color.Transparent
				Me.LBL_EQN_STK1.Cursor = System.Windows.Forms.Cursors.Default
				Me.LBL_EQN_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.LBL_EQN_STK1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.LBL_EQN_STK1.Location = New System.Drawing.Point(24, 192)
				Me.LBL_EQN_STK1.Name = "LBL_EQN_STK1"
				Me.LBL_EQN_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.LBL_EQN_STK1.Size = New System.Drawing.Size(101, 14)
				Me.LBL_EQN_STK1.TabIndex = 358
				Me.LBL_EQN_STK1.Text = "Pipe Flow Equation:"
				Me.LBL_COMP_STK1.AutoSize = True
				Me.LBL_COMP_STK1.BackColor = System.Drawing.Color.Transparent
				Me.LBL_COMP_STK1.Cursor = System.Windows.Forms.Cursors.Default
				Me.LBL_COMP_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.LBL_COMP_STK1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.LBL_COMP_STK1.Location = New System.Drawing.Point(16, 16)
				Me.LBL_COMP_STK1.Name = "LBL_COMP_STK1"
				Me.LBL_COMP_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.LBL_COMP_STK1.Size = New System.Drawing.Size(76, 14)
				Me.LBL_COMP_STK1.TabIndex = 357
				Me.LBL_COMP_STK1.Text = "Components..."
				Me.LBL_MAXVEL_STK1.AutoSize = True
				Me.LBL_MAXVEL_STK1.BackColor = System.Drawing.Color.Transparent
				Me.LBL_MAXVEL_STK1.Cursor = System.Windows.Forms.Cursors.Default
				Me.LBL_MAXVEL_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.LBL_MAXVEL_STK1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.LBL_MAXVEL_STK1.Location = New System.Drawing.Point(356, 208)
				Me.LBL_MAXVEL_STK1.Name = "LBL_MAXVEL_STK1"
				Me.LBL_MAXVEL_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.LBL_MAXVEL_STK1.Size = New System.Drawing.Size(95, 14)
				Me.LBL_MAXVEL_STK1.TabIndex = 356
				Me.LBL_MAXVEL_STK1.Text = "Maximum Velocity:"
				Me.LBL_INP_STK1.AutoSize = True
				Me.LBL_INP_STK1.BackColor = System.Drawing.Color.Transparent
				Me.LBL_INP_STK1.Cursor = System.Windows.Forms.Cursors.Default
				Me.LBL_INP_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.LBL_INP_STK1.ForeColor = System.Drawing.SystemColors.ControlText
				Me.LBL_INP_STK1.Location = New System.Drawing.Point(356, 136)
				Me.LBL_INP_STK1.Name = "LBL_INP_STK1"
				Me.LBL_INP_STK1.RightToLeft = System.Windows.Forms.RightToLeft.No
				Me.LBL_INP_STK1.Size = New System.Drawing.Size(76, 14)
				Me.LBL_INP_STK1.TabIndex = 355
				Me.LBL_INP_STK1.Text = "Inlet Pressure:"
				Me.LBL_Q_STK1.AutoSize = True
				Me.LBL_Q_STK1.BackColor = System.Drawing.Color.Transparent
				Me.LBL_Q_STK1.Cursor = System.Windows.Forms.Cursors.Default
				Me.LBL_Q_STK1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
				Me.LBL_Q_STK1.ForeColor = System.Drawing.SystemColors.ControlText
		End Sub
#End Region 
End Class
