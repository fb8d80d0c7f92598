<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CalcPeTAdj
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public TT As System.Windows.Forms.ToolTip
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_APPLY As System.Windows.Forms.Button
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
    Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_RATE As System.Windows.Forms.TextBox
    Public WithEvents DAT_T_OP As System.Windows.Forms.TextBox
    Public WithEvents DAT_T_RT As System.Windows.Forms.TextBox
    Public WithEvents DAT_CALC As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_TUS_O As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_TUS_R As System.Windows.Forms.ComboBox
    Public WithEvents LBL_RATE As System.Windows.Forms.Label
    Public WithEvents UNITS_P As System.Windows.Forms.Label
    Public WithEvents LBL_CALC As System.Windows.Forms.Label
    Public WithEvents LBL_T_OP As System.Windows.Forms.Label
    Public WithEvents LBL_T_RT As System.Windows.Forms.Label
    Public WithEvents FRM As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcPeTAdj))
        Me.TT = New System.Windows.Forms.ToolTip(components)
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_APPLY = New System.Windows.Forms.Button()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
        Me.DAT_RATE = New System.Windows.Forms.TextBox()
        Me.DAT_T_OP = New System.Windows.Forms.TextBox()
        Me.DAT_T_RT = New System.Windows.Forms.TextBox()
        Me.DAT_CALC = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_TUS_O = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_TUS_R = New System.Windows.Forms.ComboBox()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LN_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.FRM = New System.Windows.Forms.GroupBox()
        Me.LBL_RATE = New System.Windows.Forms.Label()
        Me.UNITS_P = New System.Windows.Forms.Label()
        Me.LBL_CALC = New System.Windows.Forms.Label()
        Me.LBL_T_OP = New System.Windows.Forms.Label()
        Me.LBL_T_RT = New System.Windows.Forms.Label()
        Me.FRM.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(179, 160)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(166, 25)
        Me.CMD_HELP.TabIndex = 4
        Me.CMD_HELP.Text = "&Help"
        Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
        Me.CMD_HELP.UseVisualStyleBackColor = False
        '
        'CMD_CANCEL
        '
        Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 188)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(167, 25)
        Me.CMD_CANCEL.TabIndex = 5
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'CMD_APPLY
        '
        Me.CMD_APPLY.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_APPLY.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_APPLY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_APPLY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_APPLY.Location = New System.Drawing.Point(179, 188)
        Me.CMD_APPLY.Name = "CMD_APPLY"
        Me.CMD_APPLY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_APPLY.Size = New System.Drawing.Size(166, 25)
        Me.CMD_APPLY.TabIndex = 6
        Me.CMD_APPLY.Text = "&Apply"
        Me.TT.SetToolTip(Me.CMD_APPLY, "Click To Exit & Apply The Value")
        Me.CMD_APPLY.UseVisualStyleBackColor = False
        '
        'CMD_CALC
        '
        Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 160)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(167, 25)
        Me.CMD_CALC.TabIndex = 3
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.Enabled = False
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(232, 20)
        Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
        Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS.TabIndex = 3
        Me.UNIT_LST_PUS.TabStop = False
        Me.UNIT_LST_PUS.Text = "LST"
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_RATE
        '
        Me.DAT_RATE.AcceptsReturn = True
        Me.DAT_RATE.BackColor = System.Drawing.Color.Yellow
        Me.DAT_RATE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_RATE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_RATE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_RATE.Location = New System.Drawing.Point(156, 20)
        Me.DAT_RATE.MaxLength = 0
        Me.DAT_RATE.Multiline = True
        Me.DAT_RATE.Name = "DAT_RATE"
        Me.DAT_RATE.ReadOnly = True
        Me.DAT_RATE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_RATE.Size = New System.Drawing.Size(73, 22)
        Me.DAT_RATE.TabIndex = 2
        Me.DAT_RATE.TabStop = False
        Me.TT.SetToolTip(Me.DAT_RATE, "Type A Value")
        '
        'DAT_T_OP
        '
        Me.DAT_T_OP.AcceptsReturn = True
        Me.DAT_T_OP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_T_OP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T_OP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T_OP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T_OP.Location = New System.Drawing.Point(156, 68)
        Me.DAT_T_OP.MaxLength = 0
        Me.DAT_T_OP.Multiline = True
        Me.DAT_T_OP.Name = "DAT_T_OP"
        Me.DAT_T_OP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T_OP.Size = New System.Drawing.Size(73, 22)
        Me.DAT_T_OP.TabIndex = 1
        Me.TT.SetToolTip(Me.DAT_T_OP, "Type A Value")
        '
        'DAT_T_RT
        '
        Me.DAT_T_RT.AcceptsReturn = True
        Me.DAT_T_RT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_T_RT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T_RT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T_RT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T_RT.Location = New System.Drawing.Point(156, 44)
        Me.DAT_T_RT.MaxLength = 0
        Me.DAT_T_RT.Multiline = True
        Me.DAT_T_RT.Name = "DAT_T_RT"
        Me.DAT_T_RT.ReadOnly = True
        Me.DAT_T_RT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T_RT.Size = New System.Drawing.Size(73, 22)
        Me.DAT_T_RT.TabIndex = 5
        Me.DAT_T_RT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_T_RT, "Type A Value")
        '
        'DAT_CALC
        '
        Me.DAT_CALC.AcceptsReturn = True
        Me.DAT_CALC.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CALC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CALC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CALC.Location = New System.Drawing.Point(156, 112)
        Me.DAT_CALC.MaxLength = 0
        Me.DAT_CALC.Multiline = True
        Me.DAT_CALC.Name = "DAT_CALC"
        Me.DAT_CALC.ReadOnly = True
        Me.DAT_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CALC.Size = New System.Drawing.Size(73, 22)
        Me.DAT_CALC.TabIndex = 11
        Me.DAT_CALC.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CALC, "Calculated Value")
        '
        'UNIT_LST_TUS_O
        '
        Me.UNIT_LST_TUS_O.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS_O.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS_O.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS_O.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS_O.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS_O.Location = New System.Drawing.Point(232, 68)
        Me.UNIT_LST_TUS_O.Name = "UNIT_LST_TUS_O"
        Me.UNIT_LST_TUS_O.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS_O.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_TUS_O.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_TUS_O, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_TUS_R
        '
        Me.UNIT_LST_TUS_R.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS_R.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS_R.Enabled = False
        Me.UNIT_LST_TUS_R.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS_R.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS_R.Location = New System.Drawing.Point(232, 44)
        Me.UNIT_LST_TUS_R.Name = "UNIT_LST_TUS_R"
        Me.UNIT_LST_TUS_R.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS_R.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_TUS_R.TabIndex = 6
        Me.UNIT_LST_TUS_R.TabStop = False
        Me.UNIT_LST_TUS_R.Text = "LST"
        Me.TT.SetToolTip(Me.UNIT_LST_TUS_R, "Dimensional Units - Select A Unit From The List")
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LN_1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(337, 136)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'LN_1
        '
        Me.LN_1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.LN_1.Enabled = False
        Me.LN_1.Name = "LN_1"
        Me.LN_1.X1 = 12
        Me.LN_1.X2 = 324
        Me.LN_1.Y1 = 87
        Me.LN_1.Y2 = 87
        '
        'FRM
        '
        Me.FRM.BackColor = System.Drawing.SystemColors.Control
        Me.FRM.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM.Controls.Add(Me.DAT_RATE)
        Me.FRM.Controls.Add(Me.DAT_T_OP)
        Me.FRM.Controls.Add(Me.DAT_T_RT)
        Me.FRM.Controls.Add(Me.DAT_CALC)
        Me.FRM.Controls.Add(Me.UNIT_LST_TUS_O)
        Me.FRM.Controls.Add(Me.UNIT_LST_TUS_R)
        Me.FRM.Controls.Add(Me.LBL_RATE)
        Me.FRM.Controls.Add(Me.UNITS_P)
        Me.FRM.Controls.Add(Me.LBL_CALC)
        Me.FRM.Controls.Add(Me.LBL_T_OP)
        Me.FRM.Controls.Add(Me.LBL_T_RT)
        Me.FRM.Controls.Add(Me.ShapeContainer1)
        Me.FRM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM.Location = New System.Drawing.Point(8, 4)
        Me.FRM.Name = "FRM"
        Me.FRM.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM.Size = New System.Drawing.Size(337, 149)
        Me.FRM.TabIndex = 0
        Me.FRM.TabStop = False
        Me.FRM.Text = "Data Values..."
        '
        'LBL_RATE
        '
        Me.LBL_RATE.AutoSize = True
        Me.LBL_RATE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_RATE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_RATE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_RATE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_RATE.Location = New System.Drawing.Point(16, 24)
        Me.LBL_RATE.Name = "LBL_RATE"
        Me.LBL_RATE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_RATE.Size = New System.Drawing.Size(68, 14)
        Me.LBL_RATE.TabIndex = 1
        Me.LBL_RATE.Text = "Rated Value:"
        '
        'UNITS_P
        '
        Me.UNITS_P.AutoSize = True
        Me.UNITS_P.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_P.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_P.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNITS_P.Location = New System.Drawing.Point(236, 116)
        Me.UNITS_P.Name = "UNITS_P"
        Me.UNITS_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_P.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_P.TabIndex = 12
        Me.UNITS_P.Text = "UNITS"
        '
        'LBL_CALC
        '
        Me.LBL_CALC.AutoSize = True
        Me.LBL_CALC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_CALC.Location = New System.Drawing.Point(16, 116)
        Me.LBL_CALC.Name = "LBL_CALC"
        Me.LBL_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC.Size = New System.Drawing.Size(90, 14)
        Me.LBL_CALC.TabIndex = 10
        Me.LBL_CALC.Text = "Calculated Value:"
        '
        'LBL_T_OP
        '
        Me.LBL_T_OP.AutoSize = True
        Me.LBL_T_OP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_T_OP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_T_OP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_T_OP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_T_OP.Location = New System.Drawing.Point(16, 72)
        Me.LBL_T_OP.Name = "LBL_T_OP"
        Me.LBL_T_OP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_T_OP.Size = New System.Drawing.Size(120, 14)
        Me.LBL_T_OP.TabIndex = 7
        Me.LBL_T_OP.Text = "Operating Temperature:"
        '
        'LBL_T_RT
        '
        Me.LBL_T_RT.AutoSize = True
        Me.LBL_T_RT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_T_RT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_T_RT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_T_RT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_T_RT.Location = New System.Drawing.Point(16, 48)
        Me.LBL_T_RT.Name = "LBL_T_RT"
        Me.LBL_T_RT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_T_RT.Size = New System.Drawing.Size(101, 14)
        Me.LBL_T_RT.TabIndex = 4
        Me.LBL_T_RT.Text = "Rated Temperature:"
        '
        'CalcPeTAdj
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(353, 232)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_APPLY)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Controls.Add(Me.FRM)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(6, 99)
        Me.MaximizeBox = False
        Me.Name = "CalcPeTAdj"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "HDB Temperature Adjustment..."
        Me.FRM.ResumeLayout(False)
        Me.FRM.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents LN_1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
#End Region
End Class
