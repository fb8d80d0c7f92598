<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetColumns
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
    Public WithEvents LST_COLS As System.Windows.Forms.CheckedListBox
    Public WithEvents FRM As System.Windows.Forms.GroupBox
    Public WithEvents CMD_OK As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.LST_COLS = New System.Windows.Forms.CheckedListBox()
        Me.CMD_OK = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.FRM = New System.Windows.Forms.GroupBox()
        Me.FRM.SuspendLayout()
        Me.SuspendLayout()
        '
        'LST_COLS
        '
        Me.LST_COLS.BackColor = System.Drawing.SystemColors.Window
        Me.LST_COLS.CheckOnClick = True
        Me.LST_COLS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_COLS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_COLS.IntegralHeight = False
        Me.LST_COLS.Location = New System.Drawing.Point(16, 20)
        Me.LST_COLS.Name = "LST_COLS"
        Me.LST_COLS.Size = New System.Drawing.Size(313, 240)
        Me.LST_COLS.TabIndex = 0
        Me.TT.SetToolTip(Me.LST_COLS, "Check The Columns To Show")
        '
        'CMD_OK
        '
        Me.CMD_OK.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OK.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OK.Location = New System.Drawing.Point(240, 284)
        Me.CMD_OK.Name = "CMD_OK"
        Me.CMD_OK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OK.Size = New System.Drawing.Size(113, 25)
        Me.CMD_OK.TabIndex = 1
        Me.CMD_OK.Text = "&OK"
        Me.TT.SetToolTip(Me.CMD_OK, "Click To Show The Checked Columns")
        Me.CMD_OK.UseVisualStyleBackColor = False
        '
        'CMD_CANCEL
        '
        Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 284)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(112, 25)
        Me.CMD_CANCEL.TabIndex = 2
        Me.CMD_CANCEL.Text = "&Cancel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'FRM
        '
        Me.FRM.BackColor = System.Drawing.SystemColors.Control
        Me.FRM.Controls.Add(Me.LST_COLS)
        Me.FRM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM.Location = New System.Drawing.Point(8, 4)
        Me.FRM.Name = "FRM"
        Me.FRM.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM.Size = New System.Drawing.Size(345, 272)
        Me.FRM.TabIndex = 3
        Me.FRM.TabStop = False
        Me.FRM.Text = "Columns Shown..."
        '
        'SetColumns
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.AcceptButton = Me.CMD_OK
        Me.CancelButton = Me.CMD_CANCEL
        Me.ClientSize = New System.Drawing.Size(364, 319)
        Me.ControlBox = False
        Me.Controls.Add(Me.FRM)
        Me.Controls.Add(Me.CMD_OK)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SetColumns"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Set Columns..."
        Me.FRM.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
