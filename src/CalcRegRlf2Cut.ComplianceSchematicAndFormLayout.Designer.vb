Partial Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcRegRlf2Cut))
        Me.LST_CODE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_CODE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_CODE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_CODE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_CODE.Location = New System.Drawing.Point(128, 20)
        Me.LST_CODE.Name = "LST_CODE"
        Me.LST_CODE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_CODE.Size = New System.Drawing.Size(512, 22)
        Me.LST_CODE.TabIndex = 1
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
        Me.LBL_CODE.TabIndex = 0
        Me.LBL_CODE.Text = "Regulatory Code:"
        Me.CMD_BACK_COMP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK_COMP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK_COMP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK_COMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK_COMP.Location = New System.Drawing.Point(16, 190)
        Me.CMD_BACK_COMP.Name = "CMD_BACK_COMP"
        Me.CMD_BACK_COMP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK_COMP.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK_COMP.TabIndex = 45
        Me.CMD_BACK_COMP.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK_COMP, "Click To Display The Previous Data Tab")
        Me.CMD_BACK_COMP.UseVisualStyleBackColor = False
        Me.CMD_NEXT_COMP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT_COMP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT_COMP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT_COMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT_COMP.Location = New System.Drawing.Point(592, 190)
        Me.CMD_NEXT_COMP.Name = "CMD_NEXT_COMP"
        Me.CMD_NEXT_COMP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT_COMP.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT_COMP.TabIndex = 46
        Me.CMD_NEXT_COMP.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT_COMP, "Click To Display The Next Data Tab")
        Me.CMD_NEXT_COMP.UseVisualStyleBackColor = False
        Me.DAT_OUT_MAOP.AcceptsReturn = True
        Me.DAT_OUT_MAOP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_OUT_MAOP.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_OUT_MAOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_OUT_MAOP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_OUT_MAOP.Location = New System.Drawing.Point(568, 164)
        Me.DAT_OUT_MAOP.MaxLength = 0
        Me.DAT_OUT_MAOP.Multiline = True
        Me.DAT_OUT_MAOP.Name = "DAT_OUT_MAOP"
        Me.DAT_OUT_MAOP.ReadOnly = True
        Me.DAT_OUT_MAOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OUT_MAOP.Size = New System.Drawing.Size(73, 22)
        Me.DAT_OUT_MAOP.TabIndex = 44
        Me.DAT_OUT_MAOP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_OUT_MAOP, "Calculated Value")
        Me.DAT_OUT_MAXC.AcceptsReturn = True
        Me.DAT_OUT_MAXC.BackColor = System.Drawing.Color.Yellow
        Me.DAT_OUT_MAXC.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_OUT_MAXC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_OUT_MAXC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_OUT_MAXC.Location = New System.Drawing.Point(440, 164)
        Me.DAT_OUT_MAXC.MaxLength = 0
        Me.DAT_OUT_MAXC.Multiline = True
        Me.DAT_OUT_MAXC.Name = "DAT_OUT_MAXC"
        Me.DAT_OUT_MAXC.ReadOnly = True
        Me.DAT_OUT_MAXC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OUT_MAXC.Size = New System.Drawing.Size(125, 22)
        Me.DAT_OUT_MAXC.TabIndex = 43
        Me.DAT_OUT_MAXC.TabStop = False
        Me.TT.SetToolTip(Me.DAT_OUT_MAXC, "Calculated Value")
        Me.DAT_OUT_MAXA.AcceptsReturn = True
        Me.DAT_OUT_MAXA.BackColor = System.Drawing.Color.Yellow
        Me.DAT_OUT_MAXA.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_OUT_MAXA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_OUT_MAXA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_OUT_MAXA.Location = New System.Drawing.Point(312, 164)
        Me.DAT_OUT_MAXA.MaxLength = 0
        Me.DAT_OUT_MAXA.Multiline = True
        Me.DAT_OUT_MAXA.Name = "DAT_OUT_MAXA"
        Me.DAT_OUT_MAXA.ReadOnly = True
        Me.DAT_OUT_MAXA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OUT_MAXA.Size = New System.Drawing.Size(125, 22)
        Me.DAT_OUT_MAXA.TabIndex = 42
        Me.DAT_OUT_MAXA.TabStop = False
        Me.TT.SetToolTip(Me.DAT_OUT_MAXA, "Calculated Value")
        Me.DAT_OUTLET.AcceptsReturn = True
        Me.DAT_OUTLET.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_OUTLET.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_OUTLET.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_OUTLET.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_OUTLET.Location = New System.Drawing.Point(160, 164)
        Me.DAT_OUTLET.MaxLength = 0
        Me.DAT_OUTLET.Multiline = True
        Me.DAT_OUTLET.Name = "DAT_OUTLET"
        Me.DAT_OUTLET.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OUTLET.Size = New System.Drawing.Size(65, 22)
        Me.DAT_OUTLET.TabIndex = 28
        Me.TT.SetToolTip(Me.DAT_OUTLET, "Type A Value")
        Me.DAT_UP2_MAOP.AcceptsReturn = True
        Me.DAT_UP2_MAOP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_UP2_MAOP.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_UP2_MAOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_UP2_MAOP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_UP2_MAOP.Location = New System.Drawing.Point(568, 116)
        Me.DAT_UP2_MAOP.MaxLength = 0
        Me.DAT_UP2_MAOP.Multiline = True
        Me.DAT_UP2_MAOP.Name = "DAT_UP2_MAOP"
        Me.DAT_UP2_MAOP.ReadOnly = True
        Me.DAT_UP2_MAOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_UP2_MAOP.Size = New System.Drawing.Size(73, 22)
        Me.DAT_UP2_MAOP.TabIndex = 38
        Me.DAT_UP2_MAOP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_UP2_MAOP, "Calculated Value")
        Me.DAT_INT2_MAOP.AcceptsReturn = True
        Me.DAT_INT2_MAOP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_INT2_MAOP.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_INT2_MAOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_INT2_MAOP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_INT2_MAOP.Location = New System.Drawing.Point(568, 140)
        Me.DAT_INT2_MAOP.MaxLength = 0
        Me.DAT_INT2_MAOP.Multiline = True
        Me.DAT_INT2_MAOP.Name = "DAT_INT2_MAOP"
        Me.DAT_INT2_MAOP.ReadOnly = True
        Me.DAT_INT2_MAOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_INT2_MAOP.Size = New System.Drawing.Size(73, 22)
        Me.DAT_INT2_MAOP.TabIndex = 41
        Me.DAT_INT2_MAOP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_INT2_MAOP, "Calculated Value")
        Me.DAT_UP2_MAXC.AcceptsReturn = True
        Me.DAT_UP2_MAXC.BackColor = System.Drawing.Color.Yellow
        Me.DAT_UP2_MAXC.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_UP2_MAXC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_UP2_MAXC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_UP2_MAXC.Location = New System.Drawing.Point(440, 116)
        Me.DAT_UP2_MAXC.MaxLength = 0
        Me.DAT_UP2_MAXC.Multiline = True
        Me.DAT_UP2_MAXC.Name = "DAT_UP2_MAXC"
        Me.DAT_UP2_MAXC.ReadOnly = True
        Me.DAT_UP2_MAXC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_UP2_MAXC.Size = New System.Drawing.Size(125, 22)
        Me.DAT_UP2_MAXC.TabIndex = 37
        Me.DAT_UP2_MAXC.TabStop = False
        Me.TT.SetToolTip(Me.DAT_UP2_MAXC, "Calculated Value")
        Me.DAT_INT2_MAXC.AcceptsReturn = True
        Me.DAT_INT2_MAXC.BackColor = System.Drawing.Color.Yellow
        Me.DAT_INT2_MAXC.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_INT2_MAXC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_INT2_MAXC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_INT2_MAXC.Location = New System.Drawing.Point(440, 140)
        Me.DAT_INT2_MAXC.MaxLength = 0
        Me.DAT_INT2_MAXC.Multiline = True
        Me.DAT_INT2_MAXC.Name = "DAT_INT2_MAXC"
        Me.DAT_INT2_MAXC.ReadOnly = True
        Me.DAT_INT2_MAXC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_INT2_MAXC.Size = New System.Drawing.Size(125, 22)
        Me.DAT_INT2_MAXC.TabIndex = 40
        Me.DAT_INT2_MAXC.TabStop = False
        Me.TT.SetToolTip(Me.DAT_INT2_MAXC, "Calculated Value")
        Me.DAT_UP2_MAXA.AcceptsReturn = True
        Me.DAT_UP2_MAXA.BackColor = System.Drawing.Color.Yellow
        Me.DAT_UP2_MAXA.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_UP2_MAXA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_UP2_MAXA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_UP2_MAXA.Location = New System.Drawing.Point(312, 116)
        Me.DAT_UP2_MAXA.MaxLength = 0
        Me.DAT_UP2_MAXA.Multiline = True
        Me.DAT_UP2_MAXA.Name = "DAT_UP2_MAXA"
        Me.DAT_UP2_MAXA.ReadOnly = True
        Me.DAT_UP2_MAXA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_UP2_MAXA.Size = New System.Drawing.Size(125, 22)
        Me.DAT_UP2_MAXA.TabIndex = 36
        Me.DAT_UP2_MAXA.TabStop = False
        Me.TT.SetToolTip(Me.DAT_UP2_MAXA, "Calculated Value")
        Me.DAT_INT2_MAXA.AcceptsReturn = True
        Me.DAT_INT2_MAXA.BackColor = System.Drawing.Color.Yellow
        Me.DAT_INT2_MAXA.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_INT2_MAXA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_INT2_MAXA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_INT2_MAXA.Location = New System.Drawing.Point(312, 140)
        Me.DAT_INT2_MAXA.MaxLength = 0
        Me.DAT_INT2_MAXA.Multiline = True
        Me.DAT_INT2_MAXA.Name = "DAT_INT2_MAXA"
        Me.DAT_INT2_MAXA.ReadOnly = True
        Me.DAT_INT2_MAXA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_INT2_MAXA.Size = New System.Drawing.Size(125, 22)
        Me.DAT_INT2_MAXA.TabIndex = 39
        Me.DAT_INT2_MAXA.TabStop = False
        Me.TT.SetToolTip(Me.DAT_INT2_MAXA, "Calculated Value")
        Me.DAT_INT2.AcceptsReturn = True
        Me.DAT_INT2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_INT2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_INT2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_INT2.Location = New System.Drawing.Point(160, 140)
        Me.DAT_INT2.MaxLength = 0
        Me.DAT_INT2.Multiline = True
        Me.DAT_INT2.Name = "DAT_INT2"
        Me.DAT_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_INT2.Size = New System.Drawing.Size(65, 22)
        Me.DAT_INT2.TabIndex = 25
        Me.TT.SetToolTip(Me.DAT_INT2, "Type A Value")
        Me.DAT_UP_SUP2.AcceptsReturn = True
        Me.DAT_UP_SUP2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_UP_SUP2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_UP_SUP2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_UP_SUP2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_UP_SUP2.Location = New System.Drawing.Point(160, 116)
        Me.DAT_UP_SUP2.MaxLength = 0
        Me.DAT_UP_SUP2.Multiline = True
        Me.DAT_UP_SUP2.Name = "DAT_UP_SUP2"
        Me.DAT_UP_SUP2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_UP_SUP2.Size = New System.Drawing.Size(65, 22)
        Me.DAT_UP_SUP2.TabIndex = 22
        Me.TT.SetToolTip(Me.DAT_UP_SUP2, "Type A Value")
        Me.DAT_UP1_MAOP.AcceptsReturn = True
        Me.DAT_UP1_MAOP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_UP1_MAOP.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_UP1_MAOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_UP1_MAOP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_UP1_MAOP.Location = New System.Drawing.Point(568, 68)
        Me.DAT_UP1_MAOP.MaxLength = 0
        Me.DAT_UP1_MAOP.Multiline = True
        Me.DAT_UP1_MAOP.Name = "DAT_UP1_MAOP"
        Me.DAT_UP1_MAOP.ReadOnly = True
        Me.DAT_UP1_MAOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_UP1_MAOP.Size = New System.Drawing.Size(73, 22)
        Me.DAT_UP1_MAOP.TabIndex = 32
        Me.DAT_UP1_MAOP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_UP1_MAOP, "Calculated Value")
        Me.DAT_INT1_MAOP.AcceptsReturn = True
        Me.DAT_INT1_MAOP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_INT1_MAOP.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_INT1_MAOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_INT1_MAOP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_INT1_MAOP.Location = New System.Drawing.Point(568, 92)
        Me.DAT_INT1_MAOP.MaxLength = 0
        Me.DAT_INT1_MAOP.Multiline = True
        Me.DAT_INT1_MAOP.Name = "DAT_INT1_MAOP"
        Me.DAT_INT1_MAOP.ReadOnly = True
        Me.DAT_INT1_MAOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_INT1_MAOP.Size = New System.Drawing.Size(73, 22)
        Me.DAT_INT1_MAOP.TabIndex = 35
        Me.DAT_INT1_MAOP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_INT1_MAOP, "Calculated Value")
        Me.DAT_UP1_MAXC.AcceptsReturn = True
        Me.DAT_UP1_MAXC.BackColor = System.Drawing.Color.Yellow
        Me.DAT_UP1_MAXC.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_UP1_MAXC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_UP1_MAXC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_UP1_MAXC.Location = New System.Drawing.Point(440, 68)
        Me.DAT_UP1_MAXC.MaxLength = 0
        Me.DAT_UP1_MAXC.Multiline = True
        Me.DAT_UP1_MAXC.Name = "DAT_UP1_MAXC"
        Me.DAT_UP1_MAXC.ReadOnly = True
        Me.DAT_UP1_MAXC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_UP1_MAXC.Size = New System.Drawing.Size(125, 22)
        Me.DAT_UP1_MAXC.TabIndex = 31
        Me.DAT_UP1_MAXC.TabStop = False
        Me.TT.SetToolTip(Me.DAT_UP1_MAXC, "Calculated Value")
        Me.DAT_INT1_MAXC.AcceptsReturn = True
        Me.DAT_INT1_MAXC.BackColor = System.Drawing.Color.Yellow
        Me.DAT_INT1_MAXC.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_INT1_MAXC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_INT1_MAXC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_INT1_MAXC.Location = New System.Drawing.Point(440, 92)
        Me.DAT_INT1_MAXC.MaxLength = 0
        Me.DAT_INT1_MAXC.Multiline = True
        Me.DAT_INT1_MAXC.Name = "DAT_INT1_MAXC"
        Me.DAT_INT1_MAXC.ReadOnly = True
        Me.DAT_INT1_MAXC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_INT1_MAXC.Size = New System.Drawing.Size(125, 22)
        Me.DAT_INT1_MAXC.TabIndex = 34
        Me.DAT_INT1_MAXC.TabStop = False
        Me.TT.SetToolTip(Me.DAT_INT1_MAXC, "Calculated Value")
        Me.DAT_UP1_MAXA.AcceptsReturn = True
        Me.DAT_UP1_MAXA.BackColor = System.Drawing.Color.Yellow
        Me.DAT_UP1_MAXA.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_UP1_MAXA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_UP1_MAXA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_UP1_MAXA.Location = New System.Drawing.Point(312, 68)
        Me.DAT_UP1_MAXA.MaxLength = 0
        Me.DAT_UP1_MAXA.Multiline = True
        Me.DAT_UP1_MAXA.Name = "DAT_UP1_MAXA"
        Me.DAT_UP1_MAXA.ReadOnly = True
        Me.DAT_UP1_MAXA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_UP1_MAXA.Size = New System.Drawing.Size(125, 22)
        Me.DAT_UP1_MAXA.TabIndex = 30
        Me.DAT_UP1_MAXA.TabStop = False
        Me.TT.SetToolTip(Me.DAT_UP1_MAXA, "Calculated Value")
        Me.DAT_INT1_MAXA.AcceptsReturn = True
        Me.DAT_INT1_MAXA.BackColor = System.Drawing.Color.Yellow
        Me.DAT_INT1_MAXA.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_INT1_MAXA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_INT1_MAXA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_INT1_MAXA.Location = New System.Drawing.Point(312, 92)
        Me.DAT_INT1_MAXA.MaxLength = 0
        Me.DAT_INT1_MAXA.Multiline = True
        Me.DAT_INT1_MAXA.Name = "DAT_INT1_MAXA"
        Me.DAT_INT1_MAXA.ReadOnly = True
        Me.DAT_INT1_MAXA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_INT1_MAXA.Size = New System.Drawing.Size(125, 22)
        Me.DAT_INT1_MAXA.TabIndex = 33
        Me.DAT_INT1_MAXA.TabStop = False
        Me.TT.SetToolTip(Me.DAT_INT1_MAXA, "Calculated Value")
        Me.DAT_INT1.AcceptsReturn = True
        Me.DAT_INT1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_INT1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_INT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_INT1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_INT1.Location = New System.Drawing.Point(160, 92)
        Me.DAT_INT1.MaxLength = 0
        Me.DAT_INT1.Multiline = True
        Me.DAT_INT1.Name = "DAT_INT1"
        Me.DAT_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_INT1.Size = New System.Drawing.Size(65, 22)
        Me.DAT_INT1.TabIndex = 19
        Me.TT.SetToolTip(Me.DAT_INT1, "Type A Value")
        Me.DAT_UP_SUP1.AcceptsReturn = True
        Me.DAT_UP_SUP1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_UP_SUP1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_UP_SUP1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_UP_SUP1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_UP_SUP1.Location = New System.Drawing.Point(160, 68)
        Me.DAT_UP_SUP1.MaxLength = 0
        Me.DAT_UP_SUP1.Multiline = True
        Me.DAT_UP_SUP1.Name = "DAT_UP_SUP1"
        Me.DAT_UP_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_UP_SUP1.Size = New System.Drawing.Size(65, 22)
        Me.DAT_UP_SUP1.TabIndex = 16
        Me.TT.SetToolTip(Me.DAT_UP_SUP1, "Type A Value")
        Me.UNITS_5.AutoSize = True
        Me.UNITS_5.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_5.Location = New System.Drawing.Point(228, 168)
        Me.UNITS_5.Name = "UNITS_5"
        Me.UNITS_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_5.Size = New System.Drawing.Size(56, 14)
        Me.UNITS_5.TabIndex = 29
        Me.UNITS_5.Text = "Kilopascal"
        Me.UNITS_4.AutoSize = True
        Me.UNITS_4.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_4.Location = New System.Drawing.Point(228, 144)
        Me.UNITS_4.Name = "UNITS_4"
        Me.UNITS_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_4.Size = New System.Drawing.Size(56, 14)
        Me.UNITS_4.TabIndex = 26
        Me.UNITS_4.Text = "Kilopascal"
        Me.LBL_OUTLET.AutoSize = True
        Me.LBL_OUTLET.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OUTLET.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OUTLET.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OUTLET.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OUTLET.Location = New System.Drawing.Point(16, 168)
        Me.LBL_OUTLET.Name = "LBL_OUTLET"
        Me.LBL_OUTLET.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OUTLET.Size = New System.Drawing.Size(38, 14)
        Me.LBL_OUTLET.TabIndex = 27
        Me.LBL_OUTLET.Text = "Outlet:"
        Me.LBL_INT2.AutoSize = True
        Me.LBL_INT2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_INT2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_INT2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_INT2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_INT2.Location = New System.Drawing.Point(16, 144)
        Me.LBL_INT2.Name = "LBL_INT2"
        Me.LBL_INT2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_INT2.Size = New System.Drawing.Size(77, 14)
        Me.LBL_INT2.TabIndex = 24
        Me.LBL_INT2.Text = "Intermediate 2:"
        Me.LBL_UP_SUP2.AutoSize = True
        Me.LBL_UP_SUP2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_UP_SUP2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_UP_SUP2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_UP_SUP2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_UP_SUP2.Location = New System.Drawing.Point(16, 120)
        Me.LBL_UP_SUP2.Name = "LBL_UP_SUP2"
        Me.LBL_UP_SUP2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_UP_SUP2.Size = New System.Drawing.Size(109, 14)
        Me.LBL_UP_SUP2.TabIndex = 21
        Me.LBL_UP_SUP2.Text = "Upstream (Supply 2):"
        Me.LBL_PER_MAOP.AutoSize = True
        Me.LBL_PER_MAOP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PER_MAOP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PER_MAOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PER_MAOP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PER_MAOP.Location = New System.Drawing.Point(572, 52)
        Me.LBL_PER_MAOP.Name = "LBL_PER_MAOP"
        Me.LBL_PER_MAOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PER_MAOP.Size = New System.Drawing.Size(50, 14)
        Me.LBL_PER_MAOP.TabIndex = 14
        Me.LBL_PER_MAOP.Text = "% MAOP"
        Me.UNITS_3.AutoSize = True
        Me.UNITS_3.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_3.Location = New System.Drawing.Point(228, 120)
        Me.UNITS_3.Name = "UNITS_3"
        Me.UNITS_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_3.Size = New System.Drawing.Size(56, 14)
        Me.UNITS_3.TabIndex = 23
        Me.UNITS_3.Text = "Kilopascal"
        Me.LBL_MAX_CALC.AutoSize = True
        Me.LBL_MAX_CALC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAX_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAX_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAX_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAX_CALC.Location = New System.Drawing.Point(444, 52)
        Me.LBL_MAX_CALC.Name = "LBL_MAX_CALC"
        Me.LBL_MAX_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAX_CALC.Size = New System.Drawing.Size(104, 14)
        Me.LBL_MAX_CALC.TabIndex = 13
        Me.LBL_MAX_CALC.Text = "Maximum Calculated"
        Me.LBL_MAX_ALLOW.AutoSize = True
        Me.LBL_MAX_ALLOW.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAX_ALLOW.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAX_ALLOW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAX_ALLOW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAX_ALLOW.Location = New System.Drawing.Point(316, 52)
        Me.LBL_MAX_ALLOW.Name = "LBL_MAX_ALLOW"
        Me.LBL_MAX_ALLOW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAX_ALLOW.Size = New System.Drawing.Size(101, 14)
        Me.LBL_MAX_ALLOW.TabIndex = 12
        Me.LBL_MAX_ALLOW.Text = "Maximum Allowable"
        Me.UNITS_2.AutoSize = True
        Me.UNITS_2.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_2.Location = New System.Drawing.Point(228, 96)
        Me.UNITS_2.Name = "UNITS_2"
        Me.UNITS_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_2.Size = New System.Drawing.Size(56, 14)
        Me.UNITS_2.TabIndex = 20
        Me.UNITS_2.Text = "Kilopascal"
        Me.LBL_INT1.AutoSize = True
        Me.LBL_INT1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_INT1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_INT1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_INT1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_INT1.Location = New System.Drawing.Point(16, 96)
        Me.LBL_INT1.Name = "LBL_INT1"
        Me.LBL_INT1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_INT1.Size = New System.Drawing.Size(77, 14)
        Me.LBL_INT1.TabIndex = 18
        Me.LBL_INT1.Text = "Intermediate 1:"
        Me.LBL_UP_SUP1.AutoSize = True
        Me.LBL_UP_SUP1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_UP_SUP1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_UP_SUP1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_UP_SUP1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_UP_SUP1.Location = New System.Drawing.Point(16, 72)
        Me.LBL_UP_SUP1.Name = "LBL_UP_SUP1"
        Me.LBL_UP_SUP1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_UP_SUP1.Size = New System.Drawing.Size(109, 14)
        Me.LBL_UP_SUP1.TabIndex = 15
        Me.LBL_UP_SUP1.Text = "Upstream (Supply 1):"
        Me.UNITS_1.AutoSize = True
        Me.UNITS_1.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_1.Location = New System.Drawing.Point(228, 72)
        Me.UNITS_1.Name = "UNITS_1"
        Me.UNITS_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_1.Size = New System.Drawing.Size(56, 14)
        Me.UNITS_1.TabIndex = 17
        Me.UNITS_1.Text = "Kilopascal"
        Me.LBL_MAOP.AutoSize = True
        Me.LBL_MAOP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAOP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAOP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAOP.Location = New System.Drawing.Point(164, 52)
        Me.LBL_MAOP.Name = "LBL_MAOP"
        Me.LBL_MAOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAOP.Size = New System.Drawing.Size(37, 14)
        Me.LBL_MAOP.TabIndex = 11
        Me.LBL_MAOP.Text = "MAOP"
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(672, 535)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 23
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LN_STK2_GRAY, Me.LN_STK1_GRAY, Me.LN_OUT_GRAY, Me.LN_INT2_GRAY, Me.LN_SUP2_GRAY, Me.LN_INT1_GRAY, Me.LN_SUP1_GRAY, Me.LN_OUTLET, Me.LN_INT2, Me.LN_SUPPLY2, Me.LN_INT1, Me.LN_SUPPLY1, Me.LN_STACK1, Me.LN_STACK2})
        Me.ShapeContainer1.Size = New System.Drawing.Size(689, 132)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        Me.LN_STK2_GRAY.BorderColor = System.Drawing.Color.Gray
        Me.LN_STK2_GRAY.BorderWidth = 3
        Me.LN_STK2_GRAY.Name = "LN_STK2_GRAY"
        Me.LN_STK2_GRAY.Visible = False
        Me.LN_STK2_GRAY.X1 = 504
        Me.LN_STK2_GRAY.X2 = 504
        Me.LN_STK2_GRAY.Y1 = 43
        Me.LN_STK2_GRAY.Y2 = 7
        Me.LN_STK1_GRAY.BorderColor = System.Drawing.Color.Gray
        Me.LN_STK1_GRAY.BorderWidth = 3
        Me.LN_STK1_GRAY.Name = "LN_STK1_GRAY"
        Me.LN_STK1_GRAY.Visible = False
        Me.LN_STK1_GRAY.X1 = 252
        Me.LN_STK1_GRAY.X2 = 252
        Me.LN_STK1_GRAY.Y1 = 43
        Me.LN_STK1_GRAY.Y2 = 7
        Me.LN_OUT_GRAY.BorderColor = System.Drawing.Color.Gray
        Me.LN_OUT_GRAY.BorderWidth = 3
        Me.LN_OUT_GRAY.Name = "LN_OUT_GRAY"
        Me.LN_OUT_GRAY.Visible = False
        Me.LN_OUT_GRAY.X1 = 492
        Me.LN_OUT_GRAY.X2 = 643
        Me.LN_OUT_GRAY.Y1 = 87
        Me.LN_OUT_GRAY.Y2 = 87
        Me.LN_INT2_GRAY.BorderColor = System.Drawing.Color.Gray
        Me.LN_INT2_GRAY.BorderWidth = 3
        Me.LN_INT2_GRAY.Name = "LN_INT2_GRAY"
        Me.LN_INT2_GRAY.Visible = False
        Me.LN_INT2_GRAY.X1 = 428
        Me.LN_INT2_GRAY.X2 = 487
        Me.LN_INT2_GRAY.Y1 = 87
        Me.LN_INT2_GRAY.Y2 = 87
        Me.LN_SUP2_GRAY.BorderColor = System.Drawing.Color.Gray
        Me.LN_SUP2_GRAY.BorderWidth = 3
        Me.LN_SUP2_GRAY.Name = "LN_SUP2_GRAY"
        Me.LN_SUP2_GRAY.Visible = False
        Me.LN_SUP2_GRAY.X1 = 240
        Me.LN_SUP2_GRAY.X2 = 388
        Me.LN_SUP2_GRAY.Y1 = 87
        Me.LN_SUP2_GRAY.Y2 = 87
        Me.LN_INT1_GRAY.BorderColor = System.Drawing.Color.Gray
        Me.LN_INT1_GRAY.BorderWidth = 3
        Me.LN_INT1_GRAY.Name = "LN_INT1_GRAY"
        Me.LN_INT1_GRAY.Visible = False
        Me.LN_INT1_GRAY.X1 = 172
        Me.LN_INT1_GRAY.X2 = 232
        Me.LN_INT1_GRAY.Y1 = 87
        Me.LN_INT1_GRAY.Y2 = 87
        Me.LN_SUP1_GRAY.BorderColor = System.Drawing.Color.Gray
        Me.LN_SUP1_GRAY.BorderWidth = 3
        Me.LN_SUP1_GRAY.Name = "LN_SUP1_GRAY"
        Me.LN_SUP1_GRAY.Visible = False
        Me.LN_SUP1_GRAY.X1 = 72
        Me.LN_SUP1_GRAY.X2 = 132
        Me.LN_SUP1_GRAY.Y1 = 87
        Me.LN_SUP1_GRAY.Y2 = 87
        Me.LN_OUTLET.BorderColor = System.Drawing.Color.Yellow
        Me.LN_OUTLET.BorderWidth = 3
        Me.LN_OUTLET.Name = "LN_OUTLET"
        Me.LN_OUTLET.X1 = 493
        Me.LN_OUTLET.X2 = 644
        Me.LN_OUTLET.Y1 = 87
        Me.LN_OUTLET.Y2 = 87
        Me.LN_INT2.BorderColor = System.Drawing.Color.Yellow
        Me.LN_INT2.BorderWidth = 3
        Me.LN_INT2.Name = "LN_INT2"
        Me.LN_INT2.X1 = 428
        Me.LN_INT2.X2 = 487
        Me.LN_INT2.Y1 = 87
        Me.LN_INT2.Y2 = 87
        Me.LN_SUPPLY2.BorderColor = System.Drawing.Color.Green
        Me.LN_SUPPLY2.BorderWidth = 3
        Me.LN_SUPPLY2.Name = "LN_SUPPLY2"
        Me.LN_SUPPLY2.X1 = 240
        Me.LN_SUPPLY2.X2 = 388
        Me.LN_SUPPLY2.Y1 = 87
        Me.LN_SUPPLY2.Y2 = 87
        Me.LN_INT1.BorderColor = System.Drawing.Color.Yellow
        Me.LN_INT1.BorderWidth = 3
        Me.LN_INT1.Name = "LN_INT1"
        Me.LN_INT1.X1 = 172
        Me.LN_INT1.X2 = 232
        Me.LN_INT1.Y1 = 87
        Me.LN_INT1.Y2 = 87
        Me.LN_SUPPLY1.BorderColor = System.Drawing.Color.Green
        Me.LN_SUPPLY1.BorderWidth = 3
        Me.LN_SUPPLY1.Name = "LN_SUPPLY1"
        Me.LN_SUPPLY1.X1 = 72
        Me.LN_SUPPLY1.X2 = 132
        Me.LN_SUPPLY1.Y1 = 87
        Me.LN_SUPPLY1.Y2 = 87
        Me.LN_STACK1.BorderColor = System.Drawing.Color.Red
        Me.LN_STACK1.BorderWidth = 3
        Me.LN_STACK1.Name = "LN_STACK1"
        Me.LN_STACK1.X1 = 252
        Me.LN_STACK1.X2 = 252
        Me.LN_STACK1.Y1 = 43
        Me.LN_STACK1.Y2 = 7
        Me.LN_STACK2.BorderColor = System.Drawing.Color.Red
        Me.LN_STACK2.BorderWidth = 3
        Me.LN_STACK2.Name = "LN_STACK2"
        Me.LN_STACK2.X1 = 504
        Me.LN_STACK2.X2 = 504
        Me.LN_STACK2.Y1 = 43
        Me.LN_STACK2.Y2 = 7
        Me.TMR_1.Interval = 1
        Me.TMR_0.Interval = 1
        Me.FRM_SCHE.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_SCHE.Controls.Add(Me.IMG_RLF2_GRAY)
        Me.FRM_SCHE.Controls.Add(Me.IMG_RLF1_GRAY)
        Me.FRM_SCHE.Controls.Add(Me.IMG_REG2_GRAY)
        Me.FRM_SCHE.Controls.Add(Me.IMG_REG1_GRAY)
        Me.FRM_SCHE.Controls.Add(Me.IMG_RLF2_OPEN)
        Me.FRM_SCHE.Controls.Add(Me.IMG_RLF1_OPEN)
        Me.FRM_SCHE.Controls.Add(Me.IMG_REG2_FAIL)
        Me.FRM_SCHE.Controls.Add(Me.IMG_REG1_FAIL)
        Me.FRM_SCHE.Controls.Add(Me.LBL_SCH_OUT)
        Me.FRM_SCHE.Controls.Add(Me.LBL_SCH_INT1)
        Me.FRM_SCHE.Controls.Add(Me.LBL_SCH_INT2)
        Me.FRM_SCHE.Controls.Add(Me.LBL_SCH_SUP1)
        Me.FRM_SCHE.Controls.Add(Me.LBL_SCH_REG1)
        Me.FRM_SCHE.Controls.Add(Me.IMG_REG1_NORM)
        Me.FRM_SCHE.Controls.Add(Me.IMG_RLF1_NORM)
        Me.FRM_SCHE.Controls.Add(Me.LBL_SCH_RLF1)
        Me.FRM_SCHE.Controls.Add(Me.LBL_SCH_STK1)
        Me.FRM_SCHE.Controls.Add(Me.LBL_SCH_STK2)
        Me.FRM_SCHE.Controls.Add(Me.LBL_SCH_RLF2)
        Me.FRM_SCHE.Controls.Add(Me.IMG_RLF2_NORM)
        Me.FRM_SCHE.Controls.Add(Me.IMG_REG2_NORM)
        Me.FRM_SCHE.Controls.Add(Me.LBL_SCH_REG2)
        Me.FRM_SCHE.Controls.Add(Me.LBL_SCH_SUP2)
        Me.FRM_SCHE.Controls.Add(Me.ShapeContainer1)
        Me.FRM_SCHE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_SCHE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_SCHE.Location = New System.Drawing.Point(8, 4)
        Me.FRM_SCHE.Name = "FRM_SCHE"
        Me.FRM_SCHE.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_SCHE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_SCHE.Size = New System.Drawing.Size(689, 145)
        Me.FRM_SCHE.TabIndex = 0
        Me.FRM_SCHE.TabStop = False
        Me.FRM_SCHE.Text = "Schematic..."
        Me.IMG_RLF2_GRAY.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_RLF2_GRAY.Image = CType(resources.GetObject("IMG_RLF2_GRAY.Image"), System.Drawing.Image)
        Me.IMG_RLF2_GRAY.Location = New System.Drawing.Point(476, 60)
        Me.IMG_RLF2_GRAY.Name = "IMG_RLF2_GRAY"
        Me.IMG_RLF2_GRAY.Size = New System.Drawing.Size(32, 32)
        Me.IMG_RLF2_GRAY.TabIndex = 163
        Me.IMG_RLF2_GRAY.TabStop = False
        Me.IMG_RLF2_GRAY.Visible = False
        Me.IMG_RLF1_GRAY.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_RLF1_GRAY.Image = CType(resources.GetObject("IMG_RLF1_GRAY.Image"), System.Drawing.Image)
        Me.IMG_RLF1_GRAY.Location = New System.Drawing.Point(224, 60)
        Me.IMG_RLF1_GRAY.Name = "IMG_RLF1_GRAY"
        Me.IMG_RLF1_GRAY.Size = New System.Drawing.Size(32, 32)
        Me.IMG_RLF1_GRAY.TabIndex = 162
        Me.IMG_RLF1_GRAY.TabStop = False
        Me.IMG_RLF1_GRAY.Visible = False
        Me.IMG_REG2_GRAY.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_REG2_GRAY.Image = CType(resources.GetObject("IMG_REG2_GRAY.Image"), System.Drawing.Image)
        Me.IMG_REG2_GRAY.Location = New System.Drawing.Point(392, 80)
        Me.IMG_REG2_GRAY.Name = "IMG_REG2_GRAY"
        Me.IMG_REG2_GRAY.Size = New System.Drawing.Size(32, 32)
        Me.IMG_REG2_GRAY.TabIndex = 161
        Me.IMG_REG2_GRAY.TabStop = False
        Me.IMG_REG2_GRAY.Visible = False
        Me.IMG_REG1_GRAY.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_REG1_GRAY.Image = CType(resources.GetObject("IMG_REG1_GRAY.Image"), System.Drawing.Image)
        Me.IMG_REG1_GRAY.Location = New System.Drawing.Point(136, 80)
        Me.IMG_REG1_GRAY.Name = "IMG_REG1_GRAY"
        Me.IMG_REG1_GRAY.Size = New System.Drawing.Size(32, 32)
        Me.IMG_REG1_GRAY.TabIndex = 160
        Me.IMG_REG1_GRAY.TabStop = False
        Me.IMG_REG1_GRAY.Visible = False
        Me.ShapeContainer14.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer14.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer14.Name = "ShapeContainer14"
        Me.ShapeContainer14.Size = New System.Drawing.Size(666, 277)
        Me.ShapeContainer14.TabIndex = 0
        Me.ShapeContainer14.TabStop = False
        Me.CON_MEN.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_OPEN_DUP})
        Me.CON_MEN.Name = "CON_MEN"
        Me.CON_MEN.Size = New System.Drawing.Size(220, 26)
        Me.MENU_OPEN_DUP.Name = "MENU_OPEN_DUP"
        Me.MENU_OPEN_DUP.Size = New System.Drawing.Size(219, 22)
        Me.MENU_OPEN_DUP.Text = "Open Duplicate Calculation"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(706, 581)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Controls.Add(Me.CMD_BASE)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.FRM_SCHE)
        Me.Controls.Add(Me.TB_TOP)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(20, 88)
        Me.MaximizeBox = False
        Me.Name = "CalcRegRlf2Cut"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Regulator & Relief Valve System - 2 Stage..."
        CType(Me.IMG_RLF2_OPEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_RLF1_OPEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_REG2_FAIL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_REG1_FAIL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_REG1_NORM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_RLF1_NORM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_RLF2_NORM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_REG2_NORM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TB_TOP.ResumeLayout(False)
        Me.TB_GENERAL.ResumeLayout(False)
        Me.FRM_GEN.ResumeLayout(False)
        Me.FRM_GEN.PerformLayout()
        Me.TB_STAGE1.ResumeLayout(False)
        Me.TB_BOTTOM1.ResumeLayout(False)
        Me.TB_SUP1.ResumeLayout(False)
        Me.FRM_SUP1.ResumeLayout(False)
        Me.FRM_SUP1.PerformLayout()
        Me.TB_REG1.ResumeLayout(False)
        Me.FRM_REG1.ResumeLayout(False)
        Me.FRM_REG1.PerformLayout()
        Me.TB_INT1.ResumeLayout(False)
        Me.FRM_INT1.ResumeLayout(False)
        Me.FRM_INT1.PerformLayout()
        Me.TB_RLF1.ResumeLayout(False)
        Me.FRM_RLF1.ResumeLayout(False)
        Me.FRM_RLF1.PerformLayout()
        Me.TB_STK1.ResumeLayout(False)
        Me.FRM_STK1.ResumeLayout(False)
        Me.FRM_STK1.PerformLayout()
        Me.TB_STAGE2.ResumeLayout(False)
        Me.TB_BOTTOM2.ResumeLayout(False)
        Me.TB_SUP2.ResumeLayout(False)
        Me.FRM_SUP2.ResumeLayout(False)
        Me.FRM_SUP2.PerformLayout()
        Me.TB_REG2.ResumeLayout(False)
        Me.FRM_REG2.ResumeLayout(False)
        Me.FRM_REG2.PerformLayout()
        Me.TB_INT2.ResumeLayout(False)
        Me.FRM_INT2.ResumeLayout(False)
        Me.FRM_INT2.PerformLayout()
        Me.TB_RLF2.ResumeLayout(False)
        Me.FRM_RLF2.ResumeLayout(False)
        Me.FRM_RLF2.PerformLayout()
        Me.TB_STK2.ResumeLayout(False)
        Me.FRM_STK2.ResumeLayout(False)
        Me.FRM_STK2.PerformLayout()
        Me.TB_OUTLET.ResumeLayout(False)
        Me.FRM_OUTLET.ResumeLayout(False)
        Me.FRM_OUTLET.PerformLayout()
        Me.TB_CMPL.ResumeLayout(False)
        Me.FRM_QCOMP.ResumeLayout(False)
        Me.FRM_QCOMP.PerformLayout()
        Me.FRM_PCOMP.ResumeLayout(False)
        Me.FRM_PCOMP.PerformLayout()
        Me.FRM_SCHE.ResumeLayout(False)
        Me.FRM_SCHE.PerformLayout()
        CType(Me.IMG_RLF2_GRAY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_RLF1_GRAY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_REG2_GRAY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_REG1_GRAY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
