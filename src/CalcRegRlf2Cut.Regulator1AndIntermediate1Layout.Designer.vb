Partial Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.LBL_OUTP_SUP1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OUTP_SUP1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OUTP_SUP1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OUTP_SUP1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OUTP_SUP1.Location = New System.Drawing.Point(356, 168)
        Me.LBL_OUTP_SUP1.Name = "LBL_OUTP_SUP1"
        Me.LBL_OUTP_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OUTP_SUP1.Size = New System.Drawing.Size(85, 14)
        Me.LBL_OUTP_SUP1.TabIndex = 29
        Me.LBL_OUTP_SUP1.Text = "Outlet Pressure:"
        '
        'LBL_QCOND_SUP1
        '
        Me.LBL_QCOND_SUP1.AutoSize = True
        Me.LBL_QCOND_SUP1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_QCOND_SUP1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_QCOND_SUP1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_QCOND_SUP1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_QCOND_SUP1.Location = New System.Drawing.Point(348, 16)
        Me.LBL_QCOND_SUP1.Name = "LBL_QCOND_SUP1"
        Me.LBL_QCOND_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_QCOND_SUP1.Size = New System.Drawing.Size(93, 14)
        Me.LBL_QCOND_SUP1.TabIndex = 16
        Me.LBL_QCOND_SUP1.Text = "Flow Conditions..."
        '
        'LBL_TEMP_SUP1
        '
        Me.LBL_TEMP_SUP1.AutoSize = True
        Me.LBL_TEMP_SUP1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TEMP_SUP1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TEMP_SUP1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TEMP_SUP1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TEMP_SUP1.Location = New System.Drawing.Point(356, 88)
        Me.LBL_TEMP_SUP1.Name = "LBL_TEMP_SUP1"
        Me.LBL_TEMP_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TEMP_SUP1.Size = New System.Drawing.Size(70, 14)
        Me.LBL_TEMP_SUP1.TabIndex = 23
        Me.LBL_TEMP_SUP1.Text = "Temperature:"
        '
        'LBL_ELEV_SUP1
        '
        Me.LBL_ELEV_SUP1.AutoSize = True
        Me.LBL_ELEV_SUP1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ELEV_SUP1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ELEV_SUP1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ELEV_SUP1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ELEV_SUP1.Location = New System.Drawing.Point(24, 216)
        Me.LBL_ELEV_SUP1.Name = "LBL_ELEV_SUP1"
        Me.LBL_ELEV_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ELEV_SUP1.Size = New System.Drawing.Size(53, 14)
        Me.LBL_ELEV_SUP1.TabIndex = 13
        Me.LBL_ELEV_SUP1.Text = "Elevation:"
        '
        'LBL_MAXP_SUP1
        '
        Me.LBL_MAXP_SUP1.AutoSize = True
        Me.LBL_MAXP_SUP1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXP_SUP1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXP_SUP1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXP_SUP1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAXP_SUP1.Location = New System.Drawing.Point(356, 64)
        Me.LBL_MAXP_SUP1.Name = "LBL_MAXP_SUP1"
        Me.LBL_MAXP_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXP_SUP1.Size = New System.Drawing.Size(123, 14)
        Me.LBL_MAXP_SUP1.TabIndex = 20
        Me.LBL_MAXP_SUP1.Text = "Maximum Inlet Pressure:"
        '
        'LBL_EQN_SUP1
        '
        Me.LBL_EQN_SUP1.AutoSize = True
        Me.LBL_EQN_SUP1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EQN_SUP1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EQN_SUP1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EQN_SUP1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EQN_SUP1.Location = New System.Drawing.Point(24, 192)
        Me.LBL_EQN_SUP1.Name = "LBL_EQN_SUP1"
        Me.LBL_EQN_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EQN_SUP1.Size = New System.Drawing.Size(101, 14)
        Me.LBL_EQN_SUP1.TabIndex = 11
        Me.LBL_EQN_SUP1.Text = "Pipe Flow Equation:"
        '
        'LBL_CALC_SUP1
        '
        Me.LBL_CALC_SUP1.AutoSize = True
        Me.LBL_CALC_SUP1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC_SUP1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC_SUP1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC_SUP1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC_SUP1.Location = New System.Drawing.Point(348, 124)
        Me.LBL_CALC_SUP1.Name = "LBL_CALC_SUP1"
        Me.LBL_CALC_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC_SUP1.Size = New System.Drawing.Size(102, 14)
        Me.LBL_CALC_SUP1.TabIndex = 26
        Me.LBL_CALC_SUP1.Text = "Calculated Values..."
        '
        'LBL_MINP_SUP1
        '
        Me.LBL_MINP_SUP1.AutoSize = True
        Me.LBL_MINP_SUP1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MINP_SUP1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MINP_SUP1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MINP_SUP1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MINP_SUP1.Location = New System.Drawing.Point(356, 40)
        Me.LBL_MINP_SUP1.Name = "LBL_MINP_SUP1"
        Me.LBL_MINP_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MINP_SUP1.Size = New System.Drawing.Size(119, 14)
        Me.LBL_MINP_SUP1.TabIndex = 17
        Me.LBL_MINP_SUP1.Text = "Minimum Inlet Pressure:"
        '
        'UNITS_PUS_SUP1
        '
        Me.UNITS_PUS_SUP1.AutoSize = True
        Me.UNITS_PUS_SUP1.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_PUS_SUP1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_PUS_SUP1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_PUS_SUP1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_PUS_SUP1.Location = New System.Drawing.Point(566, 64)
        Me.UNITS_PUS_SUP1.Name = "UNITS_PUS_SUP1"
        Me.UNITS_PUS_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_PUS_SUP1.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_PUS_SUP1.TabIndex = 22
        Me.UNITS_PUS_SUP1.Text = "Units"
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LINE_SUP1_1, Me.LINE_SUP1_2})
        Me.ShapeContainer3.Size = New System.Drawing.Size(671, 268)
        Me.ShapeContainer3.TabIndex = 0
        Me.ShapeContainer3.TabStop = False
        '
        'LINE_SUP1_1
        '
        Me.LINE_SUP1_1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LINE_SUP1_1.Enabled = False
        Me.LINE_SUP1_1.Name = "LINE_SUP1_1"
        Me.LINE_SUP1_1.X1 = 332
        Me.LINE_SUP1_1.X2 = 332
        Me.LINE_SUP1_1.Y1 = 3
        Me.LINE_SUP1_1.Y2 = 228
        '
        'LINE_SUP1_2
        '
        Me.LINE_SUP1_2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LINE_SUP1_2.Enabled = False
        Me.LINE_SUP1_2.Name = "LINE_SUP1_2"
        Me.LINE_SUP1_2.X1 = 342
        Me.LINE_SUP1_2.X2 = 652
        Me.LINE_SUP1_2.Y1 = 103
        Me.LINE_SUP1_2.Y2 = 103
        '
        'TB_REG1
        '
        Me.TB_REG1.Controls.Add(Me.FRM_REG1)
        Me.TB_REG1.Location = New System.Drawing.Point(4, 4)
        Me.TB_REG1.Name = "TB_REG1"
        Me.TB_REG1.Size = New System.Drawing.Size(681, 290)
        Me.TB_REG1.TabIndex = 1
        Me.TB_REG1.Text = "Regulator 1"
        '
        'FRM_REG1
        '
        Me.FRM_REG1.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_REG1.Controls.Add(Me.CMD_BACK_REG1)
        Me.FRM_REG1.Controls.Add(Me.CMD_NEXT_REG1)
        Me.FRM_REG1.Controls.Add(Me.CMD_INFO_REG1)
        Me.FRM_REG1.Controls.Add(Me.DAT_CFACT_REG1)
        Me.FRM_REG1.Controls.Add(Me.OPT_NORM_REG1)
        Me.FRM_REG1.Controls.Add(Me.OPT_FAIL_REG1)
        Me.FRM_REG1.Controls.Add(Me.CMD_SEL_REG1)
        Me.FRM_REG1.Controls.Add(Me.DAT_SETP_REG1)
        Me.FRM_REG1.Controls.Add(Me.DAT_WFACT_REG1)
        Me.FRM_REG1.Controls.Add(Me.DAT_LST_REG1)
        Me.FRM_REG1.Controls.Add(Me.DAT_Q_REG1)
        Me.FRM_REG1.Controls.Add(Me.DAT_INP_REG1)
        Me.FRM_REG1.Controls.Add(Me.DAT_OUTP_REG1)
        Me.FRM_REG1.Controls.Add(Me.UNIT_LST_PUS_REG1)
        Me.FRM_REG1.Controls.Add(Me.LBL_CFACT_REG1)
        Me.FRM_REG1.Controls.Add(Me.LBL_OP_REG1)
        Me.FRM_REG1.Controls.Add(Me.LBL_SETP_REG1)
        Me.FRM_REG1.Controls.Add(Me.LBL_WFACT_REG1)
        Me.FRM_REG1.Controls.Add(Me.LBL_STC_REG1)
        Me.FRM_REG1.Controls.Add(Me.LBL_INP_REG1)
        Me.FRM_REG1.Controls.Add(Me.LBL_Q_REG1)
        Me.FRM_REG1.Controls.Add(Me.LBL_CALC_REG1)
        Me.FRM_REG1.Controls.Add(Me.LBL_VLV_REG1)
        Me.FRM_REG1.Controls.Add(Me.LBL_OUTP_REG1)
        Me.FRM_REG1.Controls.Add(Me.ShapeContainer4)
        Me.FRM_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_REG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_REG1.Location = New System.Drawing.Point(3, 4)
        Me.FRM_REG1.Name = "FRM_REG1"
        Me.FRM_REG1.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_REG1.Size = New System.Drawing.Size(671, 281)
        Me.FRM_REG1.TabIndex = 299
        Me.FRM_REG1.TabStop = False
        '
        'CMD_BACK_REG1
        '
        Me.CMD_BACK_REG1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK_REG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK_REG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK_REG1.Location = New System.Drawing.Point(16, 244)
        Me.CMD_BACK_REG1.Name = "CMD_BACK_REG1"
        Me.CMD_BACK_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK_REG1.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK_REG1.TabIndex = 50
        Me.CMD_BACK_REG1.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK_REG1, "Click To Display The Previous Data Tab")
        Me.CMD_BACK_REG1.UseVisualStyleBackColor = False
        '
        'CMD_NEXT_REG1
        '
        Me.CMD_NEXT_REG1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT_REG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT_REG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT_REG1.Location = New System.Drawing.Point(588, 244)
        Me.CMD_NEXT_REG1.Name = "CMD_NEXT_REG1"
        Me.CMD_NEXT_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT_REG1.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT_REG1.TabIndex = 51
        Me.CMD_NEXT_REG1.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT_REG1, "Click To Display The Next Data Tab")
        Me.CMD_NEXT_REG1.UseVisualStyleBackColor = False
        '
        'CMD_INFO_REG1
        '
        Me.CMD_INFO_REG1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INFO_REG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INFO_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INFO_REG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INFO_REG1.Location = New System.Drawing.Point(299, 36)
        Me.CMD_INFO_REG1.Name = "CMD_INFO_REG1"
        Me.CMD_INFO_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INFO_REG1.Size = New System.Drawing.Size(13, 20)
        Me.CMD_INFO_REG1.TabIndex = 45
        Me.CMD_INFO_REG1.Text = "i"
        Me.TT.SetToolTip(Me.CMD_INFO_REG1, "Click To Display The Device Data")
        Me.CMD_INFO_REG1.UseVisualStyleBackColor = False
        '
        'DAT_CFACT_REG1
        '
        Me.DAT_CFACT_REG1.AcceptsReturn = True
        Me.DAT_CFACT_REG1.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CFACT_REG1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CFACT_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CFACT_REG1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CFACT_REG1.Location = New System.Drawing.Point(180, 60)
        Me.DAT_CFACT_REG1.MaxLength = 0
        Me.DAT_CFACT_REG1.Multiline = True
        Me.DAT_CFACT_REG1.Name = "DAT_CFACT_REG1"
        Me.DAT_CFACT_REG1.ReadOnly = True
        Me.DAT_CFACT_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CFACT_REG1.Size = New System.Drawing.Size(117, 22)
        Me.DAT_CFACT_REG1.TabIndex = 374
        Me.DAT_CFACT_REG1.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CFACT_REG1, "Calculated Value")
        '
        'OPT_NORM_REG1
        '
        Me.OPT_NORM_REG1.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_NORM_REG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_NORM_REG1.Enabled = False
        Me.OPT_NORM_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_NORM_REG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_NORM_REG1.Location = New System.Drawing.Point(24, 180)
        Me.OPT_NORM_REG1.Name = "OPT_NORM_REG1"
        Me.OPT_NORM_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_NORM_REG1.Size = New System.Drawing.Size(181, 17)
        Me.OPT_NORM_REG1.TabIndex = 48
        Me.OPT_NORM_REG1.TabStop = True
        Me.OPT_NORM_REG1.Text = "Normal Controlling"
        Me.TT.SetToolTip(Me.OPT_NORM_REG1, "Select To Indicate The Regulator Is Normally Operating")
        Me.OPT_NORM_REG1.UseVisualStyleBackColor = False
        Me.OPT_NORM_REG1.Visible = False
        '
        'OPT_FAIL_REG1
        '
        Me.OPT_FAIL_REG1.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_FAIL_REG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_FAIL_REG1.Enabled = False
        Me.OPT_FAIL_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_FAIL_REG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_FAIL_REG1.Location = New System.Drawing.Point(24, 200)
        Me.OPT_FAIL_REG1.Name = "OPT_FAIL_REG1"
        Me.OPT_FAIL_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_FAIL_REG1.Size = New System.Drawing.Size(181, 17)
        Me.OPT_FAIL_REG1.TabIndex = 49
        Me.OPT_FAIL_REG1.TabStop = True
        Me.OPT_FAIL_REG1.Text = "Failed Wide-Open"
        Me.TT.SetToolTip(Me.OPT_FAIL_REG1, "Select To Indiacte That The Regulator Is Failed Wide-Open")
        Me.OPT_FAIL_REG1.UseVisualStyleBackColor = False
        Me.OPT_FAIL_REG1.Visible = False
        '
        'CMD_SEL_REG1
        '
        Me.CMD_SEL_REG1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_REG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_REG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_REG1.Location = New System.Drawing.Point(109, 36)
        Me.CMD_SEL_REG1.Name = "CMD_SEL_REG1"
        Me.CMD_SEL_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_REG1.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_REG1.TabIndex = 43
        Me.CMD_SEL_REG1.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_REG1, "Click To Display A Selection Screen")
        Me.CMD_SEL_REG1.UseVisualStyleBackColor = False
        '
        'DAT_SETP_REG1
        '
        Me.DAT_SETP_REG1.AcceptsReturn = True
        Me.DAT_SETP_REG1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_SETP_REG1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SETP_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SETP_REG1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SETP_REG1.Location = New System.Drawing.Point(132, 108)
        Me.DAT_SETP_REG1.MaxLength = 0
        Me.DAT_SETP_REG1.Multiline = True
        Me.DAT_SETP_REG1.Name = "DAT_SETP_REG1"
        Me.DAT_SETP_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SETP_REG1.Size = New System.Drawing.Size(73, 22)
        Me.DAT_SETP_REG1.TabIndex = 46
        Me.TT.SetToolTip(Me.DAT_SETP_REG1, "Type A Value")
        '
        'DAT_WFACT_REG1
        '
        Me.DAT_WFACT_REG1.AcceptsReturn = True
        Me.DAT_WFACT_REG1.BackColor = System.Drawing.Color.Yellow
        Me.DAT_WFACT_REG1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_WFACT_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_WFACT_REG1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_WFACT_REG1.Location = New System.Drawing.Point(180, 84)
        Me.DAT_WFACT_REG1.MaxLength = 0
        Me.DAT_WFACT_REG1.Multiline = True
        Me.DAT_WFACT_REG1.Name = "DAT_WFACT_REG1"
        Me.DAT_WFACT_REG1.ReadOnly = True
        Me.DAT_WFACT_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_WFACT_REG1.Size = New System.Drawing.Size(117, 22)
        Me.DAT_WFACT_REG1.TabIndex = 303
        Me.DAT_WFACT_REG1.TabStop = False
        Me.TT.SetToolTip(Me.DAT_WFACT_REG1, "Calculated Value")
        '
        'DAT_LST_REG1
        '
        Me.DAT_LST_REG1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_REG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_REG1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_REG1.Location = New System.Drawing.Point(124, 36)
        Me.DAT_LST_REG1.Name = "DAT_LST_REG1"
        Me.DAT_LST_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_REG1.Size = New System.Drawing.Size(174, 22)
        Me.DAT_LST_REG1.TabIndex = 44
        Me.DAT_LST_REG1.Text = "DAT_LST"
        Me.TT.SetToolTip(Me.DAT_LST_REG1, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection S" &
        "creen")
        '
        'DAT_Q_REG1
        '
        Me.DAT_Q_REG1.AcceptsReturn = True
        Me.DAT_Q_REG1.BackColor = System.Drawing.Color.Yellow
        Me.DAT_Q_REG1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q_REG1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q_REG1.Location = New System.Drawing.Point(480, 84)
        Me.DAT_Q_REG1.MaxLength = 0
        Me.DAT_Q_REG1.Multiline = True
        Me.DAT_Q_REG1.Name = "DAT_Q_REG1"
        Me.DAT_Q_REG1.ReadOnly = True
        Me.DAT_Q_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q_REG1.Size = New System.Drawing.Size(165, 22)
        Me.DAT_Q_REG1.TabIndex = 302
        Me.DAT_Q_REG1.TabStop = False
        Me.TT.SetToolTip(Me.DAT_Q_REG1, "Calculated Value")
        '
        'DAT_INP_REG1
        '
        Me.DAT_INP_REG1.AcceptsReturn = True
        Me.DAT_INP_REG1.BackColor = System.Drawing.Color.Yellow
        Me.DAT_INP_REG1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_INP_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_INP_REG1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_INP_REG1.Location = New System.Drawing.Point(480, 36)
        Me.DAT_INP_REG1.MaxLength = 0
        Me.DAT_INP_REG1.Multiline = True
        Me.DAT_INP_REG1.Name = "DAT_INP_REG1"
        Me.DAT_INP_REG1.ReadOnly = True
        Me.DAT_INP_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_INP_REG1.Size = New System.Drawing.Size(165, 22)
        Me.DAT_INP_REG1.TabIndex = 301
        Me.DAT_INP_REG1.TabStop = False
        Me.TT.SetToolTip(Me.DAT_INP_REG1, "Calculated Value")
        '
        'DAT_OUTP_REG1
        '
        Me.DAT_OUTP_REG1.AcceptsReturn = True
        Me.DAT_OUTP_REG1.BackColor = System.Drawing.Color.Yellow
        Me.DAT_OUTP_REG1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_OUTP_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_OUTP_REG1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_OUTP_REG1.Location = New System.Drawing.Point(480, 60)
        Me.DAT_OUTP_REG1.MaxLength = 0
        Me.DAT_OUTP_REG1.Multiline = True
        Me.DAT_OUTP_REG1.Name = "DAT_OUTP_REG1"
        Me.DAT_OUTP_REG1.ReadOnly = True
        Me.DAT_OUTP_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OUTP_REG1.Size = New System.Drawing.Size(165, 22)
        Me.DAT_OUTP_REG1.TabIndex = 300
        Me.DAT_OUTP_REG1.TabStop = False
        Me.TT.SetToolTip(Me.DAT_OUTP_REG1, "Calculated Value")
        '
        'UNIT_LST_PUS_REG1
        '
        Me.UNIT_LST_PUS_REG1.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS_REG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS_REG1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS_REG1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS_REG1.Location = New System.Drawing.Point(208, 108)
        Me.UNIT_LST_PUS_REG1.Name = "UNIT_LST_PUS_REG1"
        Me.UNIT_LST_PUS_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS_REG1.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS_REG1.Sorted = True
        Me.UNIT_LST_PUS_REG1.TabIndex = 47
        Me.TT.SetToolTip(Me.UNIT_LST_PUS_REG1, "Dimensional Units - Select A Unit From The List")
        '
        'LBL_CFACT_REG1
        '
        Me.LBL_CFACT_REG1.AutoSize = True
        Me.LBL_CFACT_REG1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CFACT_REG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CFACT_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CFACT_REG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CFACT_REG1.Location = New System.Drawing.Point(24, 64)
        Me.LBL_CFACT_REG1.Name = "LBL_CFACT_REG1"
        Me.LBL_CFACT_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CFACT_REG1.Size = New System.Drawing.Size(124, 14)
        Me.LBL_CFACT_REG1.TabIndex = 375
        Me.LBL_CFACT_REG1.Text = "Controlling Valve Factor:"
        '
        'LBL_OP_REG1
        '
        Me.LBL_OP_REG1.AutoSize = True
        Me.LBL_OP_REG1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OP_REG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OP_REG1.Enabled = False
        Me.LBL_OP_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OP_REG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OP_REG1.Location = New System.Drawing.Point(16, 156)
        Me.LBL_OP_REG1.Name = "LBL_OP_REG1"
        Me.LBL_OP_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OP_REG1.Size = New System.Drawing.Size(92, 14)
        Me.LBL_OP_REG1.TabIndex = 312
        Me.LBL_OP_REG1.Text = "Operating Mode..."
        Me.LBL_OP_REG1.Visible = False
        '
        'LBL_SETP_REG1
        '
        Me.LBL_SETP_REG1.AutoSize = True
        Me.LBL_SETP_REG1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SETP_REG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SETP_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SETP_REG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SETP_REG1.Location = New System.Drawing.Point(24, 112)
        Me.LBL_SETP_REG1.Name = "LBL_SETP_REG1"
        Me.LBL_SETP_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SETP_REG1.Size = New System.Drawing.Size(73, 14)
        Me.LBL_SETP_REG1.TabIndex = 311
        Me.LBL_SETP_REG1.Text = "Set Pressure:"
        '
        'LBL_WFACT_REG1
        '
        Me.LBL_WFACT_REG1.AutoSize = True
        Me.LBL_WFACT_REG1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_WFACT_REG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_WFACT_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_WFACT_REG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_WFACT_REG1.Location = New System.Drawing.Point(24, 88)
        Me.LBL_WFACT_REG1.Name = "LBL_WFACT_REG1"
        Me.LBL_WFACT_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_WFACT_REG1.Size = New System.Drawing.Size(128, 14)
        Me.LBL_WFACT_REG1.TabIndex = 310
        Me.LBL_WFACT_REG1.Text = "Wide-Open Valve Factor:"
        '
        'LBL_STC_REG1
        '
        Me.LBL_STC_REG1.AutoSize = True
        Me.LBL_STC_REG1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_STC_REG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_STC_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_STC_REG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_STC_REG1.Location = New System.Drawing.Point(24, 40)
        Me.LBL_STC_REG1.Name = "LBL_STC_REG1"
        Me.LBL_STC_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_STC_REG1.Size = New System.Drawing.Size(57, 14)
        Me.LBL_STC_REG1.TabIndex = 309
        Me.LBL_STC_REG1.Text = "Size/Type:"
        '
        'LBL_INP_REG1
        '
        Me.LBL_INP_REG1.AutoSize = True
        Me.LBL_INP_REG1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_INP_REG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_INP_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_INP_REG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_INP_REG1.Location = New System.Drawing.Point(356, 40)
        Me.LBL_INP_REG1.Name = "LBL_INP_REG1"
        Me.LBL_INP_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_INP_REG1.Size = New System.Drawing.Size(76, 14)
        Me.LBL_INP_REG1.TabIndex = 308
        Me.LBL_INP_REG1.Text = "Inlet Pressure:"
        '
        'LBL_Q_REG1
        '
        Me.LBL_Q_REG1.AutoSize = True
        Me.LBL_Q_REG1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Q_REG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Q_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Q_REG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Q_REG1.Location = New System.Drawing.Point(356, 88)
        Me.LBL_Q_REG1.Name = "LBL_Q_REG1"
        Me.LBL_Q_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Q_REG1.Size = New System.Drawing.Size(59, 14)
        Me.LBL_Q_REG1.TabIndex = 307
        Me.LBL_Q_REG1.Text = "Flow Rate:"
        '
        'LBL_CALC_REG1
        '
        Me.LBL_CALC_REG1.AutoSize = True
        Me.LBL_CALC_REG1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC_REG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC_REG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC_REG1.Location = New System.Drawing.Point(348, 16)
        Me.LBL_CALC_REG1.Name = "LBL_CALC_REG1"
        Me.LBL_CALC_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC_REG1.Size = New System.Drawing.Size(102, 14)
        Me.LBL_CALC_REG1.TabIndex = 306
        Me.LBL_CALC_REG1.Text = "Calculated Values..."
        '
        'LBL_VLV_REG1
        '
        Me.LBL_VLV_REG1.AutoSize = True
        Me.LBL_VLV_REG1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VLV_REG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VLV_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VLV_REG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VLV_REG1.Location = New System.Drawing.Point(16, 16)
        Me.LBL_VLV_REG1.Name = "LBL_VLV_REG1"
        Me.LBL_VLV_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VLV_REG1.Size = New System.Drawing.Size(87, 14)
        Me.LBL_VLV_REG1.TabIndex = 305
        Me.LBL_VLV_REG1.Text = "Regulator Data..."
        '
        'LBL_OUTP_REG1
        '
        Me.LBL_OUTP_REG1.AutoSize = True
        Me.LBL_OUTP_REG1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OUTP_REG1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OUTP_REG1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OUTP_REG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OUTP_REG1.Location = New System.Drawing.Point(356, 64)
        Me.LBL_OUTP_REG1.Name = "LBL_OUTP_REG1"
        Me.LBL_OUTP_REG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OUTP_REG1.Size = New System.Drawing.Size(85, 14)
        Me.LBL_OUTP_REG1.TabIndex = 304
        Me.LBL_OUTP_REG1.Text = "Outlet Pressure:"
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LINE_REG1_1, Me.LN_REG1_2, Me.LINE_REG1_3})
        Me.ShapeContainer4.Size = New System.Drawing.Size(671, 268)
        Me.ShapeContainer4.TabIndex = 376
        Me.ShapeContainer4.TabStop = False
        '
        'LINE_REG1_1
        '
        Me.LINE_REG1_1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LINE_REG1_1.Enabled = False
        Me.LINE_REG1_1.Name = "LINE_REG1_1"
        Me.LINE_REG1_1.Visible = False
        Me.LINE_REG1_1.X1 = 16
        Me.LINE_REG1_1.X2 = 322
        Me.LINE_REG1_1.Y1 = 131
        Me.LINE_REG1_1.Y2 = 131
        '
        'LN_REG1_2
        '
        Me.LN_REG1_2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_REG1_2.Enabled = False
        Me.LN_REG1_2.Name = "LN_REG1_2"
        Me.LN_REG1_2.X1 = 332
        Me.LN_REG1_2.X2 = 332
        Me.LN_REG1_2.Y1 = 3
        Me.LN_REG1_2.Y2 = 228
        '
        'LINE_REG1_3
        '
        Me.LINE_REG1_3.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LINE_REG1_3.Enabled = False
        Me.LINE_REG1_3.Name = "LINE_REG1_3"
        Me.LINE_REG1_3.Visible = False
        Me.LINE_REG1_3.X1 = 342
        Me.LINE_REG1_3.X2 = 648
        Me.LINE_REG1_3.Y1 = 107
        Me.LINE_REG1_3.Y2 = 107
        '
        'TB_INT1
        '
        Me.TB_INT1.Controls.Add(Me.FRM_INT1)
        Me.TB_INT1.Location = New System.Drawing.Point(4, 4)
        Me.TB_INT1.Name = "TB_INT1"
        Me.TB_INT1.Size = New System.Drawing.Size(681, 290)
        Me.TB_INT1.TabIndex = 2
        Me.TB_INT1.Text = "Intermediate Piping 1"
        '
        'FRM_INT1
        '
        Me.FRM_INT1.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_INT1.Controls.Add(Me.CMD_BACK_INT1)
        Me.FRM_INT1.Controls.Add(Me.CMD_NEXT_INT1)
        Me.FRM_INT1.Controls.Add(Me.DAT_MAXVEL_INT1)
        Me.FRM_INT1.Controls.Add(Me.COMP_INT1)
        Me.FRM_INT1.Controls.Add(Me.CMD_ADD_INT1)
        Me.FRM_INT1.Controls.Add(Me.CMD_DEL_INT1)
        Me.FRM_INT1.Controls.Add(Me.CMD_INS_INT1)
        Me.FRM_INT1.Controls.Add(Me.CMD_CLR_INT1)
        Me.FRM_INT1.Controls.Add(Me.DAT_OUTP_INT1)
        Me.FRM_INT1.Controls.Add(Me.DAT_INP_INT1)
        Me.FRM_INT1.Controls.Add(Me.DAT_Q_INT1)
        Me.FRM_INT1.Controls.Add(Me.DAT_LST_EQN_INT1)
        Me.FRM_INT1.Controls.Add(Me.DAT_EFF_INT1)
        Me.FRM_INT1.Controls.Add(Me.LBL_MAXVEL_INT1)
        Me.FRM_INT1.Controls.Add(Me.LBL_COMP_INT1)
        Me.FRM_INT1.Controls.Add(Me.LBL_OUTP_INT1)
        Me.FRM_INT1.Controls.Add(Me.LBL_INP_INT1)
        Me.FRM_INT1.Controls.Add(Me.LBL_Q_INT1)
        Me.FRM_INT1.Controls.Add(Me.LBL_CALC_INT1)
        Me.FRM_INT1.Controls.Add(Me.LBL_QEQN_INT1)
        Me.FRM_INT1.Controls.Add(Me.LBL_EFF_INT1)
        Me.FRM_INT1.Controls.Add(Me.UNITS_EUS_INT1)
        Me.FRM_INT1.Controls.Add(Me.ShapeContainer5)
        Me.FRM_INT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_INT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_INT1.Location = New System.Drawing.Point(3, 4)
        Me.FRM_INT1.Name = "FRM_INT1"
        Me.FRM_INT1.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_INT1.Size = New System.Drawing.Size(671, 281)
        Me.FRM_INT1.TabIndex = 313
        Me.FRM_INT1.TabStop = False
        '
        'CMD_BACK_INT1
        '
        Me.CMD_BACK_INT1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK_INT1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK_INT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK_INT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK_INT1.Location = New System.Drawing.Point(16, 244)
        Me.CMD_BACK_INT1.Name = "CMD_BACK_INT1"
        Me.CMD_BACK_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK_INT1.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK_INT1.TabIndex = 59
        Me.CMD_BACK_INT1.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK_INT1, "Click To Display The Previous Data Tab")
        Me.CMD_BACK_INT1.UseVisualStyleBackColor = False
        '
        'CMD_NEXT_INT1
        '
        Me.CMD_NEXT_INT1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT_INT1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT_INT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT_INT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT_INT1.Location = New System.Drawing.Point(588, 244)
        Me.CMD_NEXT_INT1.Name = "CMD_NEXT_INT1"
        Me.CMD_NEXT_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT_INT1.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT_INT1.TabIndex = 60
        Me.CMD_NEXT_INT1.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT_INT1, "Click To Display The Next Data Tab")
        Me.CMD_NEXT_INT1.UseVisualStyleBackColor = False
        '
        'DAT_MAXVEL_INT1
        '
        Me.DAT_MAXVEL_INT1.AcceptsReturn = True
        Me.DAT_MAXVEL_INT1.BackColor = System.Drawing.Color.Yellow
        Me.DAT_MAXVEL_INT1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAXVEL_INT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAXVEL_INT1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAXVEL_INT1.Location = New System.Drawing.Point(480, 108)
        Me.DAT_MAXVEL_INT1.MaxLength = 0
        Me.DAT_MAXVEL_INT1.Multiline = True
        Me.DAT_MAXVEL_INT1.Name = "DAT_MAXVEL_INT1"
        Me.DAT_MAXVEL_INT1.ReadOnly = True
        Me.DAT_MAXVEL_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAXVEL_INT1.Size = New System.Drawing.Size(165, 22)
        Me.DAT_MAXVEL_INT1.TabIndex = 317
        Me.DAT_MAXVEL_INT1.TabStop = False
        Me.TT.SetToolTip(Me.DAT_MAXVEL_INT1, "Calculated Value")
        '
        'COMP_INT1
        '
        Me.COMP_INT1.BackColor = System.Drawing.SystemColors.Window
        Me.COMP_INT1.Cursor = System.Windows.Forms.Cursors.Default
        Me.COMP_INT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMP_INT1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.COMP_INT1.ItemHeight = 14
        Me.COMP_INT1.Location = New System.Drawing.Point(24, 36)
        Me.COMP_INT1.Name = "COMP_INT1"
        Me.COMP_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.COMP_INT1.Size = New System.Drawing.Size(281, 60)
        Me.COMP_INT1.TabIndex = 52
        Me.TT.SetToolTip(Me.COMP_INT1, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        '
        'CMD_ADD_INT1
        '
        Me.CMD_ADD_INT1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_ADD_INT1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ADD_INT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ADD_INT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ADD_INT1.Location = New System.Drawing.Point(24, 104)
        Me.CMD_ADD_INT1.Name = "CMD_ADD_INT1"
        Me.CMD_ADD_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ADD_INT1.Size = New System.Drawing.Size(139, 25)
        Me.CMD_ADD_INT1.TabIndex = 53
        Me.CMD_ADD_INT1.Text = "Add"
        Me.TT.SetToolTip(Me.CMD_ADD_INT1, "Click To Add An Item To The List")
        Me.CMD_ADD_INT1.UseVisualStyleBackColor = False
        '
        'CMD_DEL_INT1
        '
        Me.CMD_DEL_INT1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_DEL_INT1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_DEL_INT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_DEL_INT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_DEL_INT1.Location = New System.Drawing.Point(167, 104)
        Me.CMD_DEL_INT1.Name = "CMD_DEL_INT1"
        Me.CMD_DEL_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_DEL_INT1.Size = New System.Drawing.Size(139, 25)
        Me.CMD_DEL_INT1.TabIndex = 54
        Me.CMD_DEL_INT1.Text = "Delete"
        Me.TT.SetToolTip(Me.CMD_DEL_INT1, "Click To Delete The Selected Item From The List")
        Me.CMD_DEL_INT1.UseVisualStyleBackColor = False
        '
        'CMD_INS_INT1
        '
        Me.CMD_INS_INT1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INS_INT1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INS_INT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INS_INT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INS_INT1.Location = New System.Drawing.Point(24, 132)
        Me.CMD_INS_INT1.Name = "CMD_INS_INT1"
        Me.CMD_INS_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INS_INT1.Size = New System.Drawing.Size(139, 25)
        Me.CMD_INS_INT1.TabIndex = 55
        Me.CMD_INS_INT1.Text = "Insert"
        Me.TT.SetToolTip(Me.CMD_INS_INT1, "Click To Insert An Item To The List")
        Me.CMD_INS_INT1.UseVisualStyleBackColor = False
        '
        'CMD_CLR_INT1
        '
        Me.CMD_CLR_INT1.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLR_INT1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLR_INT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLR_INT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLR_INT1.Location = New System.Drawing.Point(167, 132)
        Me.CMD_CLR_INT1.Name = "CMD_CLR_INT1"
        Me.CMD_CLR_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLR_INT1.Size = New System.Drawing.Size(139, 25)
        Me.CMD_CLR_INT1.TabIndex = 56
        Me.CMD_CLR_INT1.Text = "Clear"
        Me.TT.SetToolTip(Me.CMD_CLR_INT1, "Click To Clear The List")
        Me.CMD_CLR_INT1.UseVisualStyleBackColor = False
        '
        'DAT_OUTP_INT1
        '
        Me.DAT_OUTP_INT1.AcceptsReturn = True
        Me.DAT_OUTP_INT1.BackColor = System.Drawing.Color.Yellow
        Me.DAT_OUTP_INT1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_OUTP_INT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_OUTP_INT1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_OUTP_INT1.Location = New System.Drawing.Point(480, 60)
        Me.DAT_OUTP_INT1.MaxLength = 0
        Me.DAT_OUTP_INT1.Multiline = True
        Me.DAT_OUTP_INT1.Name = "DAT_OUTP_INT1"
        Me.DAT_OUTP_INT1.ReadOnly = True
        Me.DAT_OUTP_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OUTP_INT1.Size = New System.Drawing.Size(165, 22)
        Me.DAT_OUTP_INT1.TabIndex = 316
        Me.DAT_OUTP_INT1.TabStop = False
        Me.TT.SetToolTip(Me.DAT_OUTP_INT1, "Calculated Value")
        '
        'DAT_INP_INT1
        '
        Me.DAT_INP_INT1.AcceptsReturn = True
        Me.DAT_INP_INT1.BackColor = System.Drawing.Color.Yellow
        Me.DAT_INP_INT1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_INP_INT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_INP_INT1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_INP_INT1.Location = New System.Drawing.Point(480, 36)
        Me.DAT_INP_INT1.MaxLength = 0
        Me.DAT_INP_INT1.Multiline = True
        Me.DAT_INP_INT1.Name = "DAT_INP_INT1"
        Me.DAT_INP_INT1.ReadOnly = True
        Me.DAT_INP_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_INP_INT1.Size = New System.Drawing.Size(165, 22)
        Me.DAT_INP_INT1.TabIndex = 315
        Me.DAT_INP_INT1.TabStop = False
        Me.TT.SetToolTip(Me.DAT_INP_INT1, "Calculated Value")
        '
        'DAT_Q_INT1
        '
        Me.DAT_Q_INT1.AcceptsReturn = True
        Me.DAT_Q_INT1.BackColor = System.Drawing.Color.Yellow
        Me.DAT_Q_INT1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q_INT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q_INT1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q_INT1.Location = New System.Drawing.Point(480, 84)
        Me.DAT_Q_INT1.MaxLength = 0
        Me.DAT_Q_INT1.Multiline = True
        Me.DAT_Q_INT1.Name = "DAT_Q_INT1"
        Me.DAT_Q_INT1.ReadOnly = True
        Me.DAT_Q_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q_INT1.Size = New System.Drawing.Size(165, 22)
        Me.DAT_Q_INT1.TabIndex = 314
        Me.DAT_Q_INT1.TabStop = False
        Me.TT.SetToolTip(Me.DAT_Q_INT1, "Calculated Value")
        '
        'DAT_LST_EQN_INT1
        '
        Me.DAT_LST_EQN_INT1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_EQN_INT1.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_EQN_INT1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DAT_LST_EQN_INT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_EQN_INT1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_EQN_INT1.Location = New System.Drawing.Point(140, 188)
        Me.DAT_LST_EQN_INT1.Name = "DAT_LST_EQN_INT1"
        Me.DAT_LST_EQN_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_EQN_INT1.Size = New System.Drawing.Size(165, 22)
        Me.DAT_LST_EQN_INT1.TabIndex = 58
        Me.TT.SetToolTip(Me.DAT_LST_EQN_INT1, "Select An Item From The List")
        '
        'DAT_EFF_INT1
        '
        Me.DAT_EFF_INT1.AcceptsReturn = True
        Me.DAT_EFF_INT1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_EFF_INT1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_EFF_INT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_EFF_INT1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_EFF_INT1.Location = New System.Drawing.Point(140, 164)
        Me.DAT_EFF_INT1.MaxLength = 0
        Me.DAT_EFF_INT1.Multiline = True
        Me.DAT_EFF_INT1.Name = "DAT_EFF_INT1"
        Me.DAT_EFF_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_EFF_INT1.Size = New System.Drawing.Size(73, 22)
        Me.DAT_EFF_INT1.TabIndex = 57
        Me.TT.SetToolTip(Me.DAT_EFF_INT1, "Type A Value")
        '
        'LBL_MAXVEL_INT1
        '
        Me.LBL_MAXVEL_INT1.AutoSize = True
        Me.LBL_MAXVEL_INT1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXVEL_INT1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXVEL_INT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXVEL_INT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAXVEL_INT1.Location = New System.Drawing.Point(356, 112)
        Me.LBL_MAXVEL_INT1.Name = "LBL_MAXVEL_INT1"
        Me.LBL_MAXVEL_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXVEL_INT1.Size = New System.Drawing.Size(95, 14)
        Me.LBL_MAXVEL_INT1.TabIndex = 326
        Me.LBL_MAXVEL_INT1.Text = "Maximum Velocity:"
        '
        'LBL_COMP_INT1
        '
        Me.LBL_COMP_INT1.AutoSize = True
        Me.LBL_COMP_INT1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_COMP_INT1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_COMP_INT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COMP_INT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_COMP_INT1.Location = New System.Drawing.Point(16, 16)
        Me.LBL_COMP_INT1.Name = "LBL_COMP_INT1"
        Me.LBL_COMP_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_COMP_INT1.Size = New System.Drawing.Size(76, 14)
        Me.LBL_COMP_INT1.TabIndex = 325
        Me.LBL_COMP_INT1.Text = "Components..."
        '
        'LBL_OUTP_INT1
        '
        Me.LBL_OUTP_INT1.AutoSize = True
        Me.LBL_OUTP_INT1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OUTP_INT1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OUTP_INT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OUTP_INT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OUTP_INT1.Location = New System.Drawing.Point(356, 64)
        Me.LBL_OUTP_INT1.Name = "LBL_OUTP_INT1"
        Me.LBL_OUTP_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OUTP_INT1.Size = New System.Drawing.Size(85, 14)
        Me.LBL_OUTP_INT1.TabIndex = 324
        Me.LBL_OUTP_INT1.Text = "Outlet Pressure:"
        '
        'LBL_INP_INT1
        '
        Me.LBL_INP_INT1.AutoSize = True
        Me.LBL_INP_INT1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_INP_INT1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_INP_INT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_INP_INT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_INP_INT1.Location = New System.Drawing.Point(356, 40)
        Me.LBL_INP_INT1.Name = "LBL_INP_INT1"
        Me.LBL_INP_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_INP_INT1.Size = New System.Drawing.Size(76, 14)
        Me.LBL_INP_INT1.TabIndex = 323
        Me.LBL_INP_INT1.Text = "Inlet Pressure:"
        '
        'LBL_Q_INT1
        '
        Me.LBL_Q_INT1.AutoSize = True
        Me.LBL_Q_INT1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Q_INT1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Q_INT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Q_INT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Q_INT1.Location = New System.Drawing.Point(356, 88)
        Me.LBL_Q_INT1.Name = "LBL_Q_INT1"
        Me.LBL_Q_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Q_INT1.Size = New System.Drawing.Size(59, 14)
        Me.LBL_Q_INT1.TabIndex = 322
        Me.LBL_Q_INT1.Text = "Flow Rate:"
        '
        'LBL_CALC_INT1
        '
        Me.LBL_CALC_INT1.AutoSize = True
        Me.LBL_CALC_INT1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC_INT1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC_INT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC_INT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC_INT1.Location = New System.Drawing.Point(348, 16)
        Me.LBL_CALC_INT1.Name = "LBL_CALC_INT1"
        Me.LBL_CALC_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC_INT1.Size = New System.Drawing.Size(102, 14)
        Me.LBL_CALC_INT1.TabIndex = 321
        Me.LBL_CALC_INT1.Text = "Calculated Values..."
        '
        'LBL_QEQN_INT1
        '
        Me.LBL_QEQN_INT1.AutoSize = True
        Me.LBL_QEQN_INT1.BackColor = System.Drawing.Color.Transparent
    End Sub

End Class
