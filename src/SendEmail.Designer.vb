<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SendEmail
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
	Public WithEvents DAT_SUBJECT As System.Windows.Forms.TextBox
	Public WithEvents DAT_EMAIL As System.Windows.Forms.TextBox
	Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents DAT_NAME As System.Windows.Forms.TextBox
    Public WithEvents DAT_MSG As System.Windows.Forms.TextBox
    Public WithEvents CMD_SEND As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents LBL_MSG As System.Windows.Forms.Label
	Public WithEvents LBL_SUBJECT As System.Windows.Forms.Label
	Public WithEvents LBL_EMAIL As System.Windows.Forms.Label
	Public WithEvents LBL_NAME As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.DAT_SUBJECT = New System.Windows.Forms.TextBox()
        Me.DAT_EMAIL = New System.Windows.Forms.TextBox()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.DAT_NAME = New System.Windows.Forms.TextBox()
        Me.DAT_MSG = New System.Windows.Forms.TextBox()
        Me.CMD_SEND = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.DAT_FILE = New System.Windows.Forms.TextBox()
        Me.CMD_BROWSE = New System.Windows.Forms.Button()
        Me.LBL_MSG = New System.Windows.Forms.Label()
        Me.LBL_SUBJECT = New System.Windows.Forms.Label()
        Me.LBL_EMAIL = New System.Windows.Forms.Label()
        Me.LBL_NAME = New System.Windows.Forms.Label()
        Me.FRM_EMAIL = New System.Windows.Forms.GroupBox()
        Me.FRM_ATTACH = New System.Windows.Forms.GroupBox()
        Me.FRM_EMAIL.SuspendLayout()
        Me.FRM_ATTACH.SuspendLayout()
        Me.SuspendLayout()
        '
        'DAT_SUBJECT
        '
        Me.DAT_SUBJECT.AcceptsReturn = True
        Me.DAT_SUBJECT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_SUBJECT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SUBJECT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SUBJECT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SUBJECT.Location = New System.Drawing.Point(92, 68)
        Me.DAT_SUBJECT.MaxLength = 0
        Me.DAT_SUBJECT.Multiline = True
        Me.DAT_SUBJECT.Name = "DAT_SUBJECT"
        Me.DAT_SUBJECT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SUBJECT.Size = New System.Drawing.Size(305, 22)
        Me.DAT_SUBJECT.TabIndex = 5
        Me.TT.SetToolTip(Me.DAT_SUBJECT, "Type The Subject Of The Help Request")
        '
        'DAT_EMAIL
        '
        Me.DAT_EMAIL.AcceptsReturn = True
        Me.DAT_EMAIL.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_EMAIL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_EMAIL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_EMAIL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_EMAIL.Location = New System.Drawing.Point(92, 44)
        Me.DAT_EMAIL.MaxLength = 0
        Me.DAT_EMAIL.Multiline = True
        Me.DAT_EMAIL.Name = "DAT_EMAIL"
        Me.DAT_EMAIL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_EMAIL.Size = New System.Drawing.Size(305, 22)
        Me.DAT_EMAIL.TabIndex = 3
        Me.TT.SetToolTip(Me.DAT_EMAIL, "Type The Email Address Where The Response Should Be Sent")
        '
        'CMD_CLEAR
        '
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(145, 344)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(133, 25)
        Me.CMD_CLEAR.TabIndex = 11
        Me.CMD_CLEAR.Text = "Clea&r"
        Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear All Information")
        Me.CMD_CLEAR.UseVisualStyleBackColor = False
        '
        'DAT_NAME
        '
        Me.DAT_NAME.AcceptsReturn = True
        Me.DAT_NAME.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_NAME.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_NAME.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_NAME.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_NAME.Location = New System.Drawing.Point(92, 20)
        Me.DAT_NAME.MaxLength = 0
        Me.DAT_NAME.Multiline = True
        Me.DAT_NAME.Name = "DAT_NAME"
        Me.DAT_NAME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_NAME.Size = New System.Drawing.Size(305, 22)
        Me.DAT_NAME.TabIndex = 1
        Me.TT.SetToolTip(Me.DAT_NAME, "Type The Name Of The Person Sending The Request")
        '
        'DAT_MSG
        '
        Me.DAT_MSG.AcceptsReturn = True
        Me.DAT_MSG.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_MSG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MSG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MSG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MSG.Location = New System.Drawing.Point(16, 120)
        Me.DAT_MSG.Multiline = True
        Me.DAT_MSG.Name = "DAT_MSG"
        Me.DAT_MSG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MSG.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DAT_MSG.Size = New System.Drawing.Size(379, 136)
        Me.DAT_MSG.TabIndex = 9
        Me.TT.SetToolTip(Me.DAT_MSG, "Type The Details Of The Help Request")
        '
        'CMD_SEND
        '
        Me.CMD_SEND.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEND.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEND.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEND.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEND.Location = New System.Drawing.Point(282, 344)
        Me.CMD_SEND.Name = "CMD_SEND"
        Me.CMD_SEND.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEND.Size = New System.Drawing.Size(133, 25)
        Me.CMD_SEND.TabIndex = 12
        Me.CMD_SEND.Text = "&Send"
        Me.TT.SetToolTip(Me.CMD_SEND, "Click To Send Email & Exit The Screen")
        Me.CMD_SEND.UseVisualStyleBackColor = False
        '
        'CMD_CANCEL
        '
        Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 344)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(133, 25)
        Me.CMD_CANCEL.TabIndex = 10
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Sending Email")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'DAT_FILE
        '
        Me.DAT_FILE.AcceptsReturn = True
        Me.DAT_FILE.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_FILE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_FILE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_FILE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_FILE.Location = New System.Drawing.Point(16, 20)
        Me.DAT_FILE.MaxLength = 0
        Me.DAT_FILE.Multiline = True
        Me.DAT_FILE.Name = "DAT_FILE"
        Me.DAT_FILE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_FILE.Size = New System.Drawing.Size(269, 22)
        Me.DAT_FILE.TabIndex = 0
        Me.TT.SetToolTip(Me.DAT_FILE, "Type A File Name, Or Click Browse To Select A File To Attach To The Email")
        '
        'CMD_BROWSE
        '
        Me.CMD_BROWSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BROWSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BROWSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BROWSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BROWSE.Location = New System.Drawing.Point(296, 18)
        Me.CMD_BROWSE.Name = "CMD_BROWSE"
        Me.CMD_BROWSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BROWSE.Size = New System.Drawing.Size(100, 25)
        Me.CMD_BROWSE.TabIndex = 1
        Me.CMD_BROWSE.Text = "&Browse"
        Me.TT.SetToolTip(Me.CMD_BROWSE, "Click To Select A File To Attach")
        Me.CMD_BROWSE.UseVisualStyleBackColor = False
        '
        'LBL_MSG
        '
        Me.LBL_MSG.AutoSize = True
        Me.LBL_MSG.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_MSG.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MSG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MSG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MSG.Location = New System.Drawing.Point(16, 96)
        Me.LBL_MSG.Name = "LBL_MSG"
        Me.LBL_MSG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MSG.Size = New System.Drawing.Size(60, 14)
        Me.LBL_MSG.TabIndex = 8
        Me.LBL_MSG.Text = "Message..."
        '
        'LBL_SUBJECT
        '
        Me.LBL_SUBJECT.AutoSize = True
        Me.LBL_SUBJECT.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_SUBJECT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SUBJECT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SUBJECT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SUBJECT.Location = New System.Drawing.Point(16, 72)
        Me.LBL_SUBJECT.Name = "LBL_SUBJECT"
        Me.LBL_SUBJECT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SUBJECT.Size = New System.Drawing.Size(46, 14)
        Me.LBL_SUBJECT.TabIndex = 4
        Me.LBL_SUBJECT.Text = "Subject:"
        '
        'LBL_EMAIL
        '
        Me.LBL_EMAIL.AutoSize = True
        Me.LBL_EMAIL.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_EMAIL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EMAIL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EMAIL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EMAIL.Location = New System.Drawing.Point(16, 48)
        Me.LBL_EMAIL.Name = "LBL_EMAIL"
        Me.LBL_EMAIL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EMAIL.Size = New System.Drawing.Size(60, 14)
        Me.LBL_EMAIL.TabIndex = 2
        Me.LBL_EMAIL.Text = "Your Email:"
        '
        'LBL_NAME
        '
        Me.LBL_NAME.AutoSize = True
        Me.LBL_NAME.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_NAME.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_NAME.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_NAME.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_NAME.Location = New System.Drawing.Point(16, 24)
        Me.LBL_NAME.Name = "LBL_NAME"
        Me.LBL_NAME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_NAME.Size = New System.Drawing.Size(63, 14)
        Me.LBL_NAME.TabIndex = 0
        Me.LBL_NAME.Text = "Your Name:"
        '
        'FRM_EMAIL
        '
        Me.FRM_EMAIL.Controls.Add(Me.DAT_SUBJECT)
        Me.FRM_EMAIL.Controls.Add(Me.DAT_EMAIL)
        Me.FRM_EMAIL.Controls.Add(Me.DAT_NAME)
        Me.FRM_EMAIL.Controls.Add(Me.DAT_MSG)
        Me.FRM_EMAIL.Controls.Add(Me.LBL_MSG)
        Me.FRM_EMAIL.Controls.Add(Me.LBL_SUBJECT)
        Me.FRM_EMAIL.Controls.Add(Me.LBL_EMAIL)
        Me.FRM_EMAIL.Controls.Add(Me.LBL_NAME)
        Me.FRM_EMAIL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_EMAIL.Location = New System.Drawing.Point(8, 4)
        Me.FRM_EMAIL.Name = "FRM_EMAIL"
        Me.FRM_EMAIL.Size = New System.Drawing.Size(408, 268)
        Me.FRM_EMAIL.TabIndex = 0
        Me.FRM_EMAIL.TabStop = False
        Me.FRM_EMAIL.Text = "Email..."
        '
        'FRM_ATTACH
        '
        Me.FRM_ATTACH.Controls.Add(Me.CMD_BROWSE)
        Me.FRM_ATTACH.Controls.Add(Me.DAT_FILE)
        Me.FRM_ATTACH.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_ATTACH.Location = New System.Drawing.Point(8, 280)
        Me.FRM_ATTACH.Name = "FRM_ATTACH"
        Me.FRM_ATTACH.Size = New System.Drawing.Size(408, 56)
        Me.FRM_ATTACH.TabIndex = 1
        Me.FRM_ATTACH.TabStop = False
        Me.FRM_ATTACH.Text = "Attachment..."
        '
        'SendEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.CMD_CANCEL
        Me.ClientSize = New System.Drawing.Size(422, 391)
        Me.Controls.Add(Me.FRM_ATTACH)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_SEND)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.FRM_EMAIL)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(17, 64)
        Me.MaximizeBox = False
        Me.Name = "SendEmail"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Help Request..."
        Me.FRM_EMAIL.ResumeLayout(False)
        Me.FRM_EMAIL.PerformLayout()
        Me.FRM_ATTACH.ResumeLayout(False)
        Me.FRM_ATTACH.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents DAT_FILE As System.Windows.Forms.TextBox
	Public WithEvents CMD_BROWSE As System.Windows.Forms.Button
	Friend WithEvents FRM_EMAIL As GroupBox
	Friend WithEvents FRM_ATTACH As GroupBox
#End Region 
End Class
