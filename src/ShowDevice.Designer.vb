<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShowDevice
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
	Public WithEvents CMD_APPLY As System.Windows.Forms.Button
	Public WithEvents CMD_PRINT As System.Windows.Forms.Button
	Public WithEvents FRM As System.Windows.Forms.GroupBox
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShowDevice))
        Me.CMD_PRINT = New System.Windows.Forms.Button
        Me.CMD_CLOSE = New System.Windows.Forms.Button
        Me.CMD_APPLY = New System.Windows.Forms.Button
        Me.FRM = New System.Windows.Forms.GroupBox
        Me.GRD = New System.Windows.Forms.DataGridView
        Me.CMD_HELP = New System.Windows.Forms.Button
        Me.FRM.SuspendLayout()
        CType(Me.GRD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CMD_PRINT
        '
        Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PRINT.Location = New System.Drawing.Point(8, 228)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(237, 25)
        Me.CMD_PRINT.TabIndex = 1
        Me.CMD_PRINT.Text = "&Print"
        Me.CMD_PRINT.UseVisualStyleBackColor = False
        '
        'CMD_CLOSE
        '
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(249, 256)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(236, 25)
        Me.CMD_CLOSE.TabIndex = 4
        Me.CMD_CLOSE.Text = "&Close"
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        '
        'CMD_APPLY
        '
        Me.CMD_APPLY.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_APPLY.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_APPLY.Enabled = False
        Me.CMD_APPLY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_APPLY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_APPLY.Location = New System.Drawing.Point(8, 256)
        Me.CMD_APPLY.Name = "CMD_APPLY"
        Me.CMD_APPLY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_APPLY.Size = New System.Drawing.Size(237, 25)
        Me.CMD_APPLY.TabIndex = 3
        Me.CMD_APPLY.Text = "Select/&Apply"
        Me.CMD_APPLY.UseVisualStyleBackColor = False
        '
        'FRM
        '
        Me.FRM.BackColor = System.Drawing.SystemColors.Control
        Me.FRM.Controls.Add(Me.GRD)
        Me.FRM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM.Location = New System.Drawing.Point(8, 4)
        Me.FRM.Name = "FRM"
        Me.FRM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM.Size = New System.Drawing.Size(477, 217)
        Me.FRM.TabIndex = 0
        Me.FRM.TabStop = False
        '
        'GRD
        '
        Me.GRD.AllowUserToAddRows = False
        Me.GRD.AllowUserToDeleteRows = False
        Me.GRD.AllowUserToResizeColumns = False
        Me.GRD.AllowUserToResizeRows = False
        Me.GRD.BackgroundColor = System.Drawing.SystemColors.Window
        Me.GRD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GRD.ColumnHeadersHeight = 22
        Me.GRD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GRD.Location = New System.Drawing.Point(8, 16)
        Me.GRD.MultiSelect = False
        Me.GRD.Name = "GRD"
        Me.GRD.ReadOnly = True
        Me.GRD.RowHeadersVisible = False
        Me.GRD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.GRD.RowTemplate.ReadOnly = True
        Me.GRD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GRD.ShowCellToolTips = False
        Me.GRD.ShowEditingIcon = False
        Me.GRD.Size = New System.Drawing.Size(461, 189)
        Me.GRD.TabIndex = 1
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(249, 228)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(236, 25)
        Me.CMD_HELP.TabIndex = 2
        Me.CMD_HELP.Text = "&Help"
        Me.CMD_HELP.UseVisualStyleBackColor = False
        '
        'ShowDevice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(493, 303)
        Me.ControlBox = False
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_APPLY)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.FRM)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(167, 192)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ShowDevice"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Device/Pipe Data..."
        Me.FRM.ResumeLayout(False)
        CType(Me.GRD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Friend WithEvents GRD As System.Windows.Forms.DataGridView
#End Region
End Class
