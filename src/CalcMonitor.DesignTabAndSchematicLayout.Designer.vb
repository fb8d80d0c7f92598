Partial Class CalcMonitor
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcMonitor))
        '
        'DAT_REQS
        '
        Me.DAT_REQS.Name = "DAT_REQS"
        Me.DAT_REQS.Size = New System.Drawing.Size(81, 20)
        Me.DAT_REQS.TabIndex = 6
        Me.DAT_REQS.TabStop = False
        Me.TT.SetToolTip(Me.DAT_REQS, "Type A Value")
        Me.DAT_REQS.Visible = False
        '
        'DAT_LIMITS
        '
        Me.DAT_LIMITS.AcceptsReturn = True
        Me.DAT_LIMITS.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LIMITS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_LIMITS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LIMITS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LIMITS.Location = New System.Drawing.Point(488, 63)
        Me.DAT_LIMITS.MaxLength = 0
        Me.DAT_LIMITS.Name = "DAT_LIMITS"
        Me.DAT_LIMITS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LIMITS.Size = New System.Drawing.Size(81, 20)
        Me.DAT_LIMITS.TabIndex = 1
        Me.DAT_LIMITS.TabStop = False
        Me.TT.SetToolTip(Me.DAT_LIMITS, "Type A Value")
        Me.DAT_LIMITS.Visible = False
        '
        'GRD_REQS
        '
        Me.GRD_REQS.AllowUserToAddRows = False
        Me.GRD_REQS.AllowUserToDeleteRows = False
        Me.GRD_REQS.AllowUserToResizeRows = False
        Me.GRD_REQS.BackgroundColor = System.Drawing.SystemColors.Window
        Me.GRD_REQS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GRD_REQS.ColumnHeadersHeight = 22
        Me.GRD_REQS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GRD_REQS.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GRD_REQS.Location = New System.Drawing.Point(20, 196)
        Me.GRD_REQS.MultiSelect = False
        Me.GRD_REQS.Name = "GRD_REQS"
        Me.GRD_REQS.RowHeadersVisible = False
        Me.GRD_REQS.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.GRD_REQS.Size = New System.Drawing.Size(693, 109)
        Me.GRD_REQS.TabIndex = 9
        '
        'GRD_LIMITS
        '
        Me.GRD_LIMITS.AllowUserToAddRows = False
        Me.GRD_LIMITS.AllowUserToDeleteRows = False
        Me.GRD_LIMITS.AllowUserToResizeRows = False
        Me.GRD_LIMITS.BackgroundColor = System.Drawing.SystemColors.Window
        Me.GRD_LIMITS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GRD_LIMITS.ColumnHeadersHeight = 22
        Me.GRD_LIMITS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GRD_LIMITS.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GRD_LIMITS.Location = New System.Drawing.Point(20, 32)
        Me.GRD_LIMITS.MultiSelect = False
        Me.GRD_LIMITS.Name = "GRD_LIMITS"
        Me.GRD_LIMITS.RowHeadersVisible = False
        Me.GRD_LIMITS.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.GRD_LIMITS.Size = New System.Drawing.Size(693, 92)
        Me.GRD_LIMITS.TabIndex = 2
        '
        'CMD_BROWSE
        '
        Me.CMD_BROWSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BROWSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BROWSE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BROWSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BROWSE.Location = New System.Drawing.Point(654, 138)
        Me.CMD_BROWSE.Name = "CMD_BROWSE"
        Me.CMD_BROWSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BROWSE.Size = New System.Drawing.Size(60, 25)
        Me.CMD_BROWSE.TabIndex = 5
        Me.CMD_BROWSE.Text = "Bro&wse"
        Me.TT.SetToolTip(Me.CMD_BROWSE, "Click To Display A File Selection Screen")
        Me.CMD_BROWSE.UseVisualStyleBackColor = False
        '
        'DAT_DRAW
        '
        Me.DAT_DRAW.AcceptsReturn = True
        Me.DAT_DRAW.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_DRAW.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DRAW.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DRAW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DRAW.Location = New System.Drawing.Point(134, 140)
        Me.DAT_DRAW.MaxLength = 0
        Me.DAT_DRAW.Multiline = True
        Me.DAT_DRAW.Name = "DAT_DRAW"
        Me.DAT_DRAW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DRAW.Size = New System.Drawing.Size(517, 22)
        Me.DAT_DRAW.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_DRAW, "Type A Value Or Click 'Browse' To Display A File Selection Screen - Double-Click" &
        " To Display The Drawing")
        '
        'CMD_NEXT9
        '
        Me.CMD_NEXT9.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT9.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT9.Location = New System.Drawing.Point(652, 320)
        Me.CMD_NEXT9.Name = "CMD_NEXT9"
        Me.CMD_NEXT9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT9.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT9.TabIndex = 11
        Me.CMD_NEXT9.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT9, "Click To Display The Next Data Tab")
        Me.CMD_NEXT9.UseVisualStyleBackColor = False
        '
        'CMD_BACK9
        '
        Me.CMD_BACK9.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK9.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK9.Location = New System.Drawing.Point(16, 320)
        Me.CMD_BACK9.Name = "CMD_BACK9"
        Me.CMD_BACK9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK9.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK9.TabIndex = 10
        Me.CMD_BACK9.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK9, "Click To Display The Previous Data Tab")
        Me.CMD_BACK9.UseVisualStyleBackColor = False
        '
        'LBL_DRAW
        '
        Me.LBL_DRAW.AutoSize = True
        Me.LBL_DRAW.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DRAW.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DRAW.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DRAW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DRAW.Location = New System.Drawing.Point(16, 144)
        Me.LBL_DRAW.Name = "LBL_DRAW"
        Me.LBL_DRAW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DRAW.Size = New System.Drawing.Size(106, 14)
        Me.LBL_DRAW.TabIndex = 3
        Me.LBL_DRAW.Text = "Station Drawing File:"
        '
        'LBL_MINREQS
        '
        Me.LBL_MINREQS.AutoSize = True
        Me.LBL_MINREQS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MINREQS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MINREQS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MINREQS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MINREQS.Location = New System.Drawing.Point(16, 180)
        Me.LBL_MINREQS.Name = "LBL_MINREQS"
        Me.LBL_MINREQS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MINREQS.Size = New System.Drawing.Size(299, 14)
        Me.LBL_MINREQS.TabIndex = 8
        Me.LBL_MINREQS.Text = "Minimum Pipe Strength && Flange-Body Rating Requirements..."
        '
        'LBL_OPLIMITS
        '
        Me.LBL_OPLIMITS.AutoSize = True
        Me.LBL_OPLIMITS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OPLIMITS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OPLIMITS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OPLIMITS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_OPLIMITS.Location = New System.Drawing.Point(16, 16)
        Me.LBL_OPLIMITS.Name = "LBL_OPLIMITS"
        Me.LBL_OPLIMITS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OPLIMITS.Size = New System.Drawing.Size(145, 14)
        Me.LBL_OPLIMITS.TabIndex = 0
        Me.LBL_OPLIMITS.Text = "Intended Operational Limits..."
        '
        'ShapeContainer10
        '
        Me.ShapeContainer10.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer10.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer10.Name = "ShapeContainer10"
        Me.ShapeContainer10.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._Line1_2, Me._Line1_1})
        Me.ShapeContainer10.Size = New System.Drawing.Size(733, 343)
        Me.ShapeContainer10.TabIndex = 1
        Me.ShapeContainer10.TabStop = False
        '
        '_Line1_2
        '
        Me._Line1_2.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line1_2.Enabled = False
        Me._Line1_2.Name = "_Line1_2"
        Me._Line1_2.X1 = 12
        Me._Line1_2.X2 = 720
        Me._Line1_2.Y1 = 159
        Me._Line1_2.Y2 = 159
        '
        '_Line1_1
        '
        Me._Line1_1.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line1_1.Enabled = False
        Me._Line1_1.Name = "_Line1_1"
        Me._Line1_1.X1 = 12
        Me._Line1_1.X2 = 720
        Me._Line1_1.Y1 = 115
        Me._Line1_1.Y2 = 115
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(160, 544)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(148, 25)
        Me.CMD_OPEN.TabIndex = 21
        Me.CMD_OPEN.Text = "&Open"
        Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
        Me.CMD_OPEN.UseVisualStyleBackColor = False
        '
        'CMD_BASE
        '
        Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BASE.Location = New System.Drawing.Point(160, 516)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(148, 25)
        Me.CMD_BASE.TabIndex = 16
        Me.CMD_BASE.Text = "&Base Conditions"
        Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
        Me.CMD_BASE.UseVisualStyleBackColor = False
        '
        'CMD_CALC
        '
        Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 516)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(148, 25)
        Me.CMD_CALC.TabIndex = 15
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        '
        'CMD_PRINT
        '
        Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PRINT.Location = New System.Drawing.Point(464, 544)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(148, 25)
        Me.CMD_PRINT.TabIndex = 23
        Me.CMD_PRINT.Text = "&Print"
        Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print The Current Data & Results")
        Me.CMD_PRINT.UseVisualStyleBackColor = False
        '
        'CMD_SAVE
        '
        Me.CMD_SAVE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SAVE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SAVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SAVE.Location = New System.Drawing.Point(312, 544)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(148, 25)
        Me.CMD_SAVE.TabIndex = 22
        Me.CMD_SAVE.Text = "&Save"
        Me.TT.SetToolTip(Me.CMD_SAVE, "Click To Save The Current Data To A File")
        Me.CMD_SAVE.UseVisualStyleBackColor = False
        '
        'CMD_CLOSE
        '
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(616, 544)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(118, 25)
        Me.CMD_CLOSE.TabIndex = 24
        Me.CMD_CLOSE.Text = "&Close"
        Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(738, 544)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 25
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LN_OUT_GRAY, Me.LN_INT_GRAY, Me.LN_DN_GRAY, Me.LN_SP_GRAY, Me.LN_SNS_WK2, Me.LN_SNS_WK1, Me.LN_OUT, Me.LN_DOWN, Me.LN_INT, Me.LN_SUPPLY, Me.LN_SNS_DN1, Me.LN_SNS_DN2, Me.LN_SNS_UP3, Me.LN_SNS_UP2, Me.LN_SNS_UP1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(755, 92)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'LN_OUT_GRAY
        '
        Me.LN_OUT_GRAY.BorderColor = System.Drawing.Color.Gray
        Me.LN_OUT_GRAY.BorderWidth = 3
        Me.LN_OUT_GRAY.Name = "LN_OUT_GRAY"
        Me.LN_OUT_GRAY.Visible = False
        Me.LN_OUT_GRAY.X1 = 528
        Me.LN_OUT_GRAY.X2 = 624
        Me.LN_OUT_GRAY.Y1 = 43
        Me.LN_OUT_GRAY.Y2 = 43
        '
        'LN_INT_GRAY
        '
        Me.LN_INT_GRAY.BorderColor = System.Drawing.Color.Gray
        Me.LN_INT_GRAY.BorderWidth = 3
        Me.LN_INT_GRAY.Name = "LN_INT_GRAY"
        Me.LN_INT_GRAY.Visible = False
        Me.LN_INT_GRAY.X1 = 268
        Me.LN_INT_GRAY.X2 = 364
        Me.LN_INT_GRAY.Y1 = 43
        Me.LN_INT_GRAY.Y2 = 43
        '
        'LN_DN_GRAY
        '
        Me.LN_DN_GRAY.BorderColor = System.Drawing.Color.Gray
        Me.LN_DN_GRAY.BorderWidth = 3
        Me.LN_DN_GRAY.Name = "LN_DN_GRAY"
        Me.LN_DN_GRAY.Visible = False
        Me.LN_DN_GRAY.X1 = 420
        Me.LN_DN_GRAY.X2 = 516
        Me.LN_DN_GRAY.Y1 = 43
        Me.LN_DN_GRAY.Y2 = 43
        '
        'LN_SP_GRAY
        '
        Me.LN_SP_GRAY.BorderColor = System.Drawing.Color.Gray
        Me.LN_SP_GRAY.BorderWidth = 3
        Me.LN_SP_GRAY.Name = "LN_SP_GRAY"
        Me.LN_SP_GRAY.Visible = False
        Me.LN_SP_GRAY.X1 = 116
        Me.LN_SP_GRAY.X2 = 212
        Me.LN_SP_GRAY.Y1 = 43
        Me.LN_SP_GRAY.Y2 = 43
        '
        'LN_SNS_WK2
        '
        Me.LN_SNS_WK2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_SNS_WK2.Name = "LN_SNS_WK2"
        Me.LN_SNS_WK2.X1 = 284
        Me.LN_SNS_WK2.X2 = 284
        Me.LN_SNS_WK2.Y1 = 23
        Me.LN_SNS_WK2.Y2 = 39
        '
        'LN_SNS_WK1
        '
        Me.LN_SNS_WK1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_SNS_WK1.Name = "LN_SNS_WK1"
        Me.LN_SNS_WK1.X1 = 248
        Me.LN_SNS_WK1.X2 = 284
        Me.LN_SNS_WK1.Y1 = 23
        Me.LN_SNS_WK1.Y2 = 23
        '
        'LN_OUT
        '
        Me.LN_OUT.BorderColor = System.Drawing.Color.Blue
        Me.LN_OUT.BorderWidth = 3
        Me.LN_OUT.Name = "LN_OUT"
        Me.LN_OUT.X1 = 528
        Me.LN_OUT.X2 = 624
        Me.LN_OUT.Y1 = 43
        Me.LN_OUT.Y2 = 43
        '
        'LN_DOWN
        '
        Me.LN_DOWN.BorderColor = System.Drawing.Color.Green
        Me.LN_DOWN.BorderWidth = 3
        Me.LN_DOWN.Name = "LN_DOWN"
        Me.LN_DOWN.X1 = 420
        Me.LN_DOWN.X2 = 516
        Me.LN_DOWN.Y1 = 43
        Me.LN_DOWN.Y2 = 43
        '
        'LN_INT
        '
        Me.LN_INT.BorderColor = System.Drawing.Color.Yellow
        Me.LN_INT.BorderWidth = 3
        Me.LN_INT.Name = "LN_INT"
        Me.LN_INT.X1 = 268
        Me.LN_INT.X2 = 364
        Me.LN_INT.Y1 = 43
        Me.LN_INT.Y2 = 43
        '
        'LN_SUPPLY
        '
        Me.LN_SUPPLY.BorderColor = System.Drawing.Color.Red
        Me.LN_SUPPLY.BorderWidth = 3
        Me.LN_SUPPLY.Name = "LN_SUPPLY"
        Me.LN_SUPPLY.X1 = 116
        Me.LN_SUPPLY.X2 = 212
        Me.LN_SUPPLY.Y1 = 43
        Me.LN_SUPPLY.Y2 = 43
        '
        'LN_SNS_DN1
        '
        Me.LN_SNS_DN1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_SNS_DN1.Name = "LN_SNS_DN1"
        Me.LN_SNS_DN1.X1 = 404
        Me.LN_SNS_DN1.X2 = 516
        Me.LN_SNS_DN1.Y1 = 23
        Me.LN_SNS_DN1.Y2 = 23
        '
        'LN_SNS_DN2
        '
        Me.LN_SNS_DN2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_SNS_DN2.Name = "LN_SNS_DN2"
        Me.LN_SNS_DN2.X1 = 516
        Me.LN_SNS_DN2.X2 = 516
        Me.LN_SNS_DN2.Y1 = 23
        Me.LN_SNS_DN2.Y2 = 39
        '
        'LN_SNS_UP3
        '
        Me.LN_SNS_UP3.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_SNS_UP3.Name = "LN_SNS_UP3"
        Me.LN_SNS_UP3.X1 = 528
        Me.LN_SNS_UP3.X2 = 528
        Me.LN_SNS_UP3.Y1 = 11
        Me.LN_SNS_UP3.Y2 = 39
        '
        'LN_SNS_UP2
        '
        Me.LN_SNS_UP2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_SNS_UP2.Name = "LN_SNS_UP2"
        Me.LN_SNS_UP2.X1 = 248
        Me.LN_SNS_UP2.X2 = 528
        Me.LN_SNS_UP2.Y1 = 11
        Me.LN_SNS_UP2.Y2 = 11
        '
        'LN_SNS_UP1
        '
        Me.LN_SNS_UP1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_SNS_UP1.Name = "LN_SNS_UP1"
        Me.LN_SNS_UP1.X1 = 248
        Me.LN_SNS_UP1.X2 = 248
        Me.LN_SNS_UP1.Y1 = 11
        Me.LN_SNS_UP1.Y2 = 23
        '
        'TMR_1
        '
        Me.TMR_1.Interval = 1
        '
        'TMR_0
        '
        Me.TMR_0.Interval = 1
        '
        'FRM_SCHEMA
        '
        Me.FRM_SCHEMA.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_SCHEMA.Controls.Add(Me.IMG_DN_GRAY)
        Me.FRM_SCHEMA.Controls.Add(Me.IMG_UP_GRAY)
        Me.FRM_SCHEMA.Controls.Add(Me.IMG_DN_FAIL)
        Me.FRM_SCHEMA.Controls.Add(Me.IMG_DN_CMON)
        Me.FRM_SCHEMA.Controls.Add(Me.IMG_DN_PMON)
        Me.FRM_SCHEMA.Controls.Add(Me.IMG_UP_WMON)
        Me.FRM_SCHEMA.Controls.Add(Me.IMG_UP_FAIL)
        Me.FRM_SCHEMA.Controls.Add(Me.IMG_UP_CMON)
        Me.FRM_SCHEMA.Controls.Add(Me.IMG_UP_PMON)
        Me.FRM_SCHEMA.Controls.Add(Me.LBL_DNPIPE)
        Me.FRM_SCHEMA.Controls.Add(Me.LBL_DNREG)
        Me.FRM_SCHEMA.Controls.Add(Me.IMG_DN_CTRL)
        Me.FRM_SCHEMA.Controls.Add(Me.LBL_OUTLET)
        Me.FRM_SCHEMA.Controls.Add(Me.IMG_UP_CTRL)
        Me.FRM_SCHEMA.Controls.Add(Me.LBL_UPREG)
        Me.FRM_SCHEMA.Controls.Add(Me.LBL_INT)
        Me.FRM_SCHEMA.Controls.Add(Me.LBL_SUPPLY)
        Me.FRM_SCHEMA.Controls.Add(Me.ShapeContainer1)
        Me.FRM_SCHEMA.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_SCHEMA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_SCHEMA.Location = New System.Drawing.Point(8, 4)
        Me.FRM_SCHEMA.Name = "FRM_SCHEMA"
        Me.FRM_SCHEMA.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_SCHEMA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_SCHEMA.Size = New System.Drawing.Size(755, 105)
        Me.FRM_SCHEMA.TabIndex = 0
        Me.FRM_SCHEMA.TabStop = False
        Me.FRM_SCHEMA.Text = "Schematic..."
        '
        'IMG_DN_GRAY
        '
        Me.IMG_DN_GRAY.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_DN_GRAY.Image = CType(resources.GetObject("IMG_DN_GRAY.Image"), System.Drawing.Image)
        Me.IMG_DN_GRAY.Location = New System.Drawing.Point(376, 36)
        Me.IMG_DN_GRAY.Name = "IMG_DN_GRAY"
        Me.IMG_DN_GRAY.Size = New System.Drawing.Size(32, 32)
        Me.IMG_DN_GRAY.TabIndex = 111
        Me.IMG_DN_GRAY.TabStop = False
        Me.IMG_DN_GRAY.Visible = False
        '
        'IMG_UP_GRAY
        '
        Me.IMG_UP_GRAY.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_UP_GRAY.Image = CType(resources.GetObject("IMG_UP_GRAY.Image"), System.Drawing.Image)
        Me.IMG_UP_GRAY.Location = New System.Drawing.Point(224, 36)
        Me.IMG_UP_GRAY.Name = "IMG_UP_GRAY"
        Me.IMG_UP_GRAY.Size = New System.Drawing.Size(32, 32)
        Me.IMG_UP_GRAY.TabIndex = 110
        Me.IMG_UP_GRAY.TabStop = False
        Me.IMG_UP_GRAY.Visible = False
        '
        'CON_MEN
        '
        Me.CON_MEN.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_OPEN_DUP})
        Me.CON_MEN.Name = "CON_MEN"
        Me.CON_MEN.Size = New System.Drawing.Size(220, 26)
        '
        'MENU_OPEN_DUP
        '
        Me.MENU_OPEN_DUP.Name = "MENU_OPEN_DUP"
        Me.MENU_OPEN_DUP.Size = New System.Drawing.Size(219, 22)
        Me.MENU_OPEN_DUP.Text = "Open Duplicate Calculation"
        '
        'CalcMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(770, 588)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.FRM_SCHEMA)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.TAB)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.CMD_BASE)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(20, 88)
        Me.MaximizeBox = False
        Me.Name = "CalcMonitor"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Regulator & Monitor System..."
        CType(Me.IMG_DN_FAIL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_DN_CMON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_DN_PMON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_UP_WMON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_UP_FAIL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_UP_CMON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_UP_PMON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_DN_CTRL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_UP_CTRL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TAB.ResumeLayout(False)
        Me.TB_GENERAL.ResumeLayout(False)
        Me.FRM_GENERAL.ResumeLayout(False)
        Me.FRM_GENERAL.PerformLayout()
        Me.TB_SUPPLY.ResumeLayout(False)
        Me.FRM_SUPPLY.ResumeLayout(False)
        Me.FRM_SUPPLY.PerformLayout()
        Me.TB_UPREG.ResumeLayout(False)
        Me.FRM_UPREG.ResumeLayout(False)
        Me.FRM_UPREG.PerformLayout()
        Me.TB_INT.ResumeLayout(False)
        Me.FRM_INT.ResumeLayout(False)
        Me.FRM_INT.PerformLayout()
        Me.TB_DNREG.ResumeLayout(False)
        Me.FRM_DNREG.ResumeLayout(False)
        Me.FRM_DNREG.PerformLayout()
        Me.TB_DNPIPE.ResumeLayout(False)
        Me.FRM_DNPIPE.ResumeLayout(False)
        Me.FRM_DNPIPE.PerformLayout()
        Me.TB_OUTLET.ResumeLayout(False)
        Me.FRM_OUTLET.ResumeLayout(False)
        Me.FRM_OUTLET.PerformLayout()
        Me.TB_COMP.ResumeLayout(False)
        Me.FRM_QCOMP.ResumeLayout(False)
        Me.FRM_QCOMP.PerformLayout()
        Me.FRM_PCOMP.ResumeLayout(False)
        Me.FRM_PCOMP.PerformLayout()
        Me.TB_DESIGN.ResumeLayout(False)
        Me.FRM_DESIGN.ResumeLayout(False)
        Me.FRM_DESIGN.PerformLayout()
        CType(Me.GRD_REQS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GRD_LIMITS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FRM_SCHEMA.ResumeLayout(False)
        Me.FRM_SCHEMA.PerformLayout()
        CType(Me.IMG_DN_GRAY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_UP_GRAY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
