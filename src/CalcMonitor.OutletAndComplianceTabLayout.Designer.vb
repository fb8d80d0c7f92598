Partial Class CalcMonitor
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.DAT_PIN_O.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PIN_O.Location = New System.Drawing.Point(164, 220)
        Me.DAT_PIN_O.MaxLength = 0
        Me.DAT_PIN_O.Multiline = True
        Me.DAT_PIN_O.Name = "DAT_PIN_O"
        Me.DAT_PIN_O.ReadOnly = True
        Me.DAT_PIN_O.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PIN_O.Size = New System.Drawing.Size(169, 22)
        Me.DAT_PIN_O.TabIndex = 13
        Me.DAT_PIN_O.TabStop = False
        Me.TT.SetToolTip(Me.DAT_PIN_O, "Calculated Value")
        '
        'DAT_POUT_O
        '
        Me.DAT_POUT_O.AcceptsReturn = True
        Me.DAT_POUT_O.BackColor = System.Drawing.Color.Yellow
        Me.DAT_POUT_O.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_POUT_O.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_POUT_O.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_POUT_O.Location = New System.Drawing.Point(164, 244)
        Me.DAT_POUT_O.MaxLength = 0
        Me.DAT_POUT_O.Multiline = True
        Me.DAT_POUT_O.Name = "DAT_POUT_O"
        Me.DAT_POUT_O.ReadOnly = True
        Me.DAT_POUT_O.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_POUT_O.Size = New System.Drawing.Size(169, 22)
        Me.DAT_POUT_O.TabIndex = 15
        Me.DAT_POUT_O.TabStop = False
        Me.TT.SetToolTip(Me.DAT_POUT_O, "Calculated Value")
        '
        'CMD_CLR_O
        '
        Me.CMD_CLR_O.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLR_O.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLR_O.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLR_O.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLR_O.Location = New System.Drawing.Point(181, 144)
        Me.CMD_CLR_O.Name = "CMD_CLR_O"
        Me.CMD_CLR_O.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLR_O.Size = New System.Drawing.Size(153, 25)
        Me.CMD_CLR_O.TabIndex = 6
        Me.CMD_CLR_O.Text = "Clear"
        Me.TT.SetToolTip(Me.CMD_CLR_O, "Click To Clear The List")
        Me.CMD_CLR_O.UseVisualStyleBackColor = False
        '
        'CMD_INS_O
        '
        Me.CMD_INS_O.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INS_O.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INS_O.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INS_O.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INS_O.Location = New System.Drawing.Point(24, 144)
        Me.CMD_INS_O.Name = "CMD_INS_O"
        Me.CMD_INS_O.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INS_O.Size = New System.Drawing.Size(153, 25)
        Me.CMD_INS_O.TabIndex = 5
        Me.CMD_INS_O.Text = "Insert"
        Me.TT.SetToolTip(Me.CMD_INS_O, "Click To Insert An Item To The List")
        Me.CMD_INS_O.UseVisualStyleBackColor = False
        '
        'CMD_DEL_O
        '
        Me.CMD_DEL_O.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_DEL_O.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_DEL_O.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_DEL_O.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_DEL_O.Location = New System.Drawing.Point(181, 119)
        Me.CMD_DEL_O.Name = "CMD_DEL_O"
        Me.CMD_DEL_O.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_DEL_O.Size = New System.Drawing.Size(153, 25)
        Me.CMD_DEL_O.TabIndex = 4
        Me.CMD_DEL_O.Text = "Delete"
        Me.TT.SetToolTip(Me.CMD_DEL_O, "Click To Delete The Selected Item From The List")
        Me.CMD_DEL_O.UseVisualStyleBackColor = False
        '
        'CMD_ADD_O
        '
        Me.CMD_ADD_O.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_ADD_O.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ADD_O.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ADD_O.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ADD_O.Location = New System.Drawing.Point(24, 119)
        Me.CMD_ADD_O.Name = "CMD_ADD_O"
        Me.CMD_ADD_O.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ADD_O.Size = New System.Drawing.Size(153, 25)
        Me.CMD_ADD_O.TabIndex = 3
        Me.CMD_ADD_O.Text = "Add"
        Me.TT.SetToolTip(Me.CMD_ADD_O, "Click To Add An Item To The List")
        Me.CMD_ADD_O.UseVisualStyleBackColor = False
        '
        'COMP_OUT
        '
        Me.COMP_OUT.BackColor = System.Drawing.SystemColors.Window
        Me.COMP_OUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.COMP_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMP_OUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.COMP_OUT.ItemHeight = 14
        Me.COMP_OUT.Location = New System.Drawing.Point(24, 36)
        Me.COMP_OUT.Name = "COMP_OUT"
        Me.COMP_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.COMP_OUT.Size = New System.Drawing.Size(309, 74)
        Me.COMP_OUT.TabIndex = 2
        Me.TT.SetToolTip(Me.COMP_OUT, "Use The Command Buttons Below To Edit The List Or Double-Click An Item")
        '
        'UNIT_LST_QUS
        '
        Me.UNIT_LST_QUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_QUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_QUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_QUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_QUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_QUS.Location = New System.Drawing.Point(620, 36)
        Me.UNIT_LST_QUS.Name = "UNIT_LST_QUS"
        Me.UNIT_LST_QUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_QUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_QUS.TabIndex = 10
        Me.TT.SetToolTip(Me.UNIT_LST_QUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_Q_O
        '
        Me.DAT_Q_O.AcceptsReturn = True
        Me.DAT_Q_O.BackColor = System.Drawing.Color.Yellow
        Me.DAT_Q_O.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q_O.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q_O.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q_O.Location = New System.Drawing.Point(164, 292)
        Me.DAT_Q_O.MaxLength = 0
        Me.DAT_Q_O.Multiline = True
        Me.DAT_Q_O.Name = "DAT_Q_O"
        Me.DAT_Q_O.ReadOnly = True
        Me.DAT_Q_O.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q_O.Size = New System.Drawing.Size(169, 22)
        Me.DAT_Q_O.TabIndex = 19
        Me.DAT_Q_O.TabStop = False
        Me.TT.SetToolTip(Me.DAT_Q_O, "Calculated Value")
        '
        'DAT_VEL_O
        '
        Me.DAT_VEL_O.AcceptsReturn = True
        Me.DAT_VEL_O.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VEL_O.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VEL_O.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VEL_O.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VEL_O.Location = New System.Drawing.Point(540, 220)
        Me.DAT_VEL_O.MaxLength = 0
        Me.DAT_VEL_O.Multiline = True
        Me.DAT_VEL_O.Name = "DAT_VEL_O"
        Me.DAT_VEL_O.ReadOnly = True
        Me.DAT_VEL_O.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VEL_O.Size = New System.Drawing.Size(169, 22)
        Me.DAT_VEL_O.TabIndex = 21
        Me.DAT_VEL_O.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VEL_O, "Calculated Value")
        '
        'DAT_TF_O
        '
        Me.DAT_TF_O.AcceptsReturn = True
        Me.DAT_TF_O.BackColor = System.Drawing.Color.Yellow
        Me.DAT_TF_O.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TF_O.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TF_O.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TF_O.Location = New System.Drawing.Point(164, 268)
        Me.DAT_TF_O.MaxLength = 0
        Me.DAT_TF_O.Multiline = True
        Me.DAT_TF_O.Name = "DAT_TF_O"
        Me.DAT_TF_O.ReadOnly = True
        Me.DAT_TF_O.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TF_O.Size = New System.Drawing.Size(169, 22)
        Me.DAT_TF_O.TabIndex = 17
        Me.DAT_TF_O.TabStop = False
        Me.TT.SetToolTip(Me.DAT_TF_O, "Calculated Value")
        '
        'LBL_Q_O
        '
        Me.LBL_Q_O.AutoSize = True
        Me.LBL_Q_O.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Q_O.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Q_O.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Q_O.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Q_O.Location = New System.Drawing.Point(24, 296)
        Me.LBL_Q_O.Name = "LBL_Q_O"
        Me.LBL_Q_O.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Q_O.Size = New System.Drawing.Size(59, 14)
        Me.LBL_Q_O.TabIndex = 18
        Me.LBL_Q_O.Text = "Flow Rate:"
        '
        'LBL_CALC_O
        '
        Me.LBL_CALC_O.AutoSize = True
        Me.LBL_CALC_O.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC_O.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC_O.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC_O.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC_O.Location = New System.Drawing.Point(16, 204)
        Me.LBL_CALC_O.Name = "LBL_CALC_O"
        Me.LBL_CALC_O.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC_O.Size = New System.Drawing.Size(102, 14)
        Me.LBL_CALC_O.TabIndex = 11
        Me.LBL_CALC_O.Text = "Calculated Values..."
        '
        'LBL_COND_O
        '
        Me.LBL_COND_O.AutoSize = True
        Me.LBL_COND_O.BackColor = System.Drawing.Color.Transparent
        Me.LBL_COND_O.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_COND_O.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COND_O.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_COND_O.Location = New System.Drawing.Point(384, 16)
        Me.LBL_COND_O.Name = "LBL_COND_O"
        Me.LBL_COND_O.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_COND_O.Size = New System.Drawing.Size(93, 14)
        Me.LBL_COND_O.TabIndex = 7
        Me.LBL_COND_O.Text = "Flow Conditions..."
        '
        'LBL_QREQ
        '
        Me.LBL_QREQ.AutoSize = True
        Me.LBL_QREQ.BackColor = System.Drawing.Color.Transparent
        Me.LBL_QREQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_QREQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_QREQ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_QREQ.Location = New System.Drawing.Point(392, 40)
        Me.LBL_QREQ.Name = "LBL_QREQ"
        Me.LBL_QREQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_QREQ.Size = New System.Drawing.Size(105, 14)
        Me.LBL_QREQ.TabIndex = 8
        Me.LBL_QREQ.Text = "Required Flow Rate:"
        '
        'LBL_PIN_O
        '
        Me.LBL_PIN_O.AutoSize = True
        Me.LBL_PIN_O.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PIN_O.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PIN_O.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PIN_O.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PIN_O.Location = New System.Drawing.Point(24, 224)
        Me.LBL_PIN_O.Name = "LBL_PIN_O"
        Me.LBL_PIN_O.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PIN_O.Size = New System.Drawing.Size(76, 14)
        Me.LBL_PIN_O.TabIndex = 12
        Me.LBL_PIN_O.Text = "Inlet Pressure:"
        '
        'LBL_POUT_O
        '
        Me.LBL_POUT_O.AutoSize = True
        Me.LBL_POUT_O.BackColor = System.Drawing.Color.Transparent
        Me.LBL_POUT_O.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_POUT_O.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_POUT_O.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_POUT_O.Location = New System.Drawing.Point(24, 248)
        Me.LBL_POUT_O.Name = "LBL_POUT_O"
        Me.LBL_POUT_O.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_POUT_O.Size = New System.Drawing.Size(85, 14)
        Me.LBL_POUT_O.TabIndex = 14
        Me.LBL_POUT_O.Text = "Outlet Pressure:"
        '
        'LBL_COMP_O
        '
        Me.LBL_COMP_O.AutoSize = True
        Me.LBL_COMP_O.BackColor = System.Drawing.Color.Transparent
        Me.LBL_COMP_O.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_COMP_O.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_COMP_O.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_COMP_O.Location = New System.Drawing.Point(16, 16)
        Me.LBL_COMP_O.Name = "LBL_COMP_O"
        Me.LBL_COMP_O.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_COMP_O.Size = New System.Drawing.Size(76, 14)
        Me.LBL_COMP_O.TabIndex = 1
        Me.LBL_COMP_O.Text = "Components..."
        '
        'LBL_VEL_O
        '
        Me.LBL_VEL_O.AutoSize = True
        Me.LBL_VEL_O.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VEL_O.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VEL_O.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VEL_O.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VEL_O.Location = New System.Drawing.Point(392, 224)
        Me.LBL_VEL_O.Name = "LBL_VEL_O"
        Me.LBL_VEL_O.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VEL_O.Size = New System.Drawing.Size(95, 14)
        Me.LBL_VEL_O.TabIndex = 20
        Me.LBL_VEL_O.Text = "Maximum Velocity:"
        '
        'LBL_TF_O
        '
        Me.LBL_TF_O.AutoSize = True
        Me.LBL_TF_O.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TF_O.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TF_O.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TF_O.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TF_O.Location = New System.Drawing.Point(24, 272)
        Me.LBL_TF_O.Name = "LBL_TF_O"
        Me.LBL_TF_O.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TF_O.Size = New System.Drawing.Size(111, 14)
        Me.LBL_TF_O.TabIndex = 16
        Me.LBL_TF_O.Text = "Flowing Temperature:"
        '
        'ShapeContainer8
        '
        Me.ShapeContainer8.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer8.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer8.Name = "ShapeContainer8"
        Me.ShapeContainer8.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._ln_13, Me._ln_8})
        Me.ShapeContainer8.Size = New System.Drawing.Size(733, 343)
        Me.ShapeContainer8.TabIndex = 0
        Me.ShapeContainer8.TabStop = False
        '
        '_ln_13
        '
        Me._ln_13.BorderColor = System.Drawing.SystemColors.WindowText
        Me._ln_13.Enabled = False
        Me._ln_13.Name = "_ln_13"
        Me._ln_13.X1 = 362
        Me._ln_13.X2 = 362
        Me._ln_13.Y1 = 3
        Me._ln_13.Y2 = 169
        '
        '_ln_8
        '
        Me._ln_8.BorderColor = System.Drawing.SystemColors.WindowText
        Me._ln_8.Enabled = False
        Me._ln_8.Name = "_ln_8"
        Me._ln_8.X1 = 12
        Me._ln_8.X2 = 713
        Me._ln_8.Y1 = 179
        Me._ln_8.Y2 = 179
        '
        'TB_COMP
        '
        Me.TB_COMP.Controls.Add(Me.FRM_QCOMP)
        Me.TB_COMP.Controls.Add(Me.FRM_PCOMP)
        Me.TB_COMP.Location = New System.Drawing.Point(4, 22)
        Me.TB_COMP.Name = "TB_COMP"
        Me.TB_COMP.Size = New System.Drawing.Size(747, 367)
        Me.TB_COMP.TabIndex = 7
        Me.TB_COMP.Text = "Compliance"
        '
        'FRM_QCOMP
        '
        Me.FRM_QCOMP.Controls.Add(Me.DAT_MAXCAP)
        Me.FRM_QCOMP.Controls.Add(Me.DAT_REQCAP)
        Me.FRM_QCOMP.Controls.Add(Me.LBL_MAXCAP)
        Me.FRM_QCOMP.Controls.Add(Me.LBL_REQCAP)
        Me.FRM_QCOMP.Location = New System.Drawing.Point(8, 4)
        Me.FRM_QCOMP.Name = "FRM_QCOMP"
        Me.FRM_QCOMP.Size = New System.Drawing.Size(733, 57)
        Me.FRM_QCOMP.TabIndex = 1
        Me.FRM_QCOMP.TabStop = False
        Me.FRM_QCOMP.Text = "Capacity..."
        '
        'DAT_MAXCAP
        '
        Me.DAT_MAXCAP.AcceptsReturn = True
        Me.DAT_MAXCAP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_MAXCAP.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_MAXCAP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAXCAP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAXCAP.Location = New System.Drawing.Point(160, 20)
        Me.DAT_MAXCAP.MaxLength = 0
        Me.DAT_MAXCAP.Multiline = True
        Me.DAT_MAXCAP.Name = "DAT_MAXCAP"
        Me.DAT_MAXCAP.ReadOnly = True
        Me.DAT_MAXCAP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAXCAP.Size = New System.Drawing.Size(169, 22)
        Me.DAT_MAXCAP.TabIndex = 7
        Me.DAT_MAXCAP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_MAXCAP, "Calculated Value")
        '
        'DAT_REQCAP
        '
        Me.DAT_REQCAP.AcceptsReturn = True
        Me.DAT_REQCAP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_REQCAP.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_REQCAP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_REQCAP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_REQCAP.Location = New System.Drawing.Point(540, 20)
        Me.DAT_REQCAP.MaxLength = 0
        Me.DAT_REQCAP.Multiline = True
        Me.DAT_REQCAP.Name = "DAT_REQCAP"
        Me.DAT_REQCAP.ReadOnly = True
        Me.DAT_REQCAP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_REQCAP.Size = New System.Drawing.Size(169, 22)
        Me.DAT_REQCAP.TabIndex = 9
        Me.DAT_REQCAP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_REQCAP, "Calculated Value")
        '
        'LBL_MAXCAP
        '
        Me.LBL_MAXCAP.AutoSize = True
        Me.LBL_MAXCAP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXCAP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXCAP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXCAP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAXCAP.Location = New System.Drawing.Point(16, 24)
        Me.LBL_MAXCAP.Name = "LBL_MAXCAP"
        Me.LBL_MAXCAP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXCAP.Size = New System.Drawing.Size(90, 14)
        Me.LBL_MAXCAP.TabIndex = 6
        Me.LBL_MAXCAP.Text = "Maximum Station:"
        Me.TT.SetToolTip(Me.LBL_MAXCAP, "Click To Indicate As Calculated Item")
        '
        'LBL_REQCAP
        '
        Me.LBL_REQCAP.AutoSize = True
        Me.LBL_REQCAP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_REQCAP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_REQCAP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_REQCAP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_REQCAP.Location = New System.Drawing.Point(480, 24)
        Me.LBL_REQCAP.Name = "LBL_REQCAP"
        Me.LBL_REQCAP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_REQCAP.Size = New System.Drawing.Size(53, 14)
        Me.LBL_REQCAP.TabIndex = 8
        Me.LBL_REQCAP.Text = "Required:"
        Me.LBL_REQCAP.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FRM_PCOMP
        '
        Me.FRM_PCOMP.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_PCOMP.Controls.Add(Me.LST_CODE)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_CODE)
        Me.FRM_PCOMP.Controls.Add(Me.CMD_BACK8)
        Me.FRM_PCOMP.Controls.Add(Me.CMD_NEXT8)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_PMAOPDN)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_PMAOPUP)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_PMAOPINT)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_CALCDN)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_CALCUP)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_CALCINT)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_ALLOWDN)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_ALLOWUP)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_ALLOWINT)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_MAOPINT)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_MAOPUP)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_MAOPDN)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_MAOPOUT)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_ALLOWOUT)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_CALCOUT)
        Me.FRM_PCOMP.Controls.Add(Me.DAT_PMAOPOUT)
        Me.FRM_PCOMP.Controls.Add(Me.UNITS_MAOP3)
        Me.FRM_PCOMP.Controls.Add(Me.UNITS_MAOP2)
        Me.FRM_PCOMP.Controls.Add(Me.UNITS_MAOP1)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_PMAOP)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_MAXCALC)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_ALLOW)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_MAOPINT)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_MAOPUP)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_MAOP)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_MAOPDN)
        Me.FRM_PCOMP.Controls.Add(Me.LBL_MAOPOUT)
        Me.FRM_PCOMP.Controls.Add(Me.UNITS_MAOP4)
        Me.FRM_PCOMP.Controls.Add(Me.ShapeContainer9)
        Me.FRM_PCOMP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_PCOMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_PCOMP.Location = New System.Drawing.Point(8, 64)
        Me.FRM_PCOMP.Name = "FRM_PCOMP"
        Me.FRM_PCOMP.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_PCOMP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_PCOMP.Size = New System.Drawing.Size(733, 296)
        Me.FRM_PCOMP.TabIndex = 0
        Me.FRM_PCOMP.TabStop = False
        Me.FRM_PCOMP.Text = "Pressure..."
        '
        'LST_CODE
        '
        Me.LST_CODE.BackColor = System.Drawing.SystemColors.Window
        Me.LST_CODE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_CODE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_CODE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_CODE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_CODE.Location = New System.Drawing.Point(160, 20)
        Me.LST_CODE.Name = "LST_CODE"
        Me.LST_CODE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_CODE.Size = New System.Drawing.Size(549, 22)
        Me.LST_CODE.TabIndex = 2
        Me.TT.SetToolTip(Me.LST_CODE, "Select An Item From The List")
        '
        'LBL_CODE
        '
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
        '
        'CMD_BACK8
        '
        Me.CMD_BACK8.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BACK8.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BACK8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BACK8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BACK8.Location = New System.Drawing.Point(16, 260)
        Me.CMD_BACK8.Name = "CMD_BACK8"
        Me.CMD_BACK8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BACK8.Size = New System.Drawing.Size(57, 25)
        Me.CMD_BACK8.TabIndex = 35
        Me.CMD_BACK8.Text = "<Bac&k"
        Me.TT.SetToolTip(Me.CMD_BACK8, "Click To Display The Previous Data Tab")
        Me.CMD_BACK8.UseVisualStyleBackColor = False
        '
        'CMD_NEXT8
        '
        Me.CMD_NEXT8.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT8.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT8.Location = New System.Drawing.Point(652, 260)
        Me.CMD_NEXT8.Name = "CMD_NEXT8"
        Me.CMD_NEXT8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT8.Size = New System.Drawing.Size(57, 25)
        Me.CMD_NEXT8.TabIndex = 36
        Me.CMD_NEXT8.Text = "Ne&xt>"
        Me.TT.SetToolTip(Me.CMD_NEXT8, "Click To Display The Next Data Tab")
        Me.CMD_NEXT8.UseVisualStyleBackColor = False
        '
        'DAT_PMAOPDN
        '
        Me.DAT_PMAOPDN.AcceptsReturn = True
        Me.DAT_PMAOPDN.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PMAOPDN.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_PMAOPDN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PMAOPDN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PMAOPDN.Location = New System.Drawing.Point(636, 128)
        Me.DAT_PMAOPDN.MaxLength = 0
        Me.DAT_PMAOPDN.Multiline = True
        Me.DAT_PMAOPDN.Name = "DAT_PMAOPDN"
        Me.DAT_PMAOPDN.ReadOnly = True
        Me.DAT_PMAOPDN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PMAOPDN.Size = New System.Drawing.Size(73, 22)
        Me.DAT_PMAOPDN.TabIndex = 33
        Me.DAT_PMAOPDN.TabStop = False
        Me.TT.SetToolTip(Me.DAT_PMAOPDN, "Calculated Value")
        '
        'DAT_PMAOPUP
        '
        Me.DAT_PMAOPUP.AcceptsReturn = True
        Me.DAT_PMAOPUP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PMAOPUP.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_PMAOPUP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PMAOPUP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PMAOPUP.Location = New System.Drawing.Point(636, 80)
        Me.DAT_PMAOPUP.MaxLength = 0
        Me.DAT_PMAOPUP.Multiline = True
        Me.DAT_PMAOPUP.Name = "DAT_PMAOPUP"
        Me.DAT_PMAOPUP.ReadOnly = True
        Me.DAT_PMAOPUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PMAOPUP.Size = New System.Drawing.Size(73, 22)
        Me.DAT_PMAOPUP.TabIndex = 31
        Me.DAT_PMAOPUP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_PMAOPUP, "Calculated Value")
        '
        'DAT_PMAOPINT
        '
        Me.DAT_PMAOPINT.AcceptsReturn = True
        Me.DAT_PMAOPINT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PMAOPINT.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_PMAOPINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PMAOPINT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PMAOPINT.Location = New System.Drawing.Point(636, 104)
        Me.DAT_PMAOPINT.MaxLength = 0
        Me.DAT_PMAOPINT.Multiline = True
        Me.DAT_PMAOPINT.Name = "DAT_PMAOPINT"
        Me.DAT_PMAOPINT.ReadOnly = True
        Me.DAT_PMAOPINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PMAOPINT.Size = New System.Drawing.Size(73, 22)
        Me.DAT_PMAOPINT.TabIndex = 32
        Me.DAT_PMAOPINT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_PMAOPINT, "Calculated Value")
        '
        'DAT_CALCDN
        '
        Me.DAT_CALCDN.AcceptsReturn = True
        Me.DAT_CALCDN.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CALCDN.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_CALCDN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CALCDN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CALCDN.Location = New System.Drawing.Point(476, 128)
        Me.DAT_CALCDN.MaxLength = 0
        Me.DAT_CALCDN.Multiline = True
        Me.DAT_CALCDN.Name = "DAT_CALCDN"
        Me.DAT_CALCDN.ReadOnly = True
        Me.DAT_CALCDN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CALCDN.Size = New System.Drawing.Size(159, 22)
        Me.DAT_CALCDN.TabIndex = 28
        Me.DAT_CALCDN.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CALCDN, "Calculated Value")
        '
        'DAT_CALCUP
        '
        Me.DAT_CALCUP.AcceptsReturn = True
        Me.DAT_CALCUP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CALCUP.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_CALCUP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CALCUP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CALCUP.Location = New System.Drawing.Point(476, 80)
        Me.DAT_CALCUP.MaxLength = 0
        Me.DAT_CALCUP.Multiline = True
        Me.DAT_CALCUP.Name = "DAT_CALCUP"
        Me.DAT_CALCUP.ReadOnly = True
        Me.DAT_CALCUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CALCUP.Size = New System.Drawing.Size(159, 22)
        Me.DAT_CALCUP.TabIndex = 26
        Me.DAT_CALCUP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CALCUP, "Calculated Value")
        '
        'DAT_CALCINT
        '
        Me.DAT_CALCINT.AcceptsReturn = True
        Me.DAT_CALCINT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CALCINT.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_CALCINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CALCINT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CALCINT.Location = New System.Drawing.Point(476, 104)
        Me.DAT_CALCINT.MaxLength = 0
        Me.DAT_CALCINT.Multiline = True
        Me.DAT_CALCINT.Name = "DAT_CALCINT"
        Me.DAT_CALCINT.ReadOnly = True
        Me.DAT_CALCINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CALCINT.Size = New System.Drawing.Size(159, 22)
        Me.DAT_CALCINT.TabIndex = 27
        Me.DAT_CALCINT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CALCINT, "Calculated Value")
        '
        'DAT_ALLOWDN
        '
        Me.DAT_ALLOWDN.AcceptsReturn = True
        Me.DAT_ALLOWDN.BackColor = System.Drawing.Color.Yellow
        Me.DAT_ALLOWDN.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_ALLOWDN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ALLOWDN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ALLOWDN.Location = New System.Drawing.Point(316, 128)
        Me.DAT_ALLOWDN.MaxLength = 0
        Me.DAT_ALLOWDN.Multiline = True
        Me.DAT_ALLOWDN.Name = "DAT_ALLOWDN"
        Me.DAT_ALLOWDN.ReadOnly = True
        Me.DAT_ALLOWDN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ALLOWDN.Size = New System.Drawing.Size(159, 22)
        Me.DAT_ALLOWDN.TabIndex = 23
        Me.DAT_ALLOWDN.TabStop = False
        Me.TT.SetToolTip(Me.DAT_ALLOWDN, "Calculated Value")
        '
        'DAT_ALLOWUP
        '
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
        Me.DAT_ALLOWUP.Size = New System.Drawing.Size(159, 22)
        Me.DAT_ALLOWUP.TabIndex = 21
        Me.DAT_ALLOWUP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_ALLOWUP, "Calculated Value")
        '
        'DAT_ALLOWINT
        '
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
        Me.DAT_ALLOWINT.Size = New System.Drawing.Size(159, 22)
        Me.DAT_ALLOWINT.TabIndex = 22
        Me.DAT_ALLOWINT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_ALLOWINT, "Calculated Value")
        '
        'DAT_MAOPINT
        '
        Me.DAT_MAOPINT.AcceptsReturn = True
        Me.DAT_MAOPINT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_MAOPINT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAOPINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAOPINT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAOPINT.Location = New System.Drawing.Point(160, 104)
        Me.DAT_MAOPINT.MaxLength = 0
        Me.DAT_MAOPINT.Multiline = True
        Me.DAT_MAOPINT.Name = "DAT_MAOPINT"
        Me.DAT_MAOPINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAOPINT.Size = New System.Drawing.Size(65, 22)
        Me.DAT_MAOPINT.TabIndex = 12
        Me.TT.SetToolTip(Me.DAT_MAOPINT, "Type A Value")
        '
        'DAT_MAOPUP
        '
        Me.DAT_MAOPUP.AcceptsReturn = True
        Me.DAT_MAOPUP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_MAOPUP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAOPUP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAOPUP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAOPUP.Location = New System.Drawing.Point(160, 80)
        Me.DAT_MAOPUP.MaxLength = 0
        Me.DAT_MAOPUP.Multiline = True
        Me.DAT_MAOPUP.Name = "DAT_MAOPUP"
        Me.DAT_MAOPUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAOPUP.Size = New System.Drawing.Size(65, 22)
        Me.DAT_MAOPUP.TabIndex = 9
        Me.TT.SetToolTip(Me.DAT_MAOPUP, "Type A Value")
        '
        'DAT_MAOPDN
        '
        Me.DAT_MAOPDN.AcceptsReturn = True
        Me.DAT_MAOPDN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_MAOPDN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAOPDN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAOPDN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAOPDN.Location = New System.Drawing.Point(160, 128)
        Me.DAT_MAOPDN.MaxLength = 0
        Me.DAT_MAOPDN.Multiline = True
        Me.DAT_MAOPDN.Name = "DAT_MAOPDN"
        Me.DAT_MAOPDN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAOPDN.Size = New System.Drawing.Size(65, 22)
        Me.DAT_MAOPDN.TabIndex = 15
        Me.TT.SetToolTip(Me.DAT_MAOPDN, "Type A Value")
        '
        'DAT_MAOPOUT
        '
        Me.DAT_MAOPOUT.AcceptsReturn = True
        Me.DAT_MAOPOUT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_MAOPOUT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAOPOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAOPOUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAOPOUT.Location = New System.Drawing.Point(160, 152)
        Me.DAT_MAOPOUT.MaxLength = 0
        Me.DAT_MAOPOUT.Multiline = True
        Me.DAT_MAOPOUT.Name = "DAT_MAOPOUT"
        Me.DAT_MAOPOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAOPOUT.Size = New System.Drawing.Size(65, 22)
        Me.DAT_MAOPOUT.TabIndex = 18
        Me.TT.SetToolTip(Me.DAT_MAOPOUT, "Type A Value")
        '
        'DAT_ALLOWOUT
        '
        Me.DAT_ALLOWOUT.AcceptsReturn = True
        Me.DAT_ALLOWOUT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_ALLOWOUT.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_ALLOWOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ALLOWOUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ALLOWOUT.Location = New System.Drawing.Point(316, 152)
        Me.DAT_ALLOWOUT.MaxLength = 0
        Me.DAT_ALLOWOUT.Multiline = True
        Me.DAT_ALLOWOUT.Name = "DAT_ALLOWOUT"
        Me.DAT_ALLOWOUT.ReadOnly = True
        Me.DAT_ALLOWOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ALLOWOUT.Size = New System.Drawing.Size(159, 22)
        Me.DAT_ALLOWOUT.TabIndex = 24
        Me.DAT_ALLOWOUT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_ALLOWOUT, "Calculated Value")
        '
        'DAT_CALCOUT
        '
        Me.DAT_CALCOUT.AcceptsReturn = True
        Me.DAT_CALCOUT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CALCOUT.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_CALCOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CALCOUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CALCOUT.Location = New System.Drawing.Point(476, 152)
        Me.DAT_CALCOUT.MaxLength = 0
        Me.DAT_CALCOUT.Multiline = True
        Me.DAT_CALCOUT.Name = "DAT_CALCOUT"
        Me.DAT_CALCOUT.ReadOnly = True
        Me.DAT_CALCOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CALCOUT.Size = New System.Drawing.Size(159, 22)
        Me.DAT_CALCOUT.TabIndex = 29
        Me.DAT_CALCOUT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CALCOUT, "Calculated Value")
        '
        'DAT_PMAOPOUT
        '
        Me.DAT_PMAOPOUT.AcceptsReturn = True
        Me.DAT_PMAOPOUT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_PMAOPOUT.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.DAT_PMAOPOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PMAOPOUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PMAOPOUT.Location = New System.Drawing.Point(636, 152)
        Me.DAT_PMAOPOUT.MaxLength = 0
        Me.DAT_PMAOPOUT.Multiline = True
        Me.DAT_PMAOPOUT.Name = "DAT_PMAOPOUT"
        Me.DAT_PMAOPOUT.ReadOnly = True
        Me.DAT_PMAOPOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PMAOPOUT.Size = New System.Drawing.Size(73, 22)
        Me.DAT_PMAOPOUT.TabIndex = 34
        Me.DAT_PMAOPOUT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_PMAOPOUT, "Calculated Value")
        '
        'UNITS_MAOP3
        '
        Me.UNITS_MAOP3.AutoSize = True
        Me.UNITS_MAOP3.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_MAOP3.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_MAOP3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_MAOP3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_MAOP3.Location = New System.Drawing.Point(232, 132)
        Me.UNITS_MAOP3.Name = "UNITS_MAOP3"
        Me.UNITS_MAOP3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_MAOP3.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_MAOP3.TabIndex = 16
        Me.UNITS_MAOP3.Text = "UNITS"
        '
        'UNITS_MAOP2
        '
        Me.UNITS_MAOP2.AutoSize = True
        Me.UNITS_MAOP2.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_MAOP2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_MAOP2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_MAOP2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_MAOP2.Location = New System.Drawing.Point(232, 108)
        Me.UNITS_MAOP2.Name = "UNITS_MAOP2"
        Me.UNITS_MAOP2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_MAOP2.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_MAOP2.TabIndex = 13
        Me.UNITS_MAOP2.Text = "UNITS"
        '
        'UNITS_MAOP1
        '
        Me.UNITS_MAOP1.AutoSize = True
        Me.UNITS_MAOP1.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_MAOP1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_MAOP1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_MAOP1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_MAOP1.Location = New System.Drawing.Point(232, 84)
        Me.UNITS_MAOP1.Name = "UNITS_MAOP1"
        Me.UNITS_MAOP1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_MAOP1.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_MAOP1.TabIndex = 10
        Me.UNITS_MAOP1.Text = "UNITS"
        '
        'LBL_PMAOP
        '
        Me.LBL_PMAOP.AutoSize = True
        Me.LBL_PMAOP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PMAOP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PMAOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PMAOP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PMAOP.Location = New System.Drawing.Point(640, 64)
        Me.LBL_PMAOP.Name = "LBL_PMAOP"
        Me.LBL_PMAOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PMAOP.Size = New System.Drawing.Size(63, 14)
        Me.LBL_PMAOP.TabIndex = 30
        Me.LBL_PMAOP.Text = "% of MAOP"
        '
        'LBL_MAXCALC
        '
        Me.LBL_MAXCALC.AutoSize = True
        Me.LBL_MAXCALC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXCALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXCALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXCALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAXCALC.Location = New System.Drawing.Point(480, 64)
        Me.LBL_MAXCALC.Name = "LBL_MAXCALC"
        Me.LBL_MAXCALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXCALC.Size = New System.Drawing.Size(134, 14)
        Me.LBL_MAXCALC.TabIndex = 25
        Me.LBL_MAXCALC.Text = "Maximum Calculated Value"
        '
        'LBL_ALLOW
        '
        Me.LBL_ALLOW.AutoSize = True
        Me.LBL_ALLOW.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ALLOW.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ALLOW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ALLOW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ALLOW.Location = New System.Drawing.Point(320, 64)
        Me.LBL_ALLOW.Name = "LBL_ALLOW"
        Me.LBL_ALLOW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ALLOW.Size = New System.Drawing.Size(131, 14)
        Me.LBL_ALLOW.TabIndex = 20
        Me.LBL_ALLOW.Text = "Maximum Allowable Value"
        '
        'LBL_MAOPINT
        '
        Me.LBL_MAOPINT.AutoSize = True
        Me.LBL_MAOPINT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAOPINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAOPINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAOPINT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAOPINT.Location = New System.Drawing.Point(16, 108)
        Me.LBL_MAOPINT.Name = "LBL_MAOPINT"
        Me.LBL_MAOPINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAOPINT.Size = New System.Drawing.Size(99, 14)
        Me.LBL_MAOPINT.TabIndex = 11
        Me.LBL_MAOPINT.Text = "Intermediate Piping:"
        '
        'LBL_MAOPUP
        '
        Me.LBL_MAOPUP.AutoSize = True
        Me.LBL_MAOPUP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAOPUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAOPUP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAOPUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAOPUP.Location = New System.Drawing.Point(16, 84)
        Me.LBL_MAOPUP.Name = "LBL_MAOPUP"
        Me.LBL_MAOPUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAOPUP.Size = New System.Drawing.Size(131, 14)
        Me.LBL_MAOPUP.TabIndex = 8
        Me.LBL_MAOPUP.Text = "Supply (Upstream) Piping:"
        '
        'LBL_MAOP
        '
        Me.LBL_MAOP.AutoSize = True
        Me.LBL_MAOP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAOP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAOP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAOP.Location = New System.Drawing.Point(168, 64)
        Me.LBL_MAOP.Name = "LBL_MAOP"
        Me.LBL_MAOP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAOP.Size = New System.Drawing.Size(37, 14)
        Me.LBL_MAOP.TabIndex = 7
        Me.LBL_MAOP.Text = "MAOP"
        '
        'LBL_MAOPDN
        '
        Me.LBL_MAOPDN.AutoSize = True
        Me.LBL_MAOPDN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAOPDN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAOPDN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAOPDN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAOPDN.Location = New System.Drawing.Point(16, 132)
        Me.LBL_MAOPDN.Name = "LBL_MAOPDN"
        Me.LBL_MAOPDN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAOPDN.Size = New System.Drawing.Size(103, 14)
        Me.LBL_MAOPDN.TabIndex = 14
        Me.LBL_MAOPDN.Text = "Downstream Piping:"
        '
        'LBL_MAOPOUT
        '
        Me.LBL_MAOPOUT.AutoSize = True
        Me.LBL_MAOPOUT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAOPOUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAOPOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAOPOUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAOPOUT.Location = New System.Drawing.Point(16, 156)
        Me.LBL_MAOPOUT.Name = "LBL_MAOPOUT"
        Me.LBL_MAOPOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAOPOUT.Size = New System.Drawing.Size(69, 14)
        Me.LBL_MAOPOUT.TabIndex = 17
        Me.LBL_MAOPOUT.Text = "Outlet Piping:"
        '
        'UNITS_MAOP4
        '
        Me.UNITS_MAOP4.AutoSize = True
        Me.UNITS_MAOP4.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_MAOP4.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_MAOP4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_MAOP4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_MAOP4.Location = New System.Drawing.Point(232, 156)
        Me.UNITS_MAOP4.Name = "UNITS_MAOP4"
        Me.UNITS_MAOP4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_MAOP4.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_MAOP4.TabIndex = 19
        Me.UNITS_MAOP4.Text = "UNITS"
        '
        'ShapeContainer9
        '
        Me.ShapeContainer9.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer9.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer9.Name = "ShapeContainer9"
        Me.ShapeContainer9.Size = New System.Drawing.Size(733, 283)
        Me.ShapeContainer9.TabIndex = 0
        Me.ShapeContainer9.TabStop = False
        '
        'TB_DESIGN
        '
        Me.TB_DESIGN.Controls.Add(Me.FRM_DESIGN)
        Me.TB_DESIGN.ForeColor = System.Drawing.Color.Red
        Me.TB_DESIGN.Location = New System.Drawing.Point(4, 22)
        Me.TB_DESIGN.Name = "TB_DESIGN"
        Me.TB_DESIGN.Size = New System.Drawing.Size(747, 367)
        Me.TB_DESIGN.TabIndex = 8
        Me.TB_DESIGN.Text = "Design"
        '
        'FRM_DESIGN
        '
        Me.FRM_DESIGN.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_DESIGN.Controls.Add(Me.LST_REQS)
        Me.FRM_DESIGN.Controls.Add(Me.DAT_REQS)
        Me.FRM_DESIGN.Controls.Add(Me.DAT_LIMITS)
        Me.FRM_DESIGN.Controls.Add(Me.GRD_REQS)
        Me.FRM_DESIGN.Controls.Add(Me.GRD_LIMITS)
        Me.FRM_DESIGN.Controls.Add(Me.CMD_BROWSE)
        Me.FRM_DESIGN.Controls.Add(Me.DAT_DRAW)
        Me.FRM_DESIGN.Controls.Add(Me.CMD_NEXT9)
        Me.FRM_DESIGN.Controls.Add(Me.CMD_BACK9)
        Me.FRM_DESIGN.Controls.Add(Me.LBL_DRAW)
        Me.FRM_DESIGN.Controls.Add(Me.LBL_MINREQS)
        Me.FRM_DESIGN.Controls.Add(Me.LBL_OPLIMITS)
        Me.FRM_DESIGN.Controls.Add(Me.ShapeContainer10)
        Me.FRM_DESIGN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_DESIGN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_DESIGN.Location = New System.Drawing.Point(8, 4)
        Me.FRM_DESIGN.Name = "FRM_DESIGN"
        Me.FRM_DESIGN.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_DESIGN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_DESIGN.Size = New System.Drawing.Size(733, 356)
        Me.FRM_DESIGN.TabIndex = 0
        Me.FRM_DESIGN.TabStop = False
        '
        'LST_REQS
        '
        Me.LST_REQS.FormattingEnabled = True
        Me.LST_REQS.Location = New System.Drawing.Point(479, 252)
        Me.LST_REQS.Name = "LST_REQS"
        Me.LST_REQS.Size = New System.Drawing.Size(81, 22)
        Me.LST_REQS.TabIndex = 7
        Me.LST_REQS.TabStop = False
        Me.TT.SetToolTip(Me.LST_REQS, "Select An Item From The List")
        Me.LST_REQS.Visible = False
        '
        'DAT_REQS
        '
        Me.DAT_REQS.AcceptsReturn = True
        Me.DAT_REQS.Location = New System.Drawing.Point(479, 226)
        Me.DAT_REQS.MaxLength = 0
    End Sub

End Class
