<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetTranOutput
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
	Public WithEvents FRM As System.Windows.Forms.GroupBox
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents CMD_CONT As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.TT = New System.Windows.Forms.ToolTip(Me.components)
		Me.CMD_CANCEL = New System.Windows.Forms.Button
		Me.CMD_CONT = New System.Windows.Forms.Button
		Me.CK_DAT_VAL = New System.Windows.Forms.CheckBox
		Me.CK_CALC_VAL = New System.Windows.Forms.CheckBox
		Me.CK_PLOT_RES = New System.Windows.Forms.CheckBox
		Me.FRM = New System.Windows.Forms.GroupBox
		Me.FRM.SuspendLayout()
		Me.SuspendLayout()
		'
		'CMD_CANCEL
		'
		Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 104)
		Me.CMD_CANCEL.Name = "CMD_CANCEL"
		Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CANCEL.Size = New System.Drawing.Size(199, 25)
		Me.CMD_CANCEL.TabIndex = 3
		Me.CMD_CANCEL.Text = "Ca&ncel"
		Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving The Settings")
		Me.CMD_CANCEL.UseVisualStyleBackColor = False
		'
		'CMD_CONT
		'
		Me.CMD_CONT.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CONT.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CONT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
		'CK_DAT_VAL
		'
		Me.CK_DAT_VAL.Location = New System.Drawing.Point(16, 20)
		Me.CK_DAT_VAL.Name = "CK_DAT_VAL"
		Me.CK_DAT_VAL.Size = New System.Drawing.Size(377, 17)
		Me.CK_DAT_VAL.TabIndex = 0
		Me.CK_DAT_VAL.Text = "Print Data Values"
		Me.TT.SetToolTip(Me.CK_DAT_VAL, "Select To Print The Data Values")
		Me.CK_DAT_VAL.UseVisualStyleBackColor = False
		'
		'CK_CALC_VAL
		'
		Me.CK_CALC_VAL.Location = New System.Drawing.Point(16, 40)
		Me.CK_CALC_VAL.Name = "CK_CALC_VAL"
		Me.CK_CALC_VAL.Size = New System.Drawing.Size(377, 17)
		Me.CK_CALC_VAL.TabIndex = 1
		Me.CK_CALC_VAL.Text = "Print Calculated Values"
		Me.TT.SetToolTip(Me.CK_CALC_VAL, "Select To Print The Calculated Values")
		Me.CK_CALC_VAL.UseVisualStyleBackColor = True
		'
		'CK_PLOT_RES
		'
		Me.CK_PLOT_RES.Location = New System.Drawing.Point(16, 60)
		Me.CK_PLOT_RES.Name = "CK_PLOT_RES"
		Me.CK_PLOT_RES.Size = New System.Drawing.Size(377, 17)
		Me.CK_PLOT_RES.TabIndex = 2
		Me.CK_PLOT_RES.Text = "Print Plotted Results"
		Me.TT.SetToolTip(Me.CK_PLOT_RES, "Select To Print The Plotted Results")
		Me.CK_PLOT_RES.UseVisualStyleBackColor = True
		'
		'FRM
		'
		Me.FRM.BackColor = System.Drawing.SystemColors.Control
		Me.FRM.Controls.Add(Me.CK_PLOT_RES)
		Me.FRM.Controls.Add(Me.CK_CALC_VAL)
		Me.FRM.Controls.Add(Me.CK_DAT_VAL)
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
		'SetTranOutput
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
		Me.Name = "SetTranOutput"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "Print Options..."
		Me.FRM.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents CK_PLOT_RES As System.Windows.Forms.CheckBox
	Public WithEvents CK_CALC_VAL As System.Windows.Forms.CheckBox
	Public WithEvents CK_DAT_VAL As System.Windows.Forms.CheckBox
#End Region 
End Class
