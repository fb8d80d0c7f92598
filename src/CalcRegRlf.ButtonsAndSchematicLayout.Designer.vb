Partial Class CalcRegRlf
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcRegRlf))
        Me.LBL_OPLIMITS.Size = New System.Drawing.Size(145, 14)
        Me.LBL_OPLIMITS.TabIndex = 1
        Me.LBL_OPLIMITS.Text = "Intended Operational Limits..."
        '
        'LBL_MINREQS
        '
        Me.LBL_MINREQS.AutoSize = True
        Me.LBL_MINREQS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MINREQS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MINREQS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MINREQS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MINREQS.Location = New System.Drawing.Point(16, 180)
        Me.LBL_MINREQS.Name = "LBL_MINREQS"
        Me.LBL_MINREQS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MINREQS.Size = New System.Drawing.Size(299, 14)
        Me.LBL_MINREQS.TabIndex = 7
        Me.LBL_MINREQS.Text = "Minimum Pipe Strength && Flange-Body Rating Requirements..."
        '
        'LBL_DRAWING
        '
        Me.LBL_DRAWING.AutoSize = True
        Me.LBL_DRAWING.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DRAWING.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DRAWING.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DRAWING.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DRAWING.Location = New System.Drawing.Point(16, 144)
        Me.LBL_DRAWING.Name = "LBL_DRAWING"
        Me.LBL_DRAWING.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DRAWING.Size = New System.Drawing.Size(106, 14)
        Me.LBL_DRAWING.TabIndex = 4
        Me.LBL_DRAWING.Text = "Station Drawing File:"
        '
        'ShapeContainer10
        '
        Me.ShapeContainer10.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer10.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer10.Name = "ShapeContainer10"
        Me.ShapeContainer10.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._Line1_10, Me._Line1_5})
        Me.ShapeContainer10.Size = New System.Drawing.Size(733, 315)
        Me.ShapeContainer10.TabIndex = 0
        Me.ShapeContainer10.TabStop = False
        '
        '_Line1_10
        '
        Me._Line1_10.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line1_10.Enabled = False
        Me._Line1_10.Name = "_Line1_10"
        Me._Line1_10.X1 = 12
        Me._Line1_10.X2 = 718
        Me._Line1_10.Y1 = 116
        Me._Line1_10.Y2 = 116
        '
        '_Line1_5
        '
        Me._Line1_5.BorderColor = System.Drawing.SystemColors.WindowText
        Me._Line1_5.Enabled = False
        Me._Line1_5.Name = "_Line1_5"
        Me._Line1_5.X1 = 12
        Me._Line1_5.X2 = 718
        Me._Line1_5.Y1 = 159
        Me._Line1_5.Y2 = 159
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(160, 552)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(148, 25)
        Me.CMD_OPEN.TabIndex = 20
        Me.CMD_OPEN.Text = "&Open"
        Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
        Me.CMD_OPEN.UseVisualStyleBackColor = False
        '
        'CMD_CALC
        '
        Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 524)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(148, 25)
        Me.CMD_CALC.TabIndex = 14
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        '
        'CMD_PRINT
        '
        Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PRINT.Location = New System.Drawing.Point(464, 552)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(148, 25)
        Me.CMD_PRINT.TabIndex = 22
        Me.CMD_PRINT.Text = "&Print"
        Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print The Current Data & Results")
        Me.CMD_PRINT.UseVisualStyleBackColor = False
        '
        'CMD_SAVE
        '
        Me.CMD_SAVE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SAVE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SAVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SAVE.Location = New System.Drawing.Point(312, 552)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(148, 25)
        Me.CMD_SAVE.TabIndex = 21
        Me.CMD_SAVE.Text = "&Save"
        Me.TT.SetToolTip(Me.CMD_SAVE, "Click To Save The Current Data To A File")
        Me.CMD_SAVE.UseVisualStyleBackColor = False
        '
        'CMD_CLOSE
        '
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(616, 552)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(118, 25)
        Me.CMD_CLOSE.TabIndex = 23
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
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(738, 552)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 24
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LN_STK_GRAY, Me.LN_OUT_GRAY, Me.LN_INT_GRAY, Me.LN_SP_GRAY, Me.LN_SNS_DN1, Me.LN_SNS_UP2, Me.LN_SNS_DN2, Me.LN_SNS_UP1, Me.LN_OUT, Me.LN_STACK, Me.LN_INT, Me.LN_SUPPLY})
        Me.ShapeContainer1.Size = New System.Drawing.Size(755, 128)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'LN_STK_GRAY
        '
        Me.LN_STK_GRAY.BorderColor = System.Drawing.Color.Gray
        Me.LN_STK_GRAY.BorderWidth = 3
        Me.LN_STK_GRAY.Name = "LN_STK_GRAY"
        Me.LN_STK_GRAY.Visible = False
        Me.LN_STK_GRAY.X1 = 464
        Me.LN_STK_GRAY.X2 = 464
        Me.LN_STK_GRAY.Y1 = 47
        Me.LN_STK_GRAY.Y2 = 15
        '
        'LN_OUT_GRAY
        '
        Me.LN_OUT_GRAY.BorderColor = System.Drawing.Color.Gray
        Me.LN_OUT_GRAY.BorderWidth = 3
        Me.LN_OUT_GRAY.Name = "LN_OUT_GRAY"
        Me.LN_OUT_GRAY.Visible = False
        Me.LN_OUT_GRAY.X1 = 452
        Me.LN_OUT_GRAY.X2 = 608
        Me.LN_OUT_GRAY.Y1 = 87
        Me.LN_OUT_GRAY.Y2 = 87
        '
        'LN_INT_GRAY
        '
        Me.LN_INT_GRAY.BorderColor = System.Drawing.Color.Gray
        Me.LN_INT_GRAY.BorderWidth = 3
        Me.LN_INT_GRAY.Name = "LN_INT_GRAY"
        Me.LN_INT_GRAY.Visible = False
        Me.LN_INT_GRAY.X1 = 288
        Me.LN_INT_GRAY.X2 = 444
        Me.LN_INT_GRAY.Y1 = 87
        Me.LN_INT_GRAY.Y2 = 87
        '
        'LN_SP_GRAY
        '
        Me.LN_SP_GRAY.BorderColor = System.Drawing.Color.Gray
        Me.LN_SP_GRAY.BorderWidth = 3
        Me.LN_SP_GRAY.Name = "LN_SP_GRAY"
        Me.LN_SP_GRAY.Visible = False
        Me.LN_SP_GRAY.X1 = 88
        Me.LN_SP_GRAY.X2 = 244
        Me.LN_SP_GRAY.Y1 = 87
        Me.LN_SP_GRAY.Y2 = 87
        '
        'LN_SNS_DN1
        '
        Me.LN_SNS_DN1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_SNS_DN1.Name = "LN_SNS_DN1"
        Me.LN_SNS_DN1.X1 = 404
        Me.LN_SNS_DN1.X2 = 404
        Me.LN_SNS_DN1.Y1 = 67
        Me.LN_SNS_DN1.Y2 = 83
        '
        'LN_SNS_UP2
        '
        Me.LN_SNS_UP2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_SNS_UP2.Name = "LN_SNS_UP2"
        Me.LN_SNS_UP2.X1 = 316
        Me.LN_SNS_UP2.X2 = 316
        Me.LN_SNS_UP2.Y1 = 67
        Me.LN_SNS_UP2.Y2 = 83
        '
        'LN_SNS_DN2
        '
        Me.LN_SNS_DN2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_SNS_DN2.Name = "LN_SNS_DN2"
        Me.LN_SNS_DN2.X1 = 404
        Me.LN_SNS_DN2.X2 = 440
        Me.LN_SNS_DN2.Y1 = 67
        Me.LN_SNS_DN2.Y2 = 67
        '
        'LN_SNS_UP1
        '
        Me.LN_SNS_UP1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_SNS_UP1.Name = "LN_SNS_UP1"
        Me.LN_SNS_UP1.X1 = 280
        Me.LN_SNS_UP1.X2 = 316
        Me.LN_SNS_UP1.Y1 = 67
        Me.LN_SNS_UP1.Y2 = 67
        '
        'LN_OUT
        '
        Me.LN_OUT.BorderColor = System.Drawing.Color.Blue
        Me.LN_OUT.BorderWidth = 3
        Me.LN_OUT.Name = "LN_OUT"
        Me.LN_OUT.X1 = 452
        Me.LN_OUT.X2 = 608
        Me.LN_OUT.Y1 = 87
        Me.LN_OUT.Y2 = 87
        '
        'LN_STACK
        '
        Me.LN_STACK.BorderColor = System.Drawing.Color.Green
        Me.LN_STACK.BorderWidth = 3
        Me.LN_STACK.Name = "LN_STACK"
        Me.LN_STACK.X1 = 464
        Me.LN_STACK.X2 = 464
        Me.LN_STACK.Y1 = 47
        Me.LN_STACK.Y2 = 15
        '
        'LN_INT
        '
        Me.LN_INT.BorderColor = System.Drawing.Color.Blue
        Me.LN_INT.BorderWidth = 3
        Me.LN_INT.Name = "LN_INT"
        Me.LN_INT.X1 = 288
        Me.LN_INT.X2 = 444
        Me.LN_INT.Y1 = 87
        Me.LN_INT.Y2 = 87
        '
        'LN_SUPPLY
        '
        Me.LN_SUPPLY.BorderColor = System.Drawing.Color.Red
        Me.LN_SUPPLY.BorderWidth = 3
        Me.LN_SUPPLY.Name = "LN_SUPPLY"
        Me.LN_SUPPLY.X1 = 88
        Me.LN_SUPPLY.X2 = 244
        Me.LN_SUPPLY.Y1 = 87
        Me.LN_SUPPLY.Y2 = 87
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
        Me.FRM_SCHEMA.Controls.Add(Me.IMG_RLF_GRAY)
        Me.FRM_SCHEMA.Controls.Add(Me.IMG_REG_GRAY)
        Me.FRM_SCHEMA.Controls.Add(Me.IMG_RLFOPEN)
        Me.FRM_SCHEMA.Controls.Add(Me.IMG_REGFAIL)
        Me.FRM_SCHEMA.Controls.Add(Me.LBL_OUTLET)
        Me.FRM_SCHEMA.Controls.Add(Me.LBL_STACK)
        Me.FRM_SCHEMA.Controls.Add(Me.LBL_RLF)
        Me.FRM_SCHEMA.Controls.Add(Me.IMG_RLFCLOSED)
        Me.FRM_SCHEMA.Controls.Add(Me.IMG_REGNORM)
        Me.FRM_SCHEMA.Controls.Add(Me.LBL_REG)
        Me.FRM_SCHEMA.Controls.Add(Me.LBL_INT)
        Me.FRM_SCHEMA.Controls.Add(Me.LBL_SUPPLY)
        Me.FRM_SCHEMA.Controls.Add(Me.ShapeContainer1)
        Me.FRM_SCHEMA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_SCHEMA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_SCHEMA.Location = New System.Drawing.Point(8, 4)
        Me.FRM_SCHEMA.Name = "FRM_SCHEMA"
        Me.FRM_SCHEMA.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_SCHEMA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_SCHEMA.Size = New System.Drawing.Size(755, 141)
        Me.FRM_SCHEMA.TabIndex = 0
        Me.FRM_SCHEMA.TabStop = False
        Me.FRM_SCHEMA.Text = "Schematic..."
        '
        'IMG_RLF_GRAY
        '
        Me.IMG_RLF_GRAY.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_RLF_GRAY.Image = CType(resources.GetObject("IMG_RLF_GRAY.Image"), System.Drawing.Image)
        Me.IMG_RLF_GRAY.Location = New System.Drawing.Point(436, 64)
        Me.IMG_RLF_GRAY.Name = "IMG_RLF_GRAY"
        Me.IMG_RLF_GRAY.Size = New System.Drawing.Size(32, 32)
        Me.IMG_RLF_GRAY.TabIndex = 113
        Me.IMG_RLF_GRAY.TabStop = False
        Me.IMG_RLF_GRAY.Visible = False
        '
        'IMG_REG_GRAY
        '
        Me.IMG_REG_GRAY.Cursor = System.Windows.Forms.Cursors.Default
        Me.IMG_REG_GRAY.Image = CType(resources.GetObject("IMG_REG_GRAY.Image"), System.Drawing.Image)
        Me.IMG_REG_GRAY.Location = New System.Drawing.Point(252, 80)
        Me.IMG_REG_GRAY.Name = "IMG_REG_GRAY"
        Me.IMG_REG_GRAY.Size = New System.Drawing.Size(32, 32)
        Me.IMG_REG_GRAY.TabIndex = 112
        Me.IMG_REG_GRAY.TabStop = False
        Me.IMG_REG_GRAY.Visible = False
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
        'CalcRegRlf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(770, 596)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_BASE)
        Me.Controls.Add(Me.FRM_SCHEMA)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.TAB)
        Me.Controls.Add(Me.CMD_OPEN)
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
        Me.Name = "CalcRegRlf"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Regulator & Relief Valve System..."
        CType(Me.IMG_RLFOPEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_REGFAIL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_RLFCLOSED, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_REGNORM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TAB.ResumeLayout(False)
        Me.TB_GENERAL.ResumeLayout(False)
        Me.FRM_GENERAL.ResumeLayout(False)
        Me.FRM_GENERAL.PerformLayout()
        Me.TB_SUPPLY.ResumeLayout(False)
        Me.FRM_SUPPLY.ResumeLayout(False)
        Me.FRM_SUPPLY.PerformLayout()
        Me.TB_REG.ResumeLayout(False)
        Me.FRM_REG.ResumeLayout(False)
        Me.FRM_REG.PerformLayout()
        Me.TB_INT.ResumeLayout(False)
        Me.FRM_INT.ResumeLayout(False)
        Me.FRM_INT.PerformLayout()
        Me.TB_RLF.ResumeLayout(False)
        Me.FRM_RLF.ResumeLayout(False)
        Me.FRM_RLF.PerformLayout()
        Me.TB_STACK.ResumeLayout(False)
        Me.FRM_STACK.ResumeLayout(False)
        Me.FRM_STACK.PerformLayout()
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
        CType(Me.IMG_RLF_GRAY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IMG_REG_GRAY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
