Partial Class CalcRegRlf2Cut
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
		' 
		' LBL_SCH_SUP2
		' 
		Me.LBL_SCH_SUP2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.LBL_SCH_SUP2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_SCH_SUP2.Location = New System.Drawing.Point(268, 80)
		Me.LBL_SCH_SUP2.Name = "LBL_SCH_SUP2"
		Me.LBL_SCH_SUP2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_SCH_SUP2.Size = New System.Drawing.Size(58, 14)
		Me.LBL_SCH_SUP2.TabIndex = 6
		Me.LBL_SCH_SUP2.Text = "Supply 2..."
		Me.TT.SetToolTip(Me.LBL_SCH_SUP2, "Click To Display The Associated Data")
		' 
		' TB_TOP
		' 
		Me.TB_TOP.Controls.Add(Me.TB_GENERAL)
		Me.TB_TOP.Controls.Add(Me.TB_STAGE1)
		Me.TB_TOP.Controls.Add(Me.TB_STAGE2)
		Me.TB_TOP.Controls.Add(Me.TB_OUTLET)
		Me.TB_TOP.Controls.Add(Me.TB_CMPL)
		Me.TB_TOP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.TB_TOP.ItemSize = New System.Drawing.Size(42, 18)
		Me.TB_TOP.Location = New System.Drawing.Point(8, 156)
		Me.TB_TOP.Name = "TB_TOP"
		Me.TB_TOP.SelectedIndex = 0
		Me.TB_TOP.Size = New System.Drawing.Size(689, 345)
		Me.TB_TOP.TabIndex = 0
		Me.TT.SetToolTip(Me.TB_TOP, "Click To Display The Associated Data")
		' 
		' TB_GENERAL
		' 
		Me.TB_GENERAL.Controls.Add(Me.FRM_GEN)
		Me.TB_GENERAL.Location = New System.Drawing.Point(4, 22)
		Me.TB_GENERAL.Name = "TB_GENERAL"
		Me.TB_GENERAL.Size = New System.Drawing.Size(681, 319)
		Me.TB_GENERAL.TabIndex = 0
		Me.TB_GENERAL.Text = "General"
		' 
		' FRM_GEN
		' 
		Me.FRM_GEN.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_GEN.Controls.Add(Me.DAT_PREV_REV)
		Me.FRM_GEN.Controls.Add(Me.CMD_BACK_GEN)
		Me.FRM_GEN.Controls.Add(Me.CMD_NEXT_GEN)
		Me.FRM_GEN.Controls.Add(Me.LST_MODE)
		Me.FRM_GEN.Controls.Add(Me.DAT_STA_ID)
		Me.FRM_GEN.Controls.Add(Me.DAT_DIST_ID)
		Me.FRM_GEN.Controls.Add(Me.DAT_LEGAL)
		Me.FRM_GEN.Controls.Add(Me.DAT_STA_DESC)
		Me.FRM_GEN.Controls.Add(Me.DAT_LOC)
		Me.FRM_GEN.Controls.Add(Me.DAT_REV_DATE)
		Me.FRM_GEN.Controls.Add(Me.DAT_NEXT_REV)
		Me.FRM_GEN.Controls.Add(Me.DAT_REV_BY)
		Me.FRM_GEN.Controls.Add(Me.CMD_REV_DATE)
		Me.FRM_GEN.Controls.Add(Me.LBL_PREV_REV)
		Me.FRM_GEN.Controls.Add(Me.LBL_NEXT_REV)
		Me.FRM_GEN.Controls.Add(Me.LBL_STA_ID)
		Me.FRM_GEN.Controls.Add(Me.LBL_DIST_ID)
		Me.FRM_GEN.Controls.Add(Me.LBL_LEGAL)
		Me.FRM_GEN.Controls.Add(Me.LBL_STA_DESC)
		Me.FRM_GEN.Controls.Add(Me.LBL_LOC)
		Me.FRM_GEN.Controls.Add(Me.LBL_REV_DATE)
		Me.FRM_GEN.Controls.Add(Me.LBL_OPMODE)
		Me.FRM_GEN.Controls.Add(Me.LBL_REV_BY)
		Me.FRM_GEN.Controls.Add(Me.ShapeContainer2)
		Me.FRM_GEN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.FRM_GEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_GEN.Location = New System.Drawing.Point(3, 3)
		Me.FRM_GEN.Name = "FRM_GEN"
		Me.FRM_GEN.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_GEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_GEN.Size = New System.Drawing.Size(675, 309)
		Me.FRM_GEN.TabIndex = 0
		Me.FRM_GEN.TabStop = False
		' 
		' DAT_PREV_REV
		' 
		Me.DAT_PREV_REV.AcceptsReturn = True
		Me.DAT_PREV_REV.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_PREV_REV.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_PREV_REV.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.DAT_PREV_REV.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_PREV_REV.Location = New System.Drawing.Point(148, 228)
		Me.DAT_PREV_REV.MaxLength = 0
		Me.DAT_PREV_REV.Multiline = True
		Me.DAT_PREV_REV.Name = "DAT_PREV_REV"
		Me.DAT_PREV_REV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_PREV_REV.Size = New System.Drawing.Size(129, 22)
		Me.DAT_PREV_REV.TabIndex = 18
		Me.TT.SetToolTip(Me.DAT_PREV_REV, "Enter A Date - MM/DD/YYYY")
		' 
		' CMD_BACK_GEN
		' 
		Me.CMD_BACK_GEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_BACK_GEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_BACK_GEN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.CMD_BACK_GEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_BACK_GEN.Location = New System.Drawing.Point(16, 270)
		Me.CMD_BACK_GEN.Name = "CMD_BACK_GEN"
		Me.CMD_BACK_GEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_BACK_GEN.Size = New System.Drawing.Size(57, 25)
		Me.CMD_BACK_GEN.TabIndex = 22
		Me.CMD_BACK_GEN.Text = "<Bac&k"
		Me.TT.SetToolTip(Me.CMD_BACK_GEN, "Click To Display The Previous Data Tab")
		Me.CMD_BACK_GEN.UseVisualStyleBackColor = False
		' 
		' CMD_NEXT_GEN
		' 
		Me.CMD_NEXT_GEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_NEXT_GEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_NEXT_GEN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.CMD_NEXT_GEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_NEXT_GEN.Location = New System.Drawing.Point(592, 270)
		Me.CMD_NEXT_GEN.Name = "CMD_NEXT_GEN"
		Me.CMD_NEXT_GEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_NEXT_GEN.Size = New System.Drawing.Size(57, 25)
		Me.CMD_NEXT_GEN.TabIndex = 23
		Me.CMD_NEXT_GEN.Text = "Ne&xt>"
		Me.TT.SetToolTip(Me.CMD_NEXT_GEN, "Click To Display The Next Data Tab")
		Me.CMD_NEXT_GEN.UseVisualStyleBackColor = False
		' 
		' LST_MODE
		' 
		Me.LST_MODE.BackColor = System.Drawing.SystemColors.Window
		Me.LST_MODE.Cursor = System.Windows.Forms.Cursors.Default
		Me.LST_MODE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.LST_MODE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.LST_MODE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LST_MODE.Location = New System.Drawing.Point(148, 20)
		Me.LST_MODE.Name = "LST_MODE"
		Me.LST_MODE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LST_MODE.Size = New System.Drawing.Size(493, 22)
		Me.LST_MODE.TabIndex = 2
		Me.TT.SetToolTip(Me.LST_MODE, "Select A Mode From The List")
		' 
		' DAT_STA_ID
		' 
		Me.DAT_STA_ID.AcceptsReturn = True
		Me.DAT_STA_ID.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_STA_ID.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_STA_ID.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.DAT_STA_ID.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_STA_ID.Location = New System.Drawing.Point(148, 64)
		Me.DAT_STA_ID.MaxLength = 0
		Me.DAT_STA_ID.Multiline = True
		Me.DAT_STA_ID.Name = "DAT_STA_ID"
		Me.DAT_STA_ID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_STA_ID.Size = New System.Drawing.Size(493, 22)
		Me.DAT_STA_ID.TabIndex = 4
		Me.TT.SetToolTip(Me.DAT_STA_ID, "Type A Value")
		' 
		' DAT_DIST_ID
		' 
		Me.DAT_DIST_ID.AcceptsReturn = True
		Me.DAT_DIST_ID.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_DIST_ID.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_DIST_ID.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.DAT_DIST_ID.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_DIST_ID.Location = New System.Drawing.Point(148, 112)
		Me.DAT_DIST_ID.MaxLength = 0
		Me.DAT_DIST_ID.Multiline = True
		Me.DAT_DIST_ID.Name = "DAT_DIST_ID"
		Me.DAT_DIST_ID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_DIST_ID.Size = New System.Drawing.Size(493, 22)
		Me.DAT_DIST_ID.TabIndex = 8
		Me.TT.SetToolTip(Me.DAT_DIST_ID, "Type A Value")
		' 
		' DAT_LEGAL
		' 
		Me.DAT_LEGAL.AcceptsReturn = True
		Me.DAT_LEGAL.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_LEGAL.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_LEGAL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.DAT_LEGAL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_LEGAL.Location = New System.Drawing.Point(148, 136)
		Me.DAT_LEGAL.MaxLength = 0
		Me.DAT_LEGAL.Multiline = True
		Me.DAT_LEGAL.Name = "DAT_LEGAL"
		Me.DAT_LEGAL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_LEGAL.Size = New System.Drawing.Size(493, 22)
		Me.DAT_LEGAL.TabIndex = 10
		Me.TT.SetToolTip(Me.DAT_LEGAL, "Type A Value")
		' 
		' DAT_STA_DESC
		' 
		Me.DAT_STA_DESC.AcceptsReturn = True
		Me.DAT_STA_DESC.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_STA_DESC.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_STA_DESC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.DAT_STA_DESC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_STA_DESC.Location = New System.Drawing.Point(148, 88)
		Me.DAT_STA_DESC.MaxLength = 0
		Me.DAT_STA_DESC.Multiline = True
		Me.DAT_STA_DESC.Name = "DAT_STA_DESC"
		Me.DAT_STA_DESC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_STA_DESC.Size = New System.Drawing.Size(493, 22)
		Me.DAT_STA_DESC.TabIndex = 6
		Me.TT.SetToolTip(Me.DAT_STA_DESC, "Type A Value")
		' 
		' DAT_LOC
		' 
		Me.DAT_LOC.AcceptsReturn = True
		Me.DAT_LOC.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_LOC.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_LOC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.DAT_LOC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_LOC.Location = New System.Drawing.Point(148, 160)
		Me.DAT_LOC.MaxLength = 0
		Me.DAT_LOC.Multiline = True
		Me.DAT_LOC.Name = "DAT_LOC"
		Me.DAT_LOC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_LOC.Size = New System.Drawing.Size(493, 22)
		Me.DAT_LOC.TabIndex = 12
		Me.TT.SetToolTip(Me.DAT_LOC, "Type A Value")
		' 
		' DAT_REV_DATE
		' 
		Me.DAT_REV_DATE.AcceptsReturn = True
		Me.DAT_REV_DATE.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_REV_DATE.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_REV_DATE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.DAT_REV_DATE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_REV_DATE.Location = New System.Drawing.Point(148, 204)
		Me.DAT_REV_DATE.MaxLength = 0
		Me.DAT_REV_DATE.Multiline = True
		Me.DAT_REV_DATE.Name = "DAT_REV_DATE"
		Me.DAT_REV_DATE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_REV_DATE.Size = New System.Drawing.Size(129, 22)
		Me.DAT_REV_DATE.TabIndex = 14
		Me.TT.SetToolTip(Me.DAT_REV_DATE, "Enter A Date - MM/DD/YYYY")
		' 
		' DAT_NEXT_REV
		' 
		Me.DAT_NEXT_REV.AcceptsReturn = True
		Me.DAT_NEXT_REV.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_NEXT_REV.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_NEXT_REV.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.DAT_NEXT_REV.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_NEXT_REV.Location = New System.Drawing.Point(380, 228)
		Me.DAT_NEXT_REV.MaxLength = 0
		Me.DAT_NEXT_REV.Multiline = True
		Me.DAT_NEXT_REV.Name = "DAT_NEXT_REV"
		Me.DAT_NEXT_REV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_NEXT_REV.Size = New System.Drawing.Size(129, 22)
		Me.DAT_NEXT_REV.TabIndex = 20
		Me.TT.SetToolTip(Me.DAT_NEXT_REV, "Enter A Date - MM/DD/YYYY")
		' 
		' DAT_REV_BY
		' 
		Me.DAT_REV_BY.AcceptsReturn = True
		Me.DAT_REV_BY.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_REV_BY.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_REV_BY.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.DAT_REV_BY.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_REV_BY.Location = New System.Drawing.Point(380, 204)
		Me.DAT_REV_BY.MaxLength = 0
		Me.DAT_REV_BY.Multiline = True
		Me.DAT_REV_BY.Name = "DAT_REV_BY"
		Me.DAT_REV_BY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_REV_BY.Size = New System.Drawing.Size(261, 22)
		Me.DAT_REV_BY.TabIndex = 16
		Me.TT.SetToolTip(Me.DAT_REV_BY, "Type A Value")
		' 
		' CMD_REV_DATE
		' 
		Me.CMD_REV_DATE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_REV_DATE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_REV_DATE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.CMD_REV_DATE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_REV_DATE.Location = New System.Drawing.Point(516, 228)
		Me.CMD_REV_DATE.Name = "CMD_REV_DATE"
		Me.CMD_REV_DATE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_REV_DATE.Size = New System.Drawing.Size(126, 25)
		Me.CMD_REV_DATE.TabIndex = 21
		Me.CMD_REV_DATE.Text = "Next Review &Date"
		Me.TT.SetToolTip(Me.CMD_REV_DATE, "Click To Calcuate The Next Code Required Check Date")
		Me.CMD_REV_DATE.UseVisualStyleBackColor = False
		' 
		' LBL_PREV_REV
		' 
		Me.LBL_PREV_REV.AutoSize = True
		Me.LBL_PREV_REV.BackColor = System.Drawing.Color.Transparent
		Me.LBL_PREV_REV.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_PREV_REV.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.LBL_PREV_REV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_PREV_REV.Location = New System.Drawing.Point(16, 232)
		Me.LBL_PREV_REV.Name = "LBL_PREV_REV"
		Me.LBL_PREV_REV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_PREV_REV.Size = New System.Drawing.Size(92, 14)
		Me.LBL_PREV_REV.TabIndex = 17
		Me.LBL_PREV_REV.Text = "Previous Review:"
		' 
		' LBL_NEXT_REV
		' 
		Me.LBL_NEXT_REV.AutoSize = True
		Me.LBL_NEXT_REV.BackColor = System.Drawing.Color.Transparent
		Me.LBL_NEXT_REV.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_NEXT_REV.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.LBL_NEXT_REV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_NEXT_REV.Location = New System.Drawing.Point(292, 232)
		Me.LBL_NEXT_REV.Name = "LBL_NEXT_REV"
		Me.LBL_NEXT_REV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_NEXT_REV.Size = New System.Drawing.Size(72, 14)
		Me.LBL_NEXT_REV.TabIndex = 19
		Me.LBL_NEXT_REV.Text = "Next Review:"
		' 
		' LBL_STA_ID
		' 
		Me.LBL_STA_ID.AutoSize = True
		Me.LBL_STA_ID.BackColor = System.Drawing.Color.Transparent
		Me.LBL_STA_ID.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_STA_ID.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.LBL_STA_ID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_STA_ID.Location = New System.Drawing.Point(16, 68)
		Me.LBL_STA_ID.Name = "LBL_STA_ID"
		Me.LBL_STA_ID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_STA_ID.Size = New System.Drawing.Size(106, 14)
		Me.LBL_STA_ID.TabIndex = 3
		Me.LBL_STA_ID.Text = "Station Identification:"
		' 
		' LBL_DIST_ID
		' 
		Me.LBL_DIST_ID.AutoSize = True
		Me.LBL_DIST_ID.BackColor = System.Drawing.Color.Transparent
		Me.LBL_DIST_ID.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_DIST_ID.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.LBL_DIST_ID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_DIST_ID.Location = New System.Drawing.Point(16, 116)
		Me.LBL_DIST_ID.Name = "LBL_DIST_ID"
		Me.LBL_DIST_ID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_DIST_ID.Size = New System.Drawing.Size(106, 14)
		Me.LBL_DIST_ID.TabIndex = 7
		Me.LBL_DIST_ID.Text = "District Identification:"
		' 
		' LBL_LEGAL
		' 
		Me.LBL_LEGAL.AutoSize = True
		Me.LBL_LEGAL.BackColor = System.Drawing.Color.Transparent
		Me.LBL_LEGAL.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_LEGAL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.LBL_LEGAL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_LEGAL.Location = New System.Drawing.Point(16, 140)
		Me.LBL_LEGAL.Name = "LBL_LEGAL"
		Me.LBL_LEGAL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_LEGAL.Size = New System.Drawing.Size(93, 14)
		Me.LBL_LEGAL.TabIndex = 9
		Me.LBL_LEGAL.Text = "Legal Description:"
		' 
		' LBL_STA_DESC
		' 
		Me.LBL_STA_DESC.AutoSize = True
		Me.LBL_STA_DESC.BackColor = System.Drawing.Color.Transparent
		Me.LBL_STA_DESC.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_STA_DESC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.LBL_STA_DESC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_STA_DESC.Location = New System.Drawing.Point(16, 92)
		Me.LBL_STA_DESC.Name = "LBL_STA_DESC"
		Me.LBL_STA_DESC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_STA_DESC.Size = New System.Drawing.Size(100, 14)
		Me.LBL_STA_DESC.TabIndex = 5
		Me.LBL_STA_DESC.Text = "Station Description:"
		' 
		' LBL_LOC
		' 
		Me.LBL_LOC.AutoSize = True
		Me.LBL_LOC.BackColor = System.Drawing.Color.Transparent
		Me.LBL_LOC.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_LOC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.LBL_LOC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_LOC.Location = New System.Drawing.Point(16, 164)
		Me.LBL_LOC.Name = "LBL_LOC"
		Me.LBL_LOC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_LOC.Size = New System.Drawing.Size(51, 14)
		Me.LBL_LOC.TabIndex = 11
		Me.LBL_LOC.Text = "Location:"
		' 
		' LBL_REV_DATE
		' 
		Me.LBL_REV_DATE.AutoSize = True
		Me.LBL_REV_DATE.BackColor = System.Drawing.Color.Transparent
		Me.LBL_REV_DATE.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_REV_DATE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.LBL_REV_DATE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_REV_DATE.Location = New System.Drawing.Point(16, 208)
		Me.LBL_REV_DATE.Name = "LBL_REV_DATE"
		Me.LBL_REV_DATE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_REV_DATE.Size = New System.Drawing.Size(72, 14)
		Me.LBL_REV_DATE.TabIndex = 13
		Me.LBL_REV_DATE.Text = "Review Date:"
		' 
		' LBL_OPMODE
		' 
		Me.LBL_OPMODE.AutoSize = True
		Me.LBL_OPMODE.BackColor = System.Drawing.Color.Transparent
		Me.LBL_OPMODE.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_OPMODE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.LBL_OPMODE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_OPMODE.Location = New System.Drawing.Point(16, 24)
		Me.LBL_OPMODE.Name = "LBL_OPMODE"
		Me.LBL_OPMODE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_OPMODE.Size = New System.Drawing.Size(86, 14)
		Me.LBL_OPMODE.TabIndex = 1
		Me.LBL_OPMODE.Text = "Operating Mode:"
		' 
		' LBL_REV_BY
		' 
		Me.LBL_REV_BY.AutoSize = True
		Me.LBL_REV_BY.BackColor = System.Drawing.Color.Transparent
		Me.LBL_REV_BY.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_REV_BY.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.LBL_REV_BY.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_REV_BY.Location = New System.Drawing.Point(292, 208)
		Me.LBL_REV_BY.Name = "LBL_REV_BY"
		Me.LBL_REV_BY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_REV_BY.Size = New System.Drawing.Size(75, 14)
		Me.LBL_REV_BY.TabIndex = 15
		Me.LBL_REV_BY.Text = "Reviewed By:"
		' 
		' ShapeContainer2
		' 
		Me.ShapeContainer2.Location = New System.Drawing.Point(0, 13)
		Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
		Me.ShapeContainer2.Name = "ShapeContainer2"
		Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LINE_GEN2, Me.LINE_GEN1})
		Me.ShapeContainer2.Size = New System.Drawing.Size(675, 296)
		Me.ShapeContainer2.TabIndex = 0
		Me.ShapeContainer2.TabStop = False
		' 
		' LINE_GEN2
		' 
		Me.LINE_GEN2.BorderColor = System.Drawing.SystemColors.WindowText
		Me.LINE_GEN2.Enabled = False
		Me.LINE_GEN2.Name = "LINE_GEN2"
		Me.LINE_GEN2.X1 = 12
		Me.LINE_GEN2.X2 = 644
		Me.LINE_GEN2.Y1 = 179
		Me.LINE_GEN2.Y2 = 179
		' 
		' LINE_GEN1
		' 
		Me.LINE_GEN1.BorderColor = System.Drawing.SystemColors.WindowText
		Me.LINE_GEN1.Enabled = False
		Me.LINE_GEN1.Name = "LINE_GEN1"
		Me.LINE_GEN1.X1 = 12
		Me.LINE_GEN1.X2 = 644
		Me.LINE_GEN1.Y1 = 39
		Me.LINE_GEN1.Y2 = 39
		' 
		' TB_STAGE1
		' 
		Me.TB_STAGE1.Controls.Add(Me.TB_BOTTOM1)
		Me.TB_STAGE1.Location = New System.Drawing.Point(4, 22)
		Me.TB_STAGE1.Name = "TB_STAGE1"
		Me.TB_STAGE1.Size = New System.Drawing.Size(681, 319)
		Me.TB_STAGE1.TabIndex = 1
		Me.TB_STAGE1.Text = "1st Stage"
		' 
		' TB_BOTTOM1
		' 
		Me.TB_BOTTOM1.Alignment = System.Windows.Forms.TabAlignment.Bottom
		Me.TB_BOTTOM1.Controls.Add(Me.TB_SUP1)
		Me.TB_BOTTOM1.Controls.Add(Me.TB_REG1)
		Me.TB_BOTTOM1.Controls.Add(Me.TB_INT1)
		Me.TB_BOTTOM1.Controls.Add(Me.TB_RLF1)
		Me.TB_BOTTOM1.Controls.Add(Me.TB_STK1)
		Me.TB_BOTTOM1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.TB_BOTTOM1.ItemSize = New System.Drawing.Size(42, 18)
		Me.TB_BOTTOM1.Location = New System.Drawing.Point(0, 0)
		Me.TB_BOTTOM1.Name = "TB_BOTTOM1"
		Me.TB_BOTTOM1.SelectedIndex = 0
		Me.TB_BOTTOM1.Size = New System.Drawing.Size(689, 316)
		Me.TB_BOTTOM1.TabIndex = 0
		Me.TT.SetToolTip(Me.TB_BOTTOM1, "Click To Display The Associated Data")
		' 
		' TB_SUP1
		' 
		Me.TB_SUP1.Controls.Add(Me.FRM_SUP1)
		Me.TB_SUP1.Location = New System.Drawing.Point(4, 4)
		Me.TB_SUP1.Name = "TB_SUP1"
		Me.TB_SUP1.Size = New System.Drawing.Size(681, 290)
		Me.TB_SUP1.TabIndex = 0
		Me.TB_SUP1.Text = "Supply Piping 1"
		' 
		' FRM_SUP1
		' 
		Me.FRM_SUP1.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_SUP1.Controls.Add(Me.CMD_NEXT_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.CMD_BACK_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.UNIT_LST_VELUS)
		Me.FRM_SUP1.Controls.Add(Me.DAT_INP_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.DAT_MAXVEL_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.DAT_Q_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.UNIT_LST_EUS_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.DAT_EFF_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.CMD_CLR_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.CMD_INS_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.CMD_DEL_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.CMD_ADD_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.COMP_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.UNIT_LST_TUS_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.DAT_TEMP_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.DAT_ELEV_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.UNIT_LST_ZUS_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.DAT_MAXP_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.UNIT_LST_PUS_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.DAT_OUTP_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.DAT_LST_EQN_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.DAT_MINP_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.LBL_INP_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.LBL_MAXVEL_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.LBL_Q_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.LBL_EFF_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.LBL_COMP_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.LBL_OUTP_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.LBL_QCOND_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.LBL_TEMP_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.LBL_ELEV_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.LBL_MAXP_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.LBL_EQN_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.LBL_CALC_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.LBL_MINP_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.UNITS_PUS_SUP1)
		Me.FRM_SUP1.Controls.Add(Me.ShapeContainer3)
		Me.FRM_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.FRM_SUP1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_SUP1.Location = New System.Drawing.Point(3, 3)
		Me.FRM_SUP1.Name = "FRM_SUP1"
		Me.FRM_SUP1.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_SUP1.Size = New System.Drawing.Size(671, 281)
		Me.FRM_SUP1.TabIndex = 0
		Me.FRM_SUP1.TabStop = False
		' 
		' CMD_NEXT_SUP1
		' 
		Me.CMD_NEXT_SUP1.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_NEXT_SUP1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_NEXT_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.CMD_NEXT_SUP1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_NEXT_SUP1.Location = New System.Drawing.Point(588, 244)
		Me.CMD_NEXT_SUP1.Name = "CMD_NEXT_SUP1"
		Me.CMD_NEXT_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_NEXT_SUP1.Size = New System.Drawing.Size(57, 25)
		Me.CMD_NEXT_SUP1.TabIndex = 37
		Me.CMD_NEXT_SUP1.Text = "Ne&xt>"
		Me.TT.SetToolTip(Me.CMD_NEXT_SUP1, "Click To Display The Next Data Tab")
		Me.CMD_NEXT_SUP1.UseVisualStyleBackColor = False
		' 
		' CMD_BACK_SUP1
		' 
		Me.CMD_BACK_SUP1.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_BACK_SUP1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_BACK_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.CMD_BACK_SUP1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_BACK_SUP1.Location = New System.Drawing.Point(16, 244)
		Me.CMD_BACK_SUP1.Name = "CMD_BACK_SUP1"
		Me.CMD_BACK_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_BACK_SUP1.Size = New System.Drawing.Size(57, 25)
		Me.CMD_BACK_SUP1.TabIndex = 36
		Me.CMD_BACK_SUP1.Text = "<Bac&k"
		Me.TT.SetToolTip(Me.CMD_BACK_SUP1, "Click To Display The Previous Data Tab")
		Me.CMD_BACK_SUP1.UseVisualStyleBackColor = False
		' 
		' UNIT_LST_VELUS
		' 
		Me.UNIT_LST_VELUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_VELUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_VELUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_VELUS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.UNIT_LST_VELUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_VELUS.Location = New System.Drawing.Point(556, 212)
		Me.UNIT_LST_VELUS.Name = "UNIT_LST_VELUS"
		Me.UNIT_LST_VELUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_VELUS.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_VELUS.TabIndex = 35
		Me.TT.SetToolTip(Me.UNIT_LST_VELUS, "Dimensional Units - Select A Unit From The List")
		' 
		' DAT_INP_SUP1
		' 
		Me.DAT_INP_SUP1.AcceptsReturn = True
		Me.DAT_INP_SUP1.BackColor = System.Drawing.Color.Yellow
		Me.DAT_INP_SUP1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_INP_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.DAT_INP_SUP1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_INP_SUP1.Location = New System.Drawing.Point(480, 140)
		Me.DAT_INP_SUP1.MaxLength = 0
		Me.DAT_INP_SUP1.Multiline = True
		Me.DAT_INP_SUP1.Name = "DAT_INP_SUP1"
		Me.DAT_INP_SUP1.ReadOnly = True
		Me.DAT_INP_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_INP_SUP1.Size = New System.Drawing.Size(165, 22)
		Me.DAT_INP_SUP1.TabIndex = 28
		Me.DAT_INP_SUP1.TabStop = False
		Me.TT.SetToolTip(Me.DAT_INP_SUP1, "Calculated Value")
		' 
		' DAT_MAXVEL_SUP1
		' 
		Me.DAT_MAXVEL_SUP1.AcceptsReturn = True
		Me.DAT_MAXVEL_SUP1.BackColor = System.Drawing.Color.Yellow
		Me.DAT_MAXVEL_SUP1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_MAXVEL_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.DAT_MAXVEL_SUP1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_MAXVEL_SUP1.Location = New System.Drawing.Point(480, 212)
		Me.DAT_MAXVEL_SUP1.MaxLength = 0
		Me.DAT_MAXVEL_SUP1.Multiline = True
		Me.DAT_MAXVEL_SUP1.Name = "DAT_MAXVEL_SUP1"
		Me.DAT_MAXVEL_SUP1.ReadOnly = True
		Me.DAT_MAXVEL_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_MAXVEL_SUP1.Size = New System.Drawing.Size(73, 22)
		Me.DAT_MAXVEL_SUP1.TabIndex = 34
		Me.DAT_MAXVEL_SUP1.TabStop = False
		Me.TT.SetToolTip(Me.DAT_MAXVEL_SUP1, "Calculated Value")
		' 
		' DAT_Q_SUP1
		' 
		Me.DAT_Q_SUP1.AcceptsReturn = True
		Me.DAT_Q_SUP1.BackColor = System.Drawing.Color.Yellow
		Me.DAT_Q_SUP1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_Q_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.DAT_Q_SUP1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_Q_SUP1.Location = New System.Drawing.Point(480, 188)
		Me.DAT_Q_SUP1.MaxLength = 0
		Me.DAT_Q_SUP1.Multiline = True
		Me.DAT_Q_SUP1.Name = "DAT_Q_SUP1"
		Me.DAT_Q_SUP1.ReadOnly = True
		Me.DAT_Q_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_Q_SUP1.Size = New System.Drawing.Size(165, 22)
		Me.DAT_Q_SUP1.TabIndex = 32
		Me.DAT_Q_SUP1.TabStop = False
		Me.TT.SetToolTip(Me.DAT_Q_SUP1, "Calculated Value")
		' 
		' UNIT_LST_EUS_SUP1
		' 
		Me.UNIT_LST_EUS_SUP1.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_EUS_SUP1.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_EUS_SUP1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_EUS_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.UNIT_LST_EUS_SUP1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_EUS_SUP1.Location = New System.Drawing.Point(216, 164)
		Me.UNIT_LST_EUS_SUP1.Name = "UNIT_LST_EUS_SUP1"
		Me.UNIT_LST_EUS_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_EUS_SUP1.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_EUS_SUP1.TabIndex = 10
		Me.TT.SetToolTip(Me.UNIT_LST_EUS_SUP1, "Dimensional Units - Select A Unit From The List")
		' 
		' DAT_EFF_SUP1
		' 
		Me.DAT_EFF_SUP1.AcceptsReturn = True
		Me.DAT_EFF_SUP1.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_EFF_SUP1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_EFF_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.DAT_EFF_SUP1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_EFF_SUP1.Location = New System.Drawing.Point(140, 164)
		Me.DAT_EFF_SUP1.MaxLength = 0
		Me.DAT_EFF_SUP1.Multiline = True
		Me.DAT_EFF_SUP1.Name = "DAT_EFF_SUP1"
		Me.DAT_EFF_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_EFF_SUP1.Size = New System.Drawing.Size(73, 22)
		Me.DAT_EFF_SUP1.TabIndex = 9
		Me.TT.SetToolTip(Me.DAT_EFF_SUP1, "Type A Value")
		' 
		' CMD_CLR_SUP1
		' 
		Me.CMD_CLR_SUP1.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLR_SUP1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLR_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.CMD_CLR_SUP1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLR_SUP1.Location = New System.Drawing.Point(167, 132)
		Me.CMD_CLR_SUP1.Name = "CMD_CLR_SUP1"
		Me.CMD_CLR_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLR_SUP1.Size = New System.Drawing.Size(139, 25)
		Me.CMD_CLR_SUP1.TabIndex = 7
		Me.CMD_CLR_SUP1.Text = "Clear"
		Me.TT.SetToolTip(Me.CMD_CLR_SUP1, "Click To Clear The List")
		Me.CMD_CLR_SUP1.UseVisualStyleBackColor = False
		' 
		' CMD_INS_SUP1
		' 
		Me.CMD_INS_SUP1.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_INS_SUP1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_INS_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.CMD_INS_SUP1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_INS_SUP1.Location = New System.Drawing.Point(24, 132)
		Me.CMD_INS_SUP1.Name = "CMD_INS_SUP1"
		Me.CMD_INS_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_INS_SUP1.Size = New System.Drawing.Size(139, 25)
		Me.CMD_INS_SUP1.TabIndex = 6
		Me.CMD_INS_SUP1.Text = "Insert"
		Me.TT.SetToolTip(Me.CMD_INS_SUP1, "Click To Insert An Item To The List")
		Me.CMD_INS_SUP1.UseVisualStyleBackColor = False
		' 
		' CMD_DEL_SUP1
		' 
		Me.CMD_DEL_SUP1.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_DEL_SUP1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_DEL_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.CMD_DEL_SUP1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_DEL_SUP1.Location = New System.Drawing.Point(167, 104)
		Me.CMD_DEL_SUP1.Name = "CMD_DEL_SUP1"
		Me.CMD_DEL_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_DEL_SUP1.Size = New System.Drawing.Size(139, 25)
		Me.CMD_DEL_SUP1.TabIndex = 4
		Me.CMD_DEL_SUP1.Text = "Delete"
		Me.TT.SetToolTip(Me.CMD_DEL_SUP1, "Click To Delete The Selected Item From The List")
		Me.CMD_DEL_SUP1.UseVisualStyleBackColor = False
		' 
		' CMD_ADD_SUP1
		' 
		Me.CMD_ADD_SUP1.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_ADD_SUP1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_ADD_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.CMD_ADD_SUP1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_ADD_SUP1.Location = New System.Drawing.Point(24, 104)
		Me.CMD_ADD_SUP1.Name = "CMD_ADD_SUP1"
		Me.CMD_ADD_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_ADD_SUP1.Size = New System.Drawing.Size(139, 25)
		Me.CMD_ADD_SUP1.TabIndex = 3
		Me.CMD_ADD_SUP1.Text = "Add"
		Me.TT.SetToolTip(Me.CMD_ADD_SUP1, "Click To Add An Item To The List")
		Me.CMD_ADD_SUP1.UseVisualStyleBackColor = False
		' 
		' COMP_SUP1
		' 
		Me.COMP_SUP1.BackColor = System.Drawing.SystemColors.Window
		Me.COMP_SUP1.Cursor = System.Windows.Forms.Cursors.Default
		Me.COMP_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.COMP_SUP1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.COMP_SUP1.ItemHeight = 14
		Me.COMP_SUP1.Location = New System.Drawing.Point(24, 36)
		Me.COMP_SUP1.Name = "COMP_SUP1"
		Me.COMP_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.COMP_SUP1.Size = New System.Drawing.Size(281, 60)
		Me.COMP_SUP1.TabIndex = 2
		Me.TT.SetToolTip(Me.COMP_SUP1, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
		' 
		' UNIT_LST_TUS_SUP1
		' 
		Me.UNIT_LST_TUS_SUP1.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_TUS_SUP1.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_TUS_SUP1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_TUS_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.UNIT_LST_TUS_SUP1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_TUS_SUP1.Location = New System.Drawing.Point(562, 84)
		Me.UNIT_LST_TUS_SUP1.Name = "UNIT_LST_TUS_SUP1"
		Me.UNIT_LST_TUS_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_TUS_SUP1.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_TUS_SUP1.TabIndex = 25
		Me.TT.SetToolTip(Me.UNIT_LST_TUS_SUP1, "Dimensional Units - Select A Unit From The List")
		' 
		' DAT_TEMP_SUP1
		' 
		Me.DAT_TEMP_SUP1.AcceptsReturn = True
		Me.DAT_TEMP_SUP1.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_TEMP_SUP1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_TEMP_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.DAT_TEMP_SUP1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_TEMP_SUP1.Location = New System.Drawing.Point(486, 84)
		Me.DAT_TEMP_SUP1.MaxLength = 0
		Me.DAT_TEMP_SUP1.Multiline = True
		Me.DAT_TEMP_SUP1.Name = "DAT_TEMP_SUP1"
		Me.DAT_TEMP_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_TEMP_SUP1.Size = New System.Drawing.Size(73, 22)
		Me.DAT_TEMP_SUP1.TabIndex = 24
		Me.TT.SetToolTip(Me.DAT_TEMP_SUP1, "Type A Value")
		' 
		' DAT_ELEV_SUP1
		' 
		Me.DAT_ELEV_SUP1.AcceptsReturn = True
		Me.DAT_ELEV_SUP1.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_ELEV_SUP1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_ELEV_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.DAT_ELEV_SUP1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_ELEV_SUP1.Location = New System.Drawing.Point(140, 212)
		Me.DAT_ELEV_SUP1.MaxLength = 0
		Me.DAT_ELEV_SUP1.Multiline = True
		Me.DAT_ELEV_SUP1.Name = "DAT_ELEV_SUP1"
		Me.DAT_ELEV_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_ELEV_SUP1.Size = New System.Drawing.Size(73, 22)
		Me.DAT_ELEV_SUP1.TabIndex = 14
		Me.TT.SetToolTip(Me.DAT_ELEV_SUP1, "Type A Value")
		' 
		' UNIT_LST_ZUS_SUP1
		' 
		Me.UNIT_LST_ZUS_SUP1.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_ZUS_SUP1.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_ZUS_SUP1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_ZUS_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.UNIT_LST_ZUS_SUP1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_ZUS_SUP1.Location = New System.Drawing.Point(216, 212)
		Me.UNIT_LST_ZUS_SUP1.Name = "UNIT_LST_ZUS_SUP1"
		Me.UNIT_LST_ZUS_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_ZUS_SUP1.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_ZUS_SUP1.TabIndex = 15
		Me.TT.SetToolTip(Me.UNIT_LST_ZUS_SUP1, "Dimensional Units - Select A Unit From The List")
		' 
		' DAT_MAXP_SUP1
		' 
		Me.DAT_MAXP_SUP1.AcceptsReturn = True
		Me.DAT_MAXP_SUP1.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_MAXP_SUP1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_MAXP_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.DAT_MAXP_SUP1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_MAXP_SUP1.Location = New System.Drawing.Point(486, 60)
		Me.DAT_MAXP_SUP1.MaxLength = 0
		Me.DAT_MAXP_SUP1.Multiline = True
		Me.DAT_MAXP_SUP1.Name = "DAT_MAXP_SUP1"
		Me.DAT_MAXP_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_MAXP_SUP1.Size = New System.Drawing.Size(73, 22)
		Me.DAT_MAXP_SUP1.TabIndex = 21
		Me.TT.SetToolTip(Me.DAT_MAXP_SUP1, "Type A Value")
		' 
		' UNIT_LST_PUS_SUP1
		' 
		Me.UNIT_LST_PUS_SUP1.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_PUS_SUP1.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_PUS_SUP1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_PUS_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.UNIT_LST_PUS_SUP1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_PUS_SUP1.Location = New System.Drawing.Point(562, 36)
		Me.UNIT_LST_PUS_SUP1.Name = "UNIT_LST_PUS_SUP1"
		Me.UNIT_LST_PUS_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_PUS_SUP1.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_PUS_SUP1.Sorted = True
		Me.UNIT_LST_PUS_SUP1.TabIndex = 19
		Me.TT.SetToolTip(Me.UNIT_LST_PUS_SUP1, "Dimensional Units - Select A Unit From The List")
		' 
		' DAT_OUTP_SUP1
		' 
		Me.DAT_OUTP_SUP1.AcceptsReturn = True
		Me.DAT_OUTP_SUP1.BackColor = System.Drawing.Color.Yellow
		Me.DAT_OUTP_SUP1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_OUTP_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.DAT_OUTP_SUP1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_OUTP_SUP1.Location = New System.Drawing.Point(480, 164)
		Me.DAT_OUTP_SUP1.MaxLength = 0
		Me.DAT_OUTP_SUP1.Multiline = True
		Me.DAT_OUTP_SUP1.Name = "DAT_OUTP_SUP1"
		Me.DAT_OUTP_SUP1.ReadOnly = True
		Me.DAT_OUTP_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_OUTP_SUP1.Size = New System.Drawing.Size(165, 22)
		Me.DAT_OUTP_SUP1.TabIndex = 30
		Me.DAT_OUTP_SUP1.TabStop = False
		Me.TT.SetToolTip(Me.DAT_OUTP_SUP1, "Calculated Value")
		' 
		' DAT_LST_EQN_SUP1
		' 
		Me.DAT_LST_EQN_SUP1.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_LST_EQN_SUP1.Cursor = System.Windows.Forms.Cursors.Default
		Me.DAT_LST_EQN_SUP1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.DAT_LST_EQN_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.DAT_LST_EQN_SUP1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_LST_EQN_SUP1.Location = New System.Drawing.Point(140, 188)
		Me.DAT_LST_EQN_SUP1.Name = "DAT_LST_EQN_SUP1"
		Me.DAT_LST_EQN_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_LST_EQN_SUP1.Size = New System.Drawing.Size(165, 22)
		Me.DAT_LST_EQN_SUP1.TabIndex = 12
		Me.TT.SetToolTip(Me.DAT_LST_EQN_SUP1, "Select An Item From The List")
		' 
		' DAT_MINP_SUP1
		' 
		Me.DAT_MINP_SUP1.AcceptsReturn = True
		Me.DAT_MINP_SUP1.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_MINP_SUP1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_MINP_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.DAT_MINP_SUP1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_MINP_SUP1.Location = New System.Drawing.Point(486, 36)
		Me.DAT_MINP_SUP1.MaxLength = 0
		Me.DAT_MINP_SUP1.Multiline = True
		Me.DAT_MINP_SUP1.Name = "DAT_MINP_SUP1"
		Me.DAT_MINP_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_MINP_SUP1.Size = New System.Drawing.Size(73, 22)
		Me.DAT_MINP_SUP1.TabIndex = 18
		Me.TT.SetToolTip(Me.DAT_MINP_SUP1, "Type A Value")
		' 
		' LBL_INP_SUP1
		' 
		Me.LBL_INP_SUP1.AutoSize = True
		Me.LBL_INP_SUP1.BackColor = System.Drawing.Color.Transparent
		Me.LBL_INP_SUP1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_INP_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.LBL_INP_SUP1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_INP_SUP1.Location = New System.Drawing.Point(356, 144)
		Me.LBL_INP_SUP1.Name = "LBL_INP_SUP1"
		Me.LBL_INP_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_INP_SUP1.Size = New System.Drawing.Size(76, 14)
		Me.LBL_INP_SUP1.TabIndex = 27
		Me.LBL_INP_SUP1.Text = "Inlet Pressure:"
		' 
		' LBL_MAXVEL_SUP1
		' 
		Me.LBL_MAXVEL_SUP1.AutoSize = True
		Me.LBL_MAXVEL_SUP1.BackColor = System.Drawing.Color.Transparent
		Me.LBL_MAXVEL_SUP1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_MAXVEL_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.LBL_MAXVEL_SUP1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_MAXVEL_SUP1.Location = New System.Drawing.Point(356, 216)
		Me.LBL_MAXVEL_SUP1.Name = "LBL_MAXVEL_SUP1"
		Me.LBL_MAXVEL_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_MAXVEL_SUP1.Size = New System.Drawing.Size(95, 14)
		Me.LBL_MAXVEL_SUP1.TabIndex = 33
		Me.LBL_MAXVEL_SUP1.Text = "Maximum Velocity:"
		' 
		' LBL_Q_SUP1
		' 
		Me.LBL_Q_SUP1.AutoSize = True
		Me.LBL_Q_SUP1.BackColor = System.Drawing.Color.Transparent
		Me.LBL_Q_SUP1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_Q_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.LBL_Q_SUP1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_Q_SUP1.Location = New System.Drawing.Point(356, 192)
		Me.LBL_Q_SUP1.Name = "LBL_Q_SUP1"
		Me.LBL_Q_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_Q_SUP1.Size = New System.Drawing.Size(59, 14)
		Me.LBL_Q_SUP1.TabIndex = 31
		Me.LBL_Q_SUP1.Text = "Flow Rate:"
		' 
		' LBL_EFF_SUP1
		' 
		Me.LBL_EFF_SUP1.AutoSize = True
		Me.LBL_EFF_SUP1.BackColor = System.Drawing.Color.Transparent
		Me.LBL_EFF_SUP1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_EFF_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.LBL_EFF_SUP1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_EFF_SUP1.Location = New System.Drawing.Point(24, 168)
		Me.LBL_EFF_SUP1.Name = "LBL_EFF_SUP1"
		Me.LBL_EFF_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_EFF_SUP1.Size = New System.Drawing.Size(81, 14)
		Me.LBL_EFF_SUP1.TabIndex = 8
		Me.LBL_EFF_SUP1.Text = "Pipe Efficiency:"
		' 
		' LBL_COMP_SUP1
		' 
		Me.LBL_COMP_SUP1.AutoSize = True
		Me.LBL_COMP_SUP1.BackColor = System.Drawing.Color.Transparent
		Me.LBL_COMP_SUP1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_COMP_SUP1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, (CByte(0)))
		Me.LBL_COMP_SUP1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_COMP_SUP1.Location = New System.Drawing.Point(16, 16)
		Me.LBL_COMP_SUP1.Name = "LBL_COMP_SUP1"
		Me.LBL_COMP_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_COMP_SUP1.Size = New System.Drawing.Size(76, 14)
		Me.LBL_COMP_SUP1.TabIndex = 1
		Me.LBL_COMP_SUP1.Text = "Components..."
		' 
		' LBL_OUTP_SUP1
		' 
		Me.LBL_OUTP_SUP1.AutoSize = True
	End Sub
#End Region
End Class
