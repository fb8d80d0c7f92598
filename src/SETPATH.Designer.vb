<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetPath
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Public TT As New System.Windows.Forms.ToolTip
    Public WithEvents FRM_LOC As System.Windows.Forms.GroupBox
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.FRM_LOC = New System.Windows.Forms.GroupBox()
        Me.LBL_SPEC = New System.Windows.Forms.Label()
        Me.DAT_SPEC = New System.Windows.Forms.TextBox()
        Me.LBL_PROP = New System.Windows.Forms.Label()
        Me.DAT_PROP = New System.Windows.Forms.TextBox()
        Me.LBL_INI = New System.Windows.Forms.Label()
        Me.DAT_INI = New System.Windows.Forms.TextBox()
        Me.LBL_CALC = New System.Windows.Forms.Label()
        Me.DAT_CALC = New System.Windows.Forms.TextBox()
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.FRM_LOC.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_CLOSE
        '
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(434, 139)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(209, 25)
        Me.CMD_CLOSE.TabIndex = 6
        Me.CMD_CLOSE.Text = "&Close"
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        '
        'CMD_CANCEL
        '
        Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 139)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(209, 25)
        Me.CMD_CANCEL.TabIndex = 4
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'FRM_LOC
        '
        Me.FRM_LOC.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_LOC.Controls.Add(Me.LBL_SPEC)
        Me.FRM_LOC.Controls.Add(Me.DAT_SPEC)
        Me.FRM_LOC.Controls.Add(Me.LBL_PROP)
        Me.FRM_LOC.Controls.Add(Me.DAT_PROP)
        Me.FRM_LOC.Controls.Add(Me.LBL_INI)
        Me.FRM_LOC.Controls.Add(Me.DAT_INI)
        Me.FRM_LOC.Controls.Add(Me.LBL_CALC)
        Me.FRM_LOC.Controls.Add(Me.DAT_CALC)
        Me.FRM_LOC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_LOC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_LOC.Location = New System.Drawing.Point(8, 2)
        Me.FRM_LOC.Name = "FRM_LOC"
        Me.FRM_LOC.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_LOC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_LOC.Size = New System.Drawing.Size(635, 131)
        Me.FRM_LOC.TabIndex = 0
        Me.FRM_LOC.TabStop = False
        '
        'LBL_SPEC
        '
        Me.LBL_SPEC.AutoSize = True
        Me.LBL_SPEC.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_SPEC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SPEC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SPEC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SPEC.Location = New System.Drawing.Point(16, 97)
        Me.LBL_SPEC.Name = "LBL_SPEC"
        Me.LBL_SPEC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SPEC.Size = New System.Drawing.Size(81, 14)
        Me.LBL_SPEC.TabIndex = 6
        Me.LBL_SPEC.Text = "Specifications: "
        '
        'DAT_SPEC
        '
        Me.DAT_SPEC.AcceptsReturn = True
        Me.DAT_SPEC.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_SPEC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SPEC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SPEC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SPEC.Location = New System.Drawing.Point(116, 94)
        Me.DAT_SPEC.MaxLength = 0
        Me.DAT_SPEC.Multiline = True
        Me.DAT_SPEC.Name = "DAT_SPEC"
        Me.DAT_SPEC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SPEC.Size = New System.Drawing.Size(505, 22)
        Me.DAT_SPEC.TabIndex = 7
        '
        'LBL_PROP
        '
        Me.LBL_PROP.AutoSize = True
        Me.LBL_PROP.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_PROP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PROP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PROP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PROP.Location = New System.Drawing.Point(16, 71)
        Me.LBL_PROP.Name = "LBL_PROP"
        Me.LBL_PROP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PROP.Size = New System.Drawing.Size(88, 14)
        Me.LBL_PROP.TabIndex = 4
        Me.LBL_PROP.Text = "Property Tables: "
        '
        'DAT_PROP
        '
        Me.DAT_PROP.AcceptsReturn = True
        Me.DAT_PROP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PROP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PROP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PROP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PROP.Location = New System.Drawing.Point(116, 68)
        Me.DAT_PROP.MaxLength = 0
        Me.DAT_PROP.Multiline = True
        Me.DAT_PROP.Name = "DAT_PROP"
        Me.DAT_PROP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PROP.Size = New System.Drawing.Size(505, 22)
        Me.DAT_PROP.TabIndex = 5
        '
        'LBL_INI
        '
        Me.LBL_INI.AutoSize = True
        Me.LBL_INI.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_INI.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_INI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_INI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_INI.Location = New System.Drawing.Point(16, 45)
        Me.LBL_INI.Name = "LBL_INI"
        Me.LBL_INI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_INI.Size = New System.Drawing.Size(92, 14)
        Me.LBL_INI.TabIndex = 2
        Me.LBL_INI.Text = "Initialization Files: "
        '
        'DAT_INI
        '
        Me.DAT_INI.AcceptsReturn = True
        Me.DAT_INI.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_INI.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_INI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_INI.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_INI.Location = New System.Drawing.Point(116, 42)
        Me.DAT_INI.MaxLength = 0
        Me.DAT_INI.Multiline = True
        Me.DAT_INI.Name = "DAT_INI"
        Me.DAT_INI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_INI.Size = New System.Drawing.Size(505, 22)
        Me.DAT_INI.TabIndex = 3
        '
        'LBL_CALC
        '
        Me.LBL_CALC.AutoSize = True
        Me.LBL_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC.Location = New System.Drawing.Point(16, 19)
        Me.LBL_CALC.Name = "LBL_CALC"
        Me.LBL_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC.Size = New System.Drawing.Size(90, 14)
        Me.LBL_CALC.TabIndex = 0
        Me.LBL_CALC.Text = "Calculation Files: "
        '
        'DAT_CALC
        '
        Me.DAT_CALC.AcceptsReturn = True
        Me.DAT_CALC.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_CALC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CALC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CALC.Location = New System.Drawing.Point(116, 16)
        Me.DAT_CALC.MaxLength = 0
        Me.DAT_CALC.Multiline = True
        Me.DAT_CALC.Name = "DAT_CALC"
        Me.DAT_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CALC.Size = New System.Drawing.Size(505, 22)
        Me.DAT_CALC.TabIndex = 1
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(221, 139)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(209, 25)
        Me.CMD_HELP.TabIndex = 5
        Me.CMD_HELP.Text = "&Help"
        Me.CMD_HELP.UseVisualStyleBackColor = False
        '
        'SetPath
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(651, 186)
        Me.ControlBox = False
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.FRM_LOC)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(68, 71)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SetPath"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = " Path Settings..."
        Me.FRM_LOC.ResumeLayout(False)
        Me.FRM_LOC.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents LBL_CALC As System.Windows.Forms.Label
    Public WithEvents DAT_CALC As System.Windows.Forms.TextBox
    Public WithEvents LBL_SPEC As System.Windows.Forms.Label
    Public WithEvents DAT_SPEC As System.Windows.Forms.TextBox
    Public WithEvents LBL_PROP As System.Windows.Forms.Label
    Public WithEvents DAT_PROP As System.Windows.Forms.TextBox
    Public WithEvents LBL_INI As System.Windows.Forms.Label
    Public WithEvents DAT_INI As System.Windows.Forms.TextBox
#End Region 
End Class
