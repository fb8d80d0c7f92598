Partial Class CalcMonitor
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.LBL_CONFIG.Location = New System.Drawing.Point(16, 24)
        Me.LBL_CONFIG.Name = "LBL_CONFIG"
        Me.LBL_CONFIG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CONFIG.Size = New System.Drawing.Size(124, 14)
        Me.LBL_CONFIG.TabIndex = 1
        Me.LBL_CONFIG.Text = "Operating Configuration:"
        '
        'LBL_STYLE
        '
        Me.LBL_STYLE.AutoSize = True
        Me.LBL_STYLE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_STYLE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_STYLE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_STYLE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_STYLE.Location = New System.Drawing.Point(16, 48)
        Me.LBL_STYLE.Name = "LBL_STYLE"
        Me.LBL_STYLE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_STYLE.Size = New System.Drawing.Size(86, 14)
        Me.LBL_STYLE.TabIndex = 3
        Me.LBL_STYLE.Text = "Operating Mode:"
        '
        'LBL_BY
        '
        Me.LBL_BY.AutoSize = True
        Me.LBL_BY.BackColor = System.Drawing.Color.Transparent
        Me.LBL_BY.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_BY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_BY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_BY.Location = New System.Drawing.Point(288, 232)
        Me.LBL_BY.Name = "LBL_BY"
        Me.LBL_BY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_BY.Size = New System.Drawing.Size(75, 14)
        Me.LBL_BY.TabIndex = 20
        Me.LBL_BY.Text = "Reviewed By:"
        '
        'LBL_DATE
        '
        Me.LBL_DATE.AutoSize = True
        Me.LBL_DATE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DATE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DATE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DATE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DATE.Location = New System.Drawing.Point(16, 232)
        Me.LBL_DATE.Name = "LBL_DATE"
        Me.LBL_DATE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DATE.Size = New System.Drawing.Size(72, 14)
        Me.LBL_DATE.TabIndex = 15
        Me.LBL_DATE.Text = "Review Date:"
        '
        'LBL_LOC
        '
        Me.LBL_LOC.AutoSize = True
        Me.LBL_LOC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_LOC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LOC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_LOC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_LOC.Location = New System.Drawing.Point(16, 188)
        Me.LBL_LOC.Name = "LBL_LOC"
        Me.LBL_LOC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LOC.Size = New System.Drawing.Size(51, 14)
        Me.LBL_LOC.TabIndex = 13
        Me.LBL_LOC.Text = "Location:"
        '
        'LBL_STA_DESC
        '
        Me.LBL_STA_DESC.AutoSize = True
        Me.LBL_STA_DESC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_STA_DESC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_STA_DESC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_STA_DESC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_STA_DESC.Location = New System.Drawing.Point(16, 116)
        Me.LBL_STA_DESC.Name = "LBL_STA_DESC"
        Me.LBL_STA_DESC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_STA_DESC.Size = New System.Drawing.Size(100, 14)
        Me.LBL_STA_DESC.TabIndex = 7
        Me.LBL_STA_DESC.Text = "Station Description:"
        '
        'LBL_LEGAL
        '
        Me.LBL_LEGAL.AutoSize = True
        Me.LBL_LEGAL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_LEGAL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LEGAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_LEGAL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_LEGAL.Location = New System.Drawing.Point(16, 164)
        Me.LBL_LEGAL.Name = "LBL_LEGAL"
        Me.LBL_LEGAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LEGAL.Size = New System.Drawing.Size(93, 14)
        Me.LBL_LEGAL.TabIndex = 11
        Me.LBL_LEGAL.Text = "Legal Description:"
        '
        'LBL_DIST_ID
        '
        Me.LBL_DIST_ID.AutoSize = True
        Me.LBL_DIST_ID.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DIST_ID.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DIST_ID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DIST_ID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DIST_ID.Location = New System.Drawing.Point(16, 140)
        Me.LBL_DIST_ID.Name = "LBL_DIST_ID"
        Me.LBL_DIST_ID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DIST_ID.Size = New System.Drawing.Size(106, 14)
        Me.LBL_DIST_ID.TabIndex = 9
        Me.LBL_DIST_ID.Text = "District Identification:"
        '
        'LBL_STA_ID
        '
        Me.LBL_STA_ID.AutoSize = True
        Me.LBL_STA_ID.BackColor = System.Drawing.Color.Transparent
        Me.LBL_STA_ID.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_STA_ID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_STA_ID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_STA_ID.Location = New System.Drawing.Point(16, 92)
        Me.LBL_STA_ID.Name = "LBL_STA_ID"
        Me.LBL_STA_ID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_STA_ID.Size = New System.Drawing.Size(106, 14)
        Me.LBL_STA_ID.TabIndex = 5
        Me.LBL_STA_ID.Text = "Station Identification:"
        '
        'LBL_NEXT
        '
        Me.LBL_NEXT.AutoSize = True
        Me.LBL_NEXT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_NEXT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_NEXT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_NEXT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_NEXT.Location = New System.Drawing.Point(288, 256)
        Me.LBL_NEXT.Name = "LBL_NEXT"
        Me.LBL_NEXT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_NEXT.Size = New System.Drawing.Size(72, 14)
        Me.LBL_NEXT.TabIndex = 22
        Me.LBL_NEXT.Text = "Next Review:"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._Line1_19, Me._Line1_0})
        Me.ShapeContainer2.Size = New System.Drawing.Size(732, 343)
        Me.ShapeContainer2.TabIndex = 0
        Me.ShapeContainer2.TabStop = False
        '
        '_Line1_19
        '
        Me._Line1_19.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line1_19.Enabled = False
        Me._Line1_19.Name = "_Line1_19"
        Me._Line1_19.X1 = 12
        Me._Line1_19.X2 = 712
        Me._Line1_19.Y1 = 63
        Me._Line1_19.Y2 = 63
        '
        '_Line1_0
        '
        Me._Line1_0.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line1_0.Enabled = False
        Me._Line1_0.Name = "_Line1_0"
        Me._Line1_0.X1 = 12
        Me._Line1_0.X2 = 712
        Me._Line1_0.Y1 = 203
        Me._Line1_0.Y2 = 203
        '
        'TB_SUPPLY
        '
        Me.TB_SUPPLY.Controls.Add(Me.FRM_SUPPLY)
        Me.TB_SUPPLY.Location = New System.Drawing.Point(4, 22)
        Me.TB_SUPPLY.Name = "TB_SUPPLY"
        Me.TB_SUPPLY.Size = New System.Drawing.Size(747, 367)
        Me.TB_SUPPLY.TabIndex = 1
        Me.TB_SUPPLY.Text = "Supply Piping"
        '
        'FRM_SUPPLY
        '
        Me.FRM_SUPPLY.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_SUPPLY.Controls.Add(Me.CMD_BACK2)
        Me.FRM_SUPPLY.Controls.Add(Me.CMD_NEXT2)
        Me.FRM_SUPPLY.Controls.Add(Me.DAT_POUT_S)
        Me.FRM_SUPPLY.Controls.Add(Me.UNIT_LST_PUS1)
        Me.FRM_SUPPLY.Controls.Add(Me.DAT_PIN_S)
        Me.FRM_SUPPLY.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_SUPPLY.Controls.Add(Me.DAT_Z)
        Me.FRM_SUPPLY.Controls.Add(Me.DAT_LST_EQ_S)
        Me.FRM_SUPPLY.Controls.Add(Me.DAT_T_S)
        Me.FRM_SUPPLY.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_SUPPLY.Controls.Add(Me.COMP_SUPPLY)
        Me.FRM_SUPPLY.Controls.Add(Me.CMD_ADD_S)
        Me.FRM_SUPPLY.Controls.Add(Me.CMD_DEL_S)
        Me.FRM_SUPPLY.Controls.Add(Me.CMD_INS_S)
        Me.FRM_SUPPLY.Controls.Add(Me.CMD_CLR_S)
        Me.FRM_SUPPLY.Controls.Add(Me.DAT_EFF_S)
        Me.FRM_SUPPLY.Controls.Add(Me.UNIT_LST_EUS)
        Me.FRM_SUPPLY.Controls.Add(Me.DAT_Q_S)
        Me.FRM_SUPPLY.Controls.Add(Me.DAT_VEL_S)
        Me.FRM_SUPPLY.Controls.Add(Me.UNIT_LST_VELUS)
        Me.FRM_SUPPLY.Controls.Add(Me.DAT_TF_S)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_CALC_S)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_PIN_S)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_Z)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_EQ_S)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_T_S)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_COND_S)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_POUT_S)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_COMP_S)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_EFF_S)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_Q_S)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_VEL_S)
        Me.FRM_SUPPLY.Controls.Add(Me.LBL_TF_S)
        Me.FRM_SUPPLY.Controls.Add(Me.ShapeContainer3)
        Me.FRM_SUPPLY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_SUPPLY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_SUPPLY.Location = New System.Drawing.Point(8, 4)
        Me.FRM_SUPPLY.Name = "FRM_SUPPLY"
        Me.FRM_SUPPLY.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_SUPPLY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_SUPPLY.Size = New System.Drawing.Size(733, 356)
        Me.FRM_SUPPLY.TabIndex = 0
        Me.FRM_SUPPLY.TabStop = False
        '
        'CMD_BACK2
        '
        Me.CMD_BACK2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK2.Location = New System.Drawing.Point(16, 320)
        Me.CMD_BACK2.Name = "CMD_BACK2"
        Me.CMD_BACK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK2.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK2.TabIndex = 32
        Me.CMD_BACK2.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK2, "Click To Display The Previous Data Tab")
        Me.CMD_BACK2.UseVisualStyleBackColor = False
        '
        'CMD_NEXT2
        '
        Me.CMD_NEXT2.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT2.Location = New System.Drawing.Point(652, 320)
        Me.CMD_NEXT2.Name = "CMD_NEXT2"
        Me.CMD_NEXT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT2.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT2.TabIndex = 33
        Me.CMD_NEXT2.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT2, "Click To Display The Next Data Tab")
        Me.CMD_NEXT2.UseVisualStyleBackColor = False
        '
        'DAT_POUT_S
        '
        Me.DAT_POUT_S.AcceptsReturn = True
        Me.DAT_POUT_S.BackColor = System.Drawing.Color.Yellow
        Me.DAT_POUT_S.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_POUT_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_POUT_S.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_POUT_S.Location = New System.Drawing.Point(164, 232)
        Me.DAT_POUT_S.MaxLength = 0
        Me.DAT_POUT_S.Multiline = True
        Me.DAT_POUT_S.Name = "DAT_POUT_S"
        Me.DAT_POUT_S.ReadOnly = True
        Me.DAT_POUT_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_POUT_S.Size = New System.Drawing.Size(169, 22)
        Me.DAT_POUT_S.TabIndex = 24
        Me.DAT_POUT_S.TabStop = False
        Me.TT.SetToolTip(Me.DAT_POUT_S, "Calculated Value")
        '
        'UNIT_LST_PUS1
        '
        Me.UNIT_LST_PUS1.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS1.Location = New System.Drawing.Point(620, 120)
        Me.UNIT_LST_PUS1.Name = "UNIT_LST_PUS1"
        Me.UNIT_LST_PUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS1.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS1.Sorted = True
        Me.UNIT_LST_PUS1.TabIndex = 15
        Me.TT.SetToolTip(Me.UNIT_LST_PUS1, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_PIN_S
        '
        Me.DAT_PIN_S.AcceptsReturn = True
        Me.DAT_PIN_S.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PIN_S.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PIN_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PIN_S.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PIN_S.Location = New System.Drawing.Point(540, 120)
        Me.DAT_PIN_S.MaxLength = 0
        Me.DAT_PIN_S.Multiline = True
        Me.DAT_PIN_S.Name = "DAT_PIN_S"
        Me.DAT_PIN_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PIN_S.Size = New System.Drawing.Size(77, 22)
        Me.DAT_PIN_S.TabIndex = 14
        Me.TT.SetToolTip(Me.DAT_PIN_S, "Type A Value")
        '
        'UNIT_LST_ZUS
        '
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(620, 144)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_ZUS.TabIndex = 18
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_Z
        '
        Me.DAT_Z.AcceptsReturn = True
        Me.DAT_Z.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z.Location = New System.Drawing.Point(540, 144)
        Me.DAT_Z.MaxLength = 0
        Me.DAT_Z.Multiline = True
        Me.DAT_Z.Name = "DAT_Z"
        Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z.Size = New System.Drawing.Size(77, 22)
        Me.DAT_Z.TabIndex = 17
        Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
        '
        'DAT_LST_EQ_S
        '
        Me.DAT_LST_EQ_S.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_EQ_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_EQ_S.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DAT_LST_EQ_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_EQ_S.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_EQ_S.Location = New System.Drawing.Point(540, 60)
        Me.DAT_LST_EQ_S.Name = "DAT_LST_EQ_S"
        Me.DAT_LST_EQ_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_EQ_S.Size = New System.Drawing.Size(169, 22)
        Me.DAT_LST_EQ_S.TabIndex = 11
        Me.TT.SetToolTip(Me.DAT_LST_EQ_S, "Select An Item From The List")
        '
        'DAT_T_S
        '
        Me.DAT_T_S.AcceptsReturn = True
        Me.DAT_T_S.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_T_S.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T_S.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T_S.Location = New System.Drawing.Point(540, 168)
        Me.DAT_T_S.MaxLength = 0
        Me.DAT_T_S.Multiline = True
        Me.DAT_T_S.Name = "DAT_T_S"
        Me.DAT_T_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T_S.Size = New System.Drawing.Size(77, 22)
        Me.DAT_T_S.TabIndex = 20
        Me.TT.SetToolTip(Me.DAT_T_S, "Type A Value")
        '
        'UNIT_LST_TUS
        '
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(620, 168)
        Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
        Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_TUS.TabIndex = 21
        Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
        '
        'COMP_SUPPLY
        '
        Me.COMP_SUPPLY.BackColor = System.Drawing.SystemColors.Window
        Me.COMP_SUPPLY.Cursor = System.Windows.Forms.Cursors.Default
        Me.COMP_SUPPLY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMP_SUPPLY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.COMP_SUPPLY.ItemHeight = 14
        Me.COMP_SUPPLY.Location = New System.Drawing.Point(24, 36)
        Me.COMP_SUPPLY.Name = "COMP_SUPPLY"
        Me.COMP_SUPPLY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.COMP_SUPPLY.Size = New System.Drawing.Size(309, 74)
        Me.COMP_SUPPLY.TabIndex = 2
        Me.TT.SetToolTip(Me.COMP_SUPPLY, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        '
        'CMD_ADD_S
        '
        Me.CMD_ADD_S.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_ADD_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ADD_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ADD_S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ADD_S.Location = New System.Drawing.Point(24, 119)
        Me.CMD_ADD_S.Name = "CMD_ADD_S"
        Me.CMD_ADD_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ADD_S.Size = New System.Drawing.Size(153, 25)
        Me.CMD_ADD_S.TabIndex = 3
        Me.CMD_ADD_S.Text = "Add"
        Me.TT.SetToolTip(Me.CMD_ADD_S, "Click To Add An Item To The List")
        Me.CMD_ADD_S.UseVisualStyleBackColor = False
        '
        'CMD_DEL_S
        '
        Me.CMD_DEL_S.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_DEL_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_DEL_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_DEL_S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_DEL_S.Location = New System.Drawing.Point(181, 119)
        Me.CMD_DEL_S.Name = "CMD_DEL_S"
        Me.CMD_DEL_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_DEL_S.Size = New System.Drawing.Size(153, 25)
        Me.CMD_DEL_S.TabIndex = 4
        Me.CMD_DEL_S.Text = "Delete"
        Me.TT.SetToolTip(Me.CMD_DEL_S, "Click To Delete The Selected Item From The List")
        Me.CMD_DEL_S.UseVisualStyleBackColor = False
        '
        'CMD_INS_S
        '
        Me.CMD_INS_S.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INS_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INS_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INS_S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INS_S.Location = New System.Drawing.Point(24, 144)
        Me.CMD_INS_S.Name = "CMD_INS_S"
        Me.CMD_INS_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INS_S.Size = New System.Drawing.Size(153, 25)
        Me.CMD_INS_S.TabIndex = 5
        Me.CMD_INS_S.Text = "Insert"
        Me.TT.SetToolTip(Me.CMD_INS_S, "Click To Insert An Item To The List")
        Me.CMD_INS_S.UseVisualStyleBackColor = False
        '
        'CMD_CLR_S
        '
        Me.CMD_CLR_S.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLR_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLR_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLR_S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLR_S.Location = New System.Drawing.Point(181, 144)
        Me.CMD_CLR_S.Name = "CMD_CLR_S"
        Me.CMD_CLR_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLR_S.Size = New System.Drawing.Size(153, 25)
        Me.CMD_CLR_S.TabIndex = 6
        Me.CMD_CLR_S.Text = "Clear"
        Me.TT.SetToolTip(Me.CMD_CLR_S, "Click To Clear the List")
        Me.CMD_CLR_S.UseVisualStyleBackColor = False
        '
        'DAT_EFF_S
        '
        Me.DAT_EFF_S.AcceptsReturn = True
        Me.DAT_EFF_S.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_EFF_S.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_EFF_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_EFF_S.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_EFF_S.Location = New System.Drawing.Point(540, 36)
        Me.DAT_EFF_S.MaxLength = 0
        Me.DAT_EFF_S.Multiline = True
        Me.DAT_EFF_S.Name = "DAT_EFF_S"
        Me.DAT_EFF_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_EFF_S.Size = New System.Drawing.Size(77, 22)
        Me.DAT_EFF_S.TabIndex = 8
        Me.TT.SetToolTip(Me.DAT_EFF_S, "Type A Value")
        '
        'UNIT_LST_EUS
        '
        Me.UNIT_LST_EUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_EUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_EUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_EUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_EUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_EUS.Location = New System.Drawing.Point(620, 36)
        Me.UNIT_LST_EUS.Name = "UNIT_LST_EUS"
        Me.UNIT_LST_EUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_EUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_EUS.TabIndex = 9
        Me.TT.SetToolTip(Me.UNIT_LST_EUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_Q_S
        '
        Me.DAT_Q_S.AcceptsReturn = True
        Me.DAT_Q_S.BackColor = System.Drawing.Color.Yellow
        Me.DAT_Q_S.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q_S.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q_S.Location = New System.Drawing.Point(164, 280)
        Me.DAT_Q_S.MaxLength = 0
        Me.DAT_Q_S.Multiline = True
        Me.DAT_Q_S.Name = "DAT_Q_S"
        Me.DAT_Q_S.ReadOnly = True
        Me.DAT_Q_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q_S.Size = New System.Drawing.Size(169, 22)
        Me.DAT_Q_S.TabIndex = 28
        Me.DAT_Q_S.TabStop = False
        Me.TT.SetToolTip(Me.DAT_Q_S, "Calculated Value")
        '
        'DAT_VEL_S
        '
        Me.DAT_VEL_S.AcceptsReturn = True
        Me.DAT_VEL_S.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VEL_S.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VEL_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VEL_S.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VEL_S.Location = New System.Drawing.Point(540, 232)
        Me.DAT_VEL_S.MaxLength = 0
        Me.DAT_VEL_S.Multiline = True
        Me.DAT_VEL_S.Name = "DAT_VEL_S"
        Me.DAT_VEL_S.ReadOnly = True
        Me.DAT_VEL_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VEL_S.Size = New System.Drawing.Size(77, 22)
        Me.DAT_VEL_S.TabIndex = 30
        Me.DAT_VEL_S.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VEL_S, "Calculated Value")
        '
        'UNIT_LST_VELUS
        '
        Me.UNIT_LST_VELUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VELUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VELUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VELUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VELUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VELUS.Location = New System.Drawing.Point(620, 232)
        Me.UNIT_LST_VELUS.Name = "UNIT_LST_VELUS"
        Me.UNIT_LST_VELUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VELUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_VELUS.TabIndex = 31
        Me.TT.SetToolTip(Me.UNIT_LST_VELUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_TF_S
        '
        Me.DAT_TF_S.AcceptsReturn = True
        Me.DAT_TF_S.BackColor = System.Drawing.Color.Yellow
        Me.DAT_TF_S.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TF_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TF_S.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TF_S.Location = New System.Drawing.Point(164, 256)
        Me.DAT_TF_S.MaxLength = 0
        Me.DAT_TF_S.Multiline = True
        Me.DAT_TF_S.Name = "DAT_TF_S"
        Me.DAT_TF_S.ReadOnly = True
        Me.DAT_TF_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TF_S.Size = New System.Drawing.Size(169, 22)
        Me.DAT_TF_S.TabIndex = 26
        Me.DAT_TF_S.TabStop = False
        Me.TT.SetToolTip(Me.DAT_TF_S, "Calculated Value")
        '
        'LBL_CALC_S
        '
        Me.LBL_CALC_S.AutoSize = True
        Me.LBL_CALC_S.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC_S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC_S.Location = New System.Drawing.Point(16, 216)
        Me.LBL_CALC_S.Name = "LBL_CALC_S"
        Me.LBL_CALC_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC_S.Size = New System.Drawing.Size(102, 14)
        Me.LBL_CALC_S.TabIndex = 22
        Me.LBL_CALC_S.Text = "Calculated Values..."
        '
        'LBL_PIN_S
        '
        Me.LBL_PIN_S.AutoSize = True
        Me.LBL_PIN_S.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PIN_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PIN_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PIN_S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PIN_S.Location = New System.Drawing.Point(392, 124)
        Me.LBL_PIN_S.Name = "LBL_PIN_S"
        Me.LBL_PIN_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PIN_S.Size = New System.Drawing.Size(76, 14)
        Me.LBL_PIN_S.TabIndex = 13
        Me.LBL_PIN_S.Text = "Inlet Pressure:"
        '
        'LBL_Z
        '
        Me.LBL_Z.AutoSize = True
        Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z.Location = New System.Drawing.Point(392, 148)
        Me.LBL_Z.Name = "LBL_Z"
        Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
        Me.LBL_Z.TabIndex = 16
        Me.LBL_Z.Text = "Elevation:"
        '
        'LBL_EQ_S
        '
        Me.LBL_EQ_S.AutoSize = True
        Me.LBL_EQ_S.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EQ_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EQ_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EQ_S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EQ_S.Location = New System.Drawing.Point(392, 64)
        Me.LBL_EQ_S.Name = "LBL_EQ_S"
        Me.LBL_EQ_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EQ_S.Size = New System.Drawing.Size(101, 14)
        Me.LBL_EQ_S.TabIndex = 10
        Me.LBL_EQ_S.Text = "Pipe Flow Equation:"
        '
        'LBL_T_S
        '
        Me.LBL_T_S.AutoSize = True
        Me.LBL_T_S.BackColor = System.Drawing.Color.Transparent
        Me.LBL_T_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_T_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_T_S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_T_S.Location = New System.Drawing.Point(392, 172)
        Me.LBL_T_S.Name = "LBL_T_S"
        Me.LBL_T_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_T_S.Size = New System.Drawing.Size(70, 14)
        Me.LBL_T_S.TabIndex = 19
        Me.LBL_T_S.Text = "Temperature:"
        '
        'LBL_COND_S
        '
        Me.LBL_COND_S.AutoSize = True
        Me.LBL_COND_S.BackColor = System.Drawing.Color.Transparent
        Me.LBL_COND_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_COND_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COND_S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_COND_S.Location = New System.Drawing.Point(384, 104)
        Me.LBL_COND_S.Name = "LBL_COND_S"
        Me.LBL_COND_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_COND_S.Size = New System.Drawing.Size(93, 14)
        Me.LBL_COND_S.TabIndex = 12
        Me.LBL_COND_S.Text = "Flow Conditions..."
        '
        'LBL_POUT_S
        '
        Me.LBL_POUT_S.AutoSize = True
        Me.LBL_POUT_S.BackColor = System.Drawing.Color.Transparent
        Me.LBL_POUT_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_POUT_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_POUT_S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_POUT_S.Location = New System.Drawing.Point(24, 236)
        Me.LBL_POUT_S.Name = "LBL_POUT_S"
        Me.LBL_POUT_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_POUT_S.Size = New System.Drawing.Size(85, 14)
        Me.LBL_POUT_S.TabIndex = 23
        Me.LBL_POUT_S.Text = "Outlet Pressure:"
        '
        'LBL_COMP_S
        '
        Me.LBL_COMP_S.AutoSize = True
        Me.LBL_COMP_S.BackColor = System.Drawing.Color.Transparent
        Me.LBL_COMP_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_COMP_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COMP_S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_COMP_S.Location = New System.Drawing.Point(16, 16)
        Me.LBL_COMP_S.Name = "LBL_COMP_S"
        Me.LBL_COMP_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_COMP_S.Size = New System.Drawing.Size(76, 14)
        Me.LBL_COMP_S.TabIndex = 1
        Me.LBL_COMP_S.Text = "Components..."
        '
        'LBL_EFF_S
        '
        Me.LBL_EFF_S.AutoSize = True
        Me.LBL_EFF_S.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EFF_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EFF_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EFF_S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EFF_S.Location = New System.Drawing.Point(392, 40)
        Me.LBL_EFF_S.Name = "LBL_EFF_S"
        Me.LBL_EFF_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EFF_S.Size = New System.Drawing.Size(81, 14)
        Me.LBL_EFF_S.TabIndex = 7
        Me.LBL_EFF_S.Text = "Pipe Efficiency:"
        '
        'LBL_Q_S
        '
        Me.LBL_Q_S.AutoSize = True
        Me.LBL_Q_S.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Q_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Q_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Q_S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Q_S.Location = New System.Drawing.Point(24, 284)
        Me.LBL_Q_S.Name = "LBL_Q_S"
        Me.LBL_Q_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Q_S.Size = New System.Drawing.Size(59, 14)
        Me.LBL_Q_S.TabIndex = 27
        Me.LBL_Q_S.Text = "Flow Rate:"
        '
        'LBL_VEL_S
        '
        Me.LBL_VEL_S.AutoSize = True
        Me.LBL_VEL_S.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VEL_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VEL_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VEL_S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VEL_S.Location = New System.Drawing.Point(392, 236)
        Me.LBL_VEL_S.Name = "LBL_VEL_S"
        Me.LBL_VEL_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VEL_S.Size = New System.Drawing.Size(95, 14)
        Me.LBL_VEL_S.TabIndex = 29
        Me.LBL_VEL_S.Text = "Maximum Velocity:"
        '
        'LBL_TF_S
        '
        Me.LBL_TF_S.AutoSize = True
        Me.LBL_TF_S.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TF_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TF_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TF_S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TF_S.Location = New System.Drawing.Point(24, 260)
        Me.LBL_TF_S.Name = "LBL_TF_S"
        Me.LBL_TF_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TF_S.Size = New System.Drawing.Size(111, 14)
        Me.LBL_TF_S.TabIndex = 25
        Me.LBL_TF_S.Text = "Flowing Temperature:"
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._ln_9, Me._ln_12, Me._ln_17})
        Me.ShapeContainer3.Size = New System.Drawing.Size(733, 343)
        Me.ShapeContainer3.TabIndex = 0
        Me.ShapeContainer3.TabStop = False
        '
        '_ln_9
        '
        Me._ln_9.BorderColor = System.Drawing.SystemColors.WindowText
        Me._ln_9.Enabled = False
        Me._ln_9.Name = "_ln_9"
        Me._ln_9.X1 = 372
        Me._ln_9.X2 = 713
        Me._ln_9.Y1 = 83
        Me._ln_9.Y2 = 83
        '
        '_ln_12
        '
        Me._ln_12.BorderColor = System.Drawing.SystemColors.WindowText
        Me._ln_12.Enabled = False
        Me._ln_12.Name = "_ln_12"
        Me._ln_12.X1 = 362
        Me._ln_12.X2 = 362
        Me._ln_12.Y1 = 3
        Me._ln_12.Y2 = 181
        '
        '_ln_17
        '
        Me._ln_17.BorderColor = System.Drawing.SystemColors.WindowText
        Me._ln_17.Enabled = False
        Me._ln_17.Name = "_ln_17"
        Me._ln_17.X1 = 12
        Me._ln_17.X2 = 713
        Me._ln_17.Y1 = 191
        Me._ln_17.Y2 = 191
        '
        'TB_UPREG
        '
        Me.TB_UPREG.Controls.Add(Me.FRM_UPREG)
        Me.TB_UPREG.Location = New System.Drawing.Point(4, 22)
        Me.TB_UPREG.Name = "TB_UPREG"
        Me.TB_UPREG.Size = New System.Drawing.Size(747, 367)
        Me.TB_UPREG.TabIndex = 2
        Me.TB_UPREG.Text = "Upstream Regulator"
        '
        'FRM_UPREG
        '
        Me.FRM_UPREG.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_UPREG.Controls.Add(Me.LST_MDL)
        Me.FRM_UPREG.Controls.Add(Me.CMD_BACK3)
        Me.FRM_UPREG.Controls.Add(Me.CMD_NEXT3)
        Me.FRM_UPREG.Controls.Add(Me.DAT_CGCALC_UP)
        Me.FRM_UPREG.Controls.Add(Me.DAT_CGRATE_UP)
        Me.FRM_UPREG.Controls.Add(Me.DAT_RATIO_UP)
        Me.FRM_UPREG.Controls.Add(Me.UNIT_LST_PUS2)
        Me.FRM_UPREG.Controls.Add(Me.DAT_PSET_UP)
        Me.FRM_UPREG.Controls.Add(Me.DAT_LST_UPREG)
        Me.FRM_UPREG.Controls.Add(Me.DAT_Q_UP)
        Me.FRM_UPREG.Controls.Add(Me.DAT_PIN_UP)
        Me.FRM_UPREG.Controls.Add(Me.DAT_POUT_UP)
        Me.FRM_UPREG.Controls.Add(Me.CMD_SEL_UP)
        Me.FRM_UPREG.Controls.Add(Me.DAT_PMON_UP)
        Me.FRM_UPREG.Controls.Add(Me.UNIT_LST_PUS4)
        Me.FRM_UPREG.Controls.Add(Me.DAT_MODE_UP)
        Me.FRM_UPREG.Controls.Add(Me.DAT_VEL_UP)
        Me.FRM_UPREG.Controls.Add(Me.DAT_T_UP)
        Me.FRM_UPREG.Controls.Add(Me.DAT_SOUND_UP)
        Me.FRM_UPREG.Controls.Add(Me.CMD_UP_INFO)
        Me.FRM_UPREG.Controls.Add(Me.LBL_MDL)
        Me.FRM_UPREG.Controls.Add(Me.LBL_REQ_UP)
        Me.FRM_UPREG.Controls.Add(Me.LBL_FACTR_UP)
        Me.FRM_UPREG.Controls.Add(Me.LBL_RATE_UP)
        Me.FRM_UPREG.Controls.Add(Me.LBL_PSET_UP)
        Me.FRM_UPREG.Controls.Add(Me.LBL_PIN_UP)
        Me.FRM_UPREG.Controls.Add(Me.LBL_Q_UP)
        Me.FRM_UPREG.Controls.Add(Me.LBL_COND_UP)
        Me.FRM_UPREG.Controls.Add(Me.LBL_DATA_UP)
        Me.FRM_UPREG.Controls.Add(Me.LBL_POUT_UP)
        Me.FRM_UPREG.Controls.Add(Me.LBL_PMON_UP)
        Me.FRM_UPREG.Controls.Add(Me.LBL_MODE_UP)
        Me.FRM_UPREG.Controls.Add(Me.LBL_ST_UP)
        Me.FRM_UPREG.Controls.Add(Me.LBL_CALC_UP)
        Me.FRM_UPREG.Controls.Add(Me.LBL_VEL_UP)
        Me.FRM_UPREG.Controls.Add(Me.LBL_TOUT_UP)
        Me.FRM_UPREG.Controls.Add(Me.LBL_SOUND_UP)
        Me.FRM_UPREG.Controls.Add(Me.ShapeContainer4)
        Me.FRM_UPREG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_UPREG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_UPREG.Location = New System.Drawing.Point(8, 4)
        Me.FRM_UPREG.Name = "FRM_UPREG"
        Me.FRM_UPREG.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_UPREG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_UPREG.Size = New System.Drawing.Size(733, 356)
        Me.FRM_UPREG.TabIndex = 0
        Me.FRM_UPREG.TabStop = False
        '
        'LST_MDL
        '
        Me.LST_MDL.BackColor = System.Drawing.SystemColors.Window
        Me.LST_MDL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_MDL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_MDL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_MDL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_MDL.Location = New System.Drawing.Point(208, 132)
        Me.LST_MDL.Name = "LST_MDL"
        Me.LST_MDL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_MDL.Size = New System.Drawing.Size(129, 22)
        Me.LST_MDL.TabIndex = 13
        Me.TT.SetToolTip(Me.LST_MDL, "Select An Item From The List")
        '
        'CMD_BACK3
        '
        Me.CMD_BACK3.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK3.Location = New System.Drawing.Point(16, 320)
        Me.CMD_BACK3.Name = "CMD_BACK3"
        Me.CMD_BACK3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK3.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK3.TabIndex = 36
        Me.CMD_BACK3.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK3, "Click To Display The Previous Data Tab")
        Me.CMD_BACK3.UseVisualStyleBackColor = False
        '
        'CMD_NEXT3
        '
        Me.CMD_NEXT3.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT3.Location = New System.Drawing.Point(652, 320)
        Me.CMD_NEXT3.Name = "CMD_NEXT3"
        Me.CMD_NEXT3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT3.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT3.TabIndex = 37
        Me.CMD_NEXT3.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT3, "Click To Display The Next Data Tab")
        Me.CMD_NEXT3.UseVisualStyleBackColor = False
        '
        'DAT_CGCALC_UP
        '
        Me.DAT_CGCALC_UP.AcceptsReturn = True
        Me.DAT_CGCALC_UP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CGCALC_UP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CGCALC_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CGCALC_UP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CGCALC_UP.Location = New System.Drawing.Point(164, 84)
        Me.DAT_CGCALC_UP.MaxLength = 0
        Me.DAT_CGCALC_UP.Multiline = True
        Me.DAT_CGCALC_UP.Name = "DAT_CGCALC_UP"
        Me.DAT_CGCALC_UP.ReadOnly = True
        Me.DAT_CGCALC_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CGCALC_UP.Size = New System.Drawing.Size(174, 22)
        Me.DAT_CGCALC_UP.TabIndex = 9
        Me.DAT_CGCALC_UP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CGCALC_UP, "Calculated Value")
        '
        'DAT_CGRATE_UP
        '
        Me.DAT_CGRATE_UP.AcceptsReturn = True
        Me.DAT_CGRATE_UP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CGRATE_UP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CGRATE_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CGRATE_UP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CGRATE_UP.Location = New System.Drawing.Point(164, 60)
        Me.DAT_CGRATE_UP.MaxLength = 0
        Me.DAT_CGRATE_UP.Multiline = True
        Me.DAT_CGRATE_UP.Name = "DAT_CGRATE_UP"
        Me.DAT_CGRATE_UP.ReadOnly = True
        Me.DAT_CGRATE_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CGRATE_UP.Size = New System.Drawing.Size(174, 22)
        Me.DAT_CGRATE_UP.TabIndex = 7
        Me.DAT_CGRATE_UP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CGRATE_UP, "Calculated Value")
        '
        'DAT_RATIO_UP
        '
        Me.DAT_RATIO_UP.AcceptsReturn = True
        Me.DAT_RATIO_UP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_RATIO_UP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_RATIO_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_RATIO_UP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_RATIO_UP.Location = New System.Drawing.Point(164, 108)
        Me.DAT_RATIO_UP.MaxLength = 0
        Me.DAT_RATIO_UP.Multiline = True
        Me.DAT_RATIO_UP.Name = "DAT_RATIO_UP"
        Me.DAT_RATIO_UP.ReadOnly = True
        Me.DAT_RATIO_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_RATIO_UP.Size = New System.Drawing.Size(174, 22)
        Me.DAT_RATIO_UP.TabIndex = 11
        Me.DAT_RATIO_UP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_RATIO_UP, "Calculated Value")
        '
        'UNIT_LST_PUS2
        '
        Me.UNIT_LST_PUS2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS2.Location = New System.Drawing.Point(620, 36)
        Me.UNIT_LST_PUS2.Name = "UNIT_LST_PUS2"
        Me.UNIT_LST_PUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS2.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS2.Sorted = True
        Me.UNIT_LST_PUS2.TabIndex = 17
        Me.TT.SetToolTip(Me.UNIT_LST_PUS2, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_PSET_UP
        '
        Me.DAT_PSET_UP.AcceptsReturn = True
        Me.DAT_PSET_UP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PSET_UP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PSET_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PSET_UP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PSET_UP.Location = New System.Drawing.Point(540, 36)
        Me.DAT_PSET_UP.MaxLength = 0
        Me.DAT_PSET_UP.Multiline = True
        Me.DAT_PSET_UP.Name = "DAT_PSET_UP"
        Me.DAT_PSET_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PSET_UP.Size = New System.Drawing.Size(77, 22)
        Me.DAT_PSET_UP.TabIndex = 16
        Me.TT.SetToolTip(Me.DAT_PSET_UP, "Type A Value")
        '
        'DAT_LST_UPREG
        '
        Me.DAT_LST_UPREG.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_UPREG.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_UPREG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_UPREG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_UPREG.Location = New System.Drawing.Point(164, 36)
        Me.DAT_LST_UPREG.Name = "DAT_LST_UPREG"
        Me.DAT_LST_UPREG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_UPREG.Size = New System.Drawing.Size(174, 22)
        Me.DAT_LST_UPREG.TabIndex = 4
        Me.DAT_LST_UPREG.Text = "DAT_LST"
        Me.TT.SetToolTip(Me.DAT_LST_UPREG, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection S" &
        "creen")
        '
        'DAT_Q_UP
        '
        Me.DAT_Q_UP.AcceptsReturn = True
        Me.DAT_Q_UP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_Q_UP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q_UP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q_UP.Location = New System.Drawing.Point(168, 268)
        Me.DAT_Q_UP.MaxLength = 0
        Me.DAT_Q_UP.Multiline = True
        Me.DAT_Q_UP.Name = "DAT_Q_UP"
        Me.DAT_Q_UP.ReadOnly = True
        Me.DAT_Q_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q_UP.Size = New System.Drawing.Size(169, 22)
        Me.DAT_Q_UP.TabIndex = 29
        Me.DAT_Q_UP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_Q_UP, "Calculated Value")
        '
        'DAT_PIN_UP
        '
        Me.DAT_PIN_UP.AcceptsReturn = True
        Me.DAT_PIN_UP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PIN_UP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PIN_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PIN_UP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PIN_UP.Location = New System.Drawing.Point(168, 196)
        Me.DAT_PIN_UP.MaxLength = 0
        Me.DAT_PIN_UP.Multiline = True
        Me.DAT_PIN_UP.Name = "DAT_PIN_UP"
        Me.DAT_PIN_UP.ReadOnly = True
        Me.DAT_PIN_UP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PIN_UP.Size = New System.Drawing.Size(169, 22)
        Me.DAT_PIN_UP.TabIndex = 23
        Me.DAT_PIN_UP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_PIN_UP, "Calculated Value")
        '
        'DAT_POUT_UP
        '
        Me.DAT_POUT_UP.AcceptsReturn = True
        Me.DAT_POUT_UP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_POUT_UP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_POUT_UP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_POUT_UP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_POUT_UP.Location = New System.Drawing.Point(168, 220)
        Me.DAT_POUT_UP.MaxLength = 0
        Me.DAT_POUT_UP.Multiline = True
        Me.DAT_POUT_UP.Name = "DAT_POUT_UP"
        Me.DAT_POUT_UP.ReadOnly = True

    End Sub
End Class
