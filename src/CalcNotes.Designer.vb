<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcNotes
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
	Public WithEvents DAT_REVIEWER As System.Windows.Forms.TextBox
	Public WithEvents DAT_PREPARER As System.Windows.Forms.TextBox
	Public WithEvents DAT_PROJECT As System.Windows.Forms.TextBox
	Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
	Public WithEvents DAT_TITLE As System.Windows.Forms.TextBox
	Public WithEvents NOTES As System.Windows.Forms.TextBox
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents LBL_NOTES As System.Windows.Forms.Label
	Public WithEvents LBL_REVIEWER As System.Windows.Forms.Label
	Public WithEvents LBL_PREPARER As System.Windows.Forms.Label
	Public WithEvents LBL_PROJECT As System.Windows.Forms.Label
	Public WithEvents LBL_TITLE As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.TT = New System.Windows.Forms.ToolTip(components)
		Me.DAT_REVIEWER = New System.Windows.Forms.TextBox()
		Me.DAT_PREPARER = New System.Windows.Forms.TextBox()
		Me.DAT_PROJECT = New System.Windows.Forms.TextBox()
		Me.CMD_CLEAR = New System.Windows.Forms.Button()
		Me.DAT_TITLE = New System.Windows.Forms.TextBox()
		Me.NOTES = New System.Windows.Forms.TextBox()
		Me.CMD_CLOSE = New System.Windows.Forms.Button()
		Me.CMD_CANCEL = New System.Windows.Forms.Button()
		Me.LBL_NOTES = New System.Windows.Forms.Label()
		Me.LBL_REVIEWER = New System.Windows.Forms.Label()
		Me.LBL_PREPARER = New System.Windows.Forms.Label()
		Me.LBL_PROJECT = New System.Windows.Forms.Label()
		Me.LBL_TITLE = New System.Windows.Forms.Label()
		Me.SuspendLayout()
		'
		'DAT_REVIEWER
		'
		Me.DAT_REVIEWER.AcceptsReturn = True
		Me.DAT_REVIEWER.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_REVIEWER.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_REVIEWER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_REVIEWER.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_REVIEWER.Location = New System.Drawing.Point(92, 80)
		Me.DAT_REVIEWER.MaxLength = 0
		Me.DAT_REVIEWER.Multiline = True
		Me.DAT_REVIEWER.Name = "DAT_REVIEWER"
		Me.DAT_REVIEWER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_REVIEWER.Size = New System.Drawing.Size(321, 22)
		Me.DAT_REVIEWER.TabIndex = 7
		Me.TT.SetToolTip(Me.DAT_REVIEWER, "Type Information")
		'
		'DAT_PREPARER
		'
		Me.DAT_PREPARER.AcceptsReturn = True
		Me.DAT_PREPARER.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_PREPARER.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_PREPARER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_PREPARER.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_PREPARER.Location = New System.Drawing.Point(92, 56)
		Me.DAT_PREPARER.MaxLength = 0
		Me.DAT_PREPARER.Multiline = True
		Me.DAT_PREPARER.Name = "DAT_PREPARER"
		Me.DAT_PREPARER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_PREPARER.Size = New System.Drawing.Size(321, 22)
		Me.DAT_PREPARER.TabIndex = 5
		Me.TT.SetToolTip(Me.DAT_PREPARER, "Type Information")
		'
		'DAT_PROJECT
		'
		Me.DAT_PROJECT.AcceptsReturn = True
		Me.DAT_PROJECT.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_PROJECT.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_PROJECT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_PROJECT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_PROJECT.Location = New System.Drawing.Point(92, 32)
		Me.DAT_PROJECT.MaxLength = 0
		Me.DAT_PROJECT.Multiline = True
		Me.DAT_PROJECT.Name = "DAT_PROJECT"
		Me.DAT_PROJECT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_PROJECT.Size = New System.Drawing.Size(321, 22)
		Me.DAT_PROJECT.TabIndex = 3
		Me.TT.SetToolTip(Me.DAT_PROJECT, "Type Information")
		'
		'CMD_CLEAR
		'
		Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLEAR.Location = New System.Drawing.Point(147, 292)
		Me.CMD_CLEAR.Name = "CMD_CLEAR"
		Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLEAR.Size = New System.Drawing.Size(131, 25)
		Me.CMD_CLEAR.TabIndex = 11
		Me.CMD_CLEAR.Text = "Clea&r"
		Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear All Information")
		Me.CMD_CLEAR.UseVisualStyleBackColor = False
		'
		'DAT_TITLE
		'
		Me.DAT_TITLE.AcceptsReturn = True
		Me.DAT_TITLE.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_TITLE.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_TITLE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_TITLE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_TITLE.Location = New System.Drawing.Point(92, 8)
		Me.DAT_TITLE.MaxLength = 0
		Me.DAT_TITLE.Multiline = True
		Me.DAT_TITLE.Name = "DAT_TITLE"
		Me.DAT_TITLE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_TITLE.Size = New System.Drawing.Size(321, 22)
		Me.DAT_TITLE.TabIndex = 1
		Me.TT.SetToolTip(Me.DAT_TITLE, "Type Information")
		'
		'NOTES
		'
		Me.NOTES.AcceptsReturn = True
		Me.NOTES.BackColor = System.Drawing.SystemColors.Window
		Me.NOTES.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.NOTES.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.NOTES.ForeColor = System.Drawing.SystemColors.WindowText
		Me.NOTES.Location = New System.Drawing.Point(12, 128)
		Me.NOTES.Multiline = True
		Me.NOTES.Name = "NOTES"
		Me.NOTES.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NOTES.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.NOTES.Size = New System.Drawing.Size(401, 157)
		Me.NOTES.TabIndex = 9
		Me.TT.SetToolTip(Me.NOTES, "Type Information")
		'
		'CMD_CLOSE
		'
		Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLOSE.Location = New System.Drawing.Point(282, 292)
		Me.CMD_CLOSE.Name = "CMD_CLOSE"
		Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLOSE.Size = New System.Drawing.Size(131, 25)
		Me.CMD_CLOSE.TabIndex = 12
		Me.CMD_CLOSE.Text = "&Close"
		Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
		Me.CMD_CLOSE.UseVisualStyleBackColor = False
		'
		'CMD_CANCEL
		'
		Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CANCEL.Location = New System.Drawing.Point(12, 292)
		Me.CMD_CANCEL.Name = "CMD_CANCEL"
		Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CANCEL.Size = New System.Drawing.Size(131, 25)
		Me.CMD_CANCEL.TabIndex = 10
		Me.CMD_CANCEL.Text = "Ca&ncel"
		Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
		Me.CMD_CANCEL.UseVisualStyleBackColor = False
		'
		'LBL_NOTES
		'
		Me.LBL_NOTES.AutoSize = True
		Me.LBL_NOTES.BackColor = System.Drawing.SystemColors.Control
		Me.LBL_NOTES.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_NOTES.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_NOTES.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_NOTES.Location = New System.Drawing.Point(12, 108)
		Me.LBL_NOTES.Name = "LBL_NOTES"
		Me.LBL_NOTES.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_NOTES.Size = New System.Drawing.Size(44, 14)
		Me.LBL_NOTES.TabIndex = 8
		Me.LBL_NOTES.Text = "Notes..."
		'
		'LBL_REVIEWER
		'
		Me.LBL_REVIEWER.AutoSize = True
		Me.LBL_REVIEWER.BackColor = System.Drawing.SystemColors.Control
		Me.LBL_REVIEWER.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_REVIEWER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_REVIEWER.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_REVIEWER.Location = New System.Drawing.Point(12, 84)
		Me.LBL_REVIEWER.Name = "LBL_REVIEWER"
		Me.LBL_REVIEWER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_REVIEWER.Size = New System.Drawing.Size(75, 14)
		Me.LBL_REVIEWER.TabIndex = 6
		Me.LBL_REVIEWER.Text = "Reviewed By:"
		'
		'LBL_PREPARER
		'
		Me.LBL_PREPARER.AutoSize = True
		Me.LBL_PREPARER.BackColor = System.Drawing.SystemColors.Control
		Me.LBL_PREPARER.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_PREPARER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_PREPARER.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_PREPARER.Location = New System.Drawing.Point(12, 60)
		Me.LBL_PREPARER.Name = "LBL_PREPARER"
		Me.LBL_PREPARER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_PREPARER.Size = New System.Drawing.Size(70, 14)
		Me.LBL_PREPARER.TabIndex = 4
		Me.LBL_PREPARER.Text = "Prepared By:"
		'
		'LBL_PROJECT
		'
		Me.LBL_PROJECT.AutoSize = True
		Me.LBL_PROJECT.BackColor = System.Drawing.SystemColors.Control
		Me.LBL_PROJECT.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_PROJECT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_PROJECT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_PROJECT.Location = New System.Drawing.Point(12, 36)
		Me.LBL_PROJECT.Name = "LBL_PROJECT"
		Me.LBL_PROJECT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_PROJECT.Size = New System.Drawing.Size(55, 14)
		Me.LBL_PROJECT.TabIndex = 2
		Me.LBL_PROJECT.Text = "Project ID:"
		'
		'LBL_TITLE
		'
		Me.LBL_TITLE.AutoSize = True
		Me.LBL_TITLE.BackColor = System.Drawing.SystemColors.Control
		Me.LBL_TITLE.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_TITLE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_TITLE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_TITLE.Location = New System.Drawing.Point(12, 12)
		Me.LBL_TITLE.Name = "LBL_TITLE"
		Me.LBL_TITLE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_TITLE.Size = New System.Drawing.Size(29, 14)
		Me.LBL_TITLE.TabIndex = 0
		Me.LBL_TITLE.Text = "Title:"
		'
		'CalcNotes
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.CMD_CANCEL
		Me.ClientSize = New System.Drawing.Size(422, 336)
		Me.Controls.Add(Me.DAT_REVIEWER)
		Me.Controls.Add(Me.DAT_PREPARER)
		Me.Controls.Add(Me.DAT_PROJECT)
		Me.Controls.Add(Me.CMD_CLEAR)
		Me.Controls.Add(Me.DAT_TITLE)
		Me.Controls.Add(Me.NOTES)
		Me.Controls.Add(Me.CMD_CLOSE)
		Me.Controls.Add(Me.CMD_CANCEL)
		Me.Controls.Add(Me.LBL_NOTES)
		Me.Controls.Add(Me.LBL_REVIEWER)
		Me.Controls.Add(Me.LBL_PREPARER)
		Me.Controls.Add(Me.LBL_PROJECT)
		Me.Controls.Add(Me.LBL_TITLE)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.Color.Black
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(17, 64)
		Me.MaximizeBox = False
		Me.Name = "CalcNotes"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Text = "Calculation Notes..."
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
