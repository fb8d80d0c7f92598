<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class AppDel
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
	Public WithEvents LST_APPS As System.Windows.Forms.ListBox
	Public WithEvents FRM As System.Windows.Forms.GroupBox
	Public WithEvents CMD_HELP As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents CMD_DELETE As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AppDel))
		Me.TT = New System.Windows.Forms.ToolTip(components)
		Me.LST_APPS = New System.Windows.Forms.ListBox()
		Me.CMD_HELP = New System.Windows.Forms.Button()
		Me.CMD_CANCEL = New System.Windows.Forms.Button()
		Me.CMD_DELETE = New System.Windows.Forms.Button()
		Me.FRM = New System.Windows.Forms.GroupBox()
		Me.FRM.SuspendLayout()
		Me.SuspendLayout()
		Me.LST_APPS.BackColor = System.Drawing.SystemColors.Window
		Me.LST_APPS.Cursor = System.Windows.Forms.Cursors.Default
		Me.LST_APPS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LST_APPS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LST_APPS.ItemHeight = 14
		Me.LST_APPS.Location = New System.Drawing.Point(8, 16)
		Me.LST_APPS.Name = "LST_APPS"
		Me.LST_APPS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LST_APPS.Size = New System.Drawing.Size(501, 102)
		Me.LST_APPS.TabIndex = 0
		Me.TT.SetToolTip(Me.LST_APPS, "Select An Application To Delete")
		Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_HELP.Location = New System.Drawing.Point(183, 148)
		Me.CMD_HELP.Name = "CMD_HELP"
		Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_HELP.Size = New System.Drawing.Size(171, 25)
		Me.CMD_HELP.TabIndex = 2
		Me.CMD_HELP.Text = "&Help"
		Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
		Me.CMD_HELP.UseVisualStyleBackColor = False
		Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 148)
		Me.CMD_CANCEL.Name = "CMD_CANCEL"
		Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CANCEL.Size = New System.Drawing.Size(171, 25)
		Me.CMD_CANCEL.TabIndex = 1
		Me.CMD_CANCEL.Text = "Ca&ncel"
		Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Deleting The Application")
		Me.CMD_CANCEL.UseVisualStyleBackColor = False
		Me.CMD_DELETE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_DELETE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_DELETE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_DELETE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_DELETE.Location = New System.Drawing.Point(358, 148)
		Me.CMD_DELETE.Name = "CMD_DELETE"
		Me.CMD_DELETE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_DELETE.Size = New System.Drawing.Size(171, 25)
		Me.CMD_DELETE.TabIndex = 3
		Me.CMD_DELETE.Text = "&Delete"
		Me.TT.SetToolTip(Me.CMD_DELETE, "Click To Exit & Delete The Selected Application")
		Me.CMD_DELETE.UseVisualStyleBackColor = False
		Me.FRM.BackColor = System.Drawing.SystemColors.Control
		Me.FRM.Controls.Add(Me.LST_APPS)
		Me.FRM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM.Location = New System.Drawing.Point(8, 4)
		Me.FRM.Name = "FRM"
		Me.FRM.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM.Size = New System.Drawing.Size(521, 137)
		Me.FRM.TabIndex = 0
		Me.FRM.TabStop = False
		Me.FRM.Text = "Current Applications..."
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(537, 192)
		Me.ControlBox = False
		Me.Controls.Add(Me.FRM)
		Me.Controls.Add(Me.CMD_HELP)
		Me.Controls.Add(Me.CMD_CANCEL)
		Me.Controls.Add(Me.CMD_DELETE)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(167, 185)
		Me.MaximizeBox = False
		Me.Name = "AppDel"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Delete An Application..."
		Me.FRM.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
