<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetOutput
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
	Public TT As System.Windows.Forms.ToolTip
	Public WithEvents OPT_SHORT As System.Windows.Forms.RadioButton
	Public WithEvents OPT_INSPEC As System.Windows.Forms.RadioButton
	Public WithEvents OPT_STD As System.Windows.Forms.RadioButton
	Public WithEvents FRM As System.Windows.Forms.GroupBox
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents CMD_CONT As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.OPT_SHORT = New System.Windows.Forms.RadioButton()
        Me.OPT_INSPEC = New System.Windows.Forms.RadioButton()
        Me.OPT_STD = New System.Windows.Forms.RadioButton()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_CONT = New System.Windows.Forms.Button()
        Me.FRM = New System.Windows.Forms.GroupBox()
        Me.FRM.SuspendLayout()
        Me.SuspendLayout()
        '
        'OPT_SHORT
        '
        Me.OPT_SHORT.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_SHORT.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_SHORT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_SHORT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_SHORT.Location = New System.Drawing.Point(16, 40)
        Me.OPT_SHORT.Name = "OPT_SHORT"
        Me.OPT_SHORT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_SHORT.Size = New System.Drawing.Size(377, 17)
        Me.OPT_SHORT.TabIndex = 1
        Me.OPT_SHORT.TabStop = True
        Me.OPT_SHORT.Text = "Short Report - Print Limited Data"
        Me.TT.SetToolTip(Me.OPT_SHORT, "Select The Desired Option")
        Me.OPT_SHORT.UseVisualStyleBackColor = False
        '
        'OPT_INSPEC
        '
        Me.OPT_INSPEC.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_INSPEC.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_INSPEC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_INSPEC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_INSPEC.Location = New System.Drawing.Point(16, 60)
        Me.OPT_INSPEC.Name = "OPT_INSPEC"
        Me.OPT_INSPEC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_INSPEC.Size = New System.Drawing.Size(377, 17)
        Me.OPT_INSPEC.TabIndex = 2
        Me.OPT_INSPEC.TabStop = True
        Me.OPT_INSPEC.Text = "Inspection Form - Print Limited Data && Inspection Check List"
        Me.TT.SetToolTip(Me.OPT_INSPEC, "Select The Desired Option")
        Me.OPT_INSPEC.UseVisualStyleBackColor = False
        '
        'OPT_STD
        '
        Me.OPT_STD.BackColor = System.Drawing.SystemColors.Control
        Me.OPT_STD.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPT_STD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPT_STD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPT_STD.Location = New System.Drawing.Point(16, 20)
        Me.OPT_STD.Name = "OPT_STD"
        Me.OPT_STD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPT_STD.Size = New System.Drawing.Size(377, 17)
        Me.OPT_STD.TabIndex = 0
        Me.OPT_STD.TabStop = True
        Me.OPT_STD.Text = "Standard Report - Print All Data"
        Me.TT.SetToolTip(Me.OPT_STD, "Select The Desired Option")
        Me.OPT_STD.UseVisualStyleBackColor = False
        '
        'CMD_CANCEL
        '
        Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 104)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(199, 25)
        Me.CMD_CANCEL.TabIndex = 3
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Settings")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'CMD_CONT
        '
        Me.CMD_CONT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CONT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CONT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CONT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CONT.Location = New System.Drawing.Point(211, 104)
        Me.CMD_CONT.Name = "CMD_CONT"
        Me.CMD_CONT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CONT.Size = New System.Drawing.Size(198, 25)
        Me.CMD_CONT.TabIndex = 4
        Me.CMD_CONT.Text = "&Continue..."
        Me.TT.SetToolTip(Me.CMD_CONT, "Click To Continue")
        Me.CMD_CONT.UseVisualStyleBackColor = False
        '
        'FRM
        '
        Me.FRM.BackColor = System.Drawing.SystemColors.Control
        Me.FRM.Controls.Add(Me.OPT_SHORT)
        Me.FRM.Controls.Add(Me.OPT_INSPEC)
        Me.FRM.Controls.Add(Me.OPT_STD)
        Me.FRM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM.Location = New System.Drawing.Point(8, 4)
        Me.FRM.Name = "FRM"
        Me.FRM.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM.Size = New System.Drawing.Size(401, 93)
        Me.FRM.TabIndex = 0
        Me.FRM.TabStop = False
        Me.FRM.Text = "Select Output Style..."
        '
        'SetOutput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.CMD_CANCEL
        Me.ClientSize = New System.Drawing.Size(419, 147)
        Me.ControlBox = False
        Me.Controls.Add(Me.FRM)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_CONT)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(83, 155)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SetOutput"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Print Options..."
        Me.FRM.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
