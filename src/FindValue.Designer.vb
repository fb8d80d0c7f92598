<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FindValue
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents DAT As System.Windows.Forms.TextBox
    Public WithEvents FRM As System.Windows.Forms.GroupBox
    Public WithEvents CMD_FIRST As System.Windows.Forms.Button
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    Public WithEvents CMD_NEXT As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.DAT = New System.Windows.Forms.TextBox()
        Me.CMD_FIRST = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_NEXT = New System.Windows.Forms.Button()
        Me.FRM = New System.Windows.Forms.GroupBox()
        Me.FRM.SuspendLayout()
        Me.SuspendLayout()
        '
        'DAT
        '
        Me.DAT.AcceptsReturn = True
        Me.DAT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT.Location = New System.Drawing.Point(16, 20)
        Me.DAT.MaxLength = 0
        Me.DAT.Multiline = True
        Me.DAT.Name = "DAT"
        Me.DAT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT.Size = New System.Drawing.Size(313, 22)
        Me.DAT.TabIndex = 0
        Me.DAT.Text = " "
        Me.TT.SetToolTip(Me.DAT, "Type A Value To Find")
        '
        'CMD_FIRST
        '
        Me.CMD_FIRST.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_FIRST.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_FIRST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_FIRST.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_FIRST.Location = New System.Drawing.Point(124, 64)
        Me.CMD_FIRST.Name = "CMD_FIRST"
        Me.CMD_FIRST.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_FIRST.Size = New System.Drawing.Size(112, 25)
        Me.CMD_FIRST.TabIndex = 2
        Me.CMD_FIRST.Text = "&Find First"
        Me.TT.SetToolTip(Me.CMD_FIRST, "Click To Find A Value")
        Me.CMD_FIRST.UseVisualStyleBackColor = False
        '
        'CMD_CLOSE
        '
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(8, 64)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(112, 25)
        Me.CMD_CLOSE.TabIndex = 1
        Me.CMD_CLOSE.Text = "&Close"
        Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit")
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        '
        'CMD_NEXT
        '
        Me.CMD_NEXT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NEXT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NEXT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NEXT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NEXT.Location = New System.Drawing.Point(240, 64)
        Me.CMD_NEXT.Name = "CMD_NEXT"
        Me.CMD_NEXT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NEXT.Size = New System.Drawing.Size(113, 25)
        Me.CMD_NEXT.TabIndex = 3
        Me.CMD_NEXT.Text = "Find &Next"
        Me.TT.SetToolTip(Me.CMD_NEXT, "Click To Find The Next Value")
        Me.CMD_NEXT.UseVisualStyleBackColor = False
        '
        'FRM
        '
        Me.FRM.BackColor = System.Drawing.SystemColors.Control
        Me.FRM.Controls.Add(Me.DAT)
        Me.FRM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM.Location = New System.Drawing.Point(8, 4)
        Me.FRM.Name = "FRM"
        Me.FRM.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM.Size = New System.Drawing.Size(345, 53)
        Me.FRM.TabIndex = 4
        Me.FRM.TabStop = False
        '
        'FindValue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.CMD_CLOSE
        Me.ClientSize = New System.Drawing.Size(364, 107)
        Me.ControlBox = False
        Me.Controls.Add(Me.FRM)
        Me.Controls.Add(Me.CMD_FIRST)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Controls.Add(Me.CMD_NEXT)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(83, 155)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FindValue"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Find..."
        Me.FRM.ResumeLayout(False)
        Me.FRM.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
