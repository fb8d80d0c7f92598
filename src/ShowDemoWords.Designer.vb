<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShowDemoWords
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public WithEvents CMD_VIEW As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_CONT As System.Windows.Forms.Button
    Public TT As System.Windows.Forms.ToolTip
    Public WithEvents TXT As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShowDemoWords))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_VIEW = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_CONT = New System.Windows.Forms.Button()
        Me.TXT = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'CMD_VIEW
        '
        Me.CMD_VIEW.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_VIEW.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_VIEW.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.CMD_VIEW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_VIEW.Location = New System.Drawing.Point(8, 228)
        Me.CMD_VIEW.Name = "CMD_VIEW"
        Me.CMD_VIEW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_VIEW.Size = New System.Drawing.Size(289, 25)
        Me.CMD_VIEW.TabIndex = 1
        Me.CMD_VIEW.Text = "&View Demonstration Guide"
        Me.TT.SetToolTip(Me.CMD_VIEW, "Click To Display The Demonstration Guide")
        Me.CMD_VIEW.UseVisualStyleBackColor = False
        '
        'CMD_PRINT
        '
        Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PRINT.Location = New System.Drawing.Point(8, 256)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(143, 25)
        Me.CMD_PRINT.TabIndex = 2
        Me.CMD_PRINT.Text = "&Print"
        Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print The Demo Information")
        Me.CMD_PRINT.UseVisualStyleBackColor = False
        '
        'CMD_CONT
        '
        Me.CMD_CONT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CONT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CONT.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.CMD_CONT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CONT.Location = New System.Drawing.Point(155, 256)
        Me.CMD_CONT.Name = "CMD_CONT"
        Me.CMD_CONT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CONT.Size = New System.Drawing.Size(142, 25)
        Me.CMD_CONT.TabIndex = 3
        Me.CMD_CONT.Text = "&Continue..."
        Me.TT.SetToolTip(Me.CMD_CONT, "Click To Proceed")
        Me.CMD_CONT.UseVisualStyleBackColor = False
        '
        'TXT
        '
        Me.TXT.AcceptsReturn = True
        Me.TXT.BackColor = System.Drawing.SystemColors.Window
        Me.TXT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TXT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TXT.Location = New System.Drawing.Point(8, 8)
        Me.TXT.MaxLength = 0
        Me.TXT.Multiline = True
        Me.TXT.Name = "TXT"
        Me.TXT.ReadOnly = True
        Me.TXT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TXT.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TXT.Size = New System.Drawing.Size(289, 213)
        Me.TXT.TabIndex = 0
        Me.TXT.Text = "Text1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.TT.SetToolTip(Me.TXT, "Use The Scroll Bar To View The Notes")
        '
        'ShowDemoWords
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 14!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(308, 300)
        Me.Controls.Add(Me.CMD_VIEW)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_CONT)
        Me.Controls.Add(Me.TXT)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "ShowDemoWords"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Demonstration Notes..."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
