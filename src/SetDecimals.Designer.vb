<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class SetDecimals
	Inherits System.Windows.Forms.Form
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
    Public WithEvents LST As System.Windows.Forms.ComboBox
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents CMD_APPLY As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SetDecimals))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.LST = New System.Windows.Forms.ComboBox()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_APPLY = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LST
        '
        Me.LST.BackColor = System.Drawing.SystemColors.Window
        Me.LST.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST.Location = New System.Drawing.Point(76, 8)
        Me.LST.Name = "LST"
        Me.LST.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST.Size = New System.Drawing.Size(109, 22)
        Me.LST.TabIndex = 0
        Me.LST.Text = "Combo1"
        Me.TT.SetToolTip(Me.LST, "Enter Or Select A Value From The List")
        '
        'CMD_CANCEL
        '
        Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 40)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(126, 25)
        Me.CMD_CANCEL.TabIndex = 1
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Applying Settings")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'CMD_APPLY
        '
        Me.CMD_APPLY.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_APPLY.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_APPLY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_APPLY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_APPLY.Location = New System.Drawing.Point(138, 40)
        Me.CMD_APPLY.Name = "CMD_APPLY"
        Me.CMD_APPLY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_APPLY.Size = New System.Drawing.Size(126, 25)
        Me.CMD_APPLY.TabIndex = 2
        Me.CMD_APPLY.Text = "&Apply"
        Me.TT.SetToolTip(Me.CMD_APPLY, "Click To Exit & Apply Settings")
        Me.CMD_APPLY.UseVisualStyleBackColor = False
        '
        'SetDecimals
        '
        Me.AcceptButton = Me.CMD_APPLY
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.CMD_CANCEL
        Me.ClientSize = New System.Drawing.Size(271, 83)
        Me.ControlBox = False
        Me.Controls.Add(Me.LST)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_APPLY)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(167, 185)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SetDecimals"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Number Of Decimals To Display..."
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
