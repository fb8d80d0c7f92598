<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AppAdd
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Public TT As System.Windows.Forms.ToolTip
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents CMD_PATH As System.Windows.Forms.Button
    Public WithEvents DAT_PATH As System.Windows.Forms.TextBox
    Public WithEvents DAT_DESC As System.Windows.Forms.TextBox
    Public WithEvents LBL_PATH As System.Windows.Forms.Label
    Public WithEvents LBL_DESC As System.Windows.Forms.Label
    Public WithEvents FRM As System.Windows.Forms.GroupBox
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AppAdd))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_PATH = New System.Windows.Forms.Button()
        Me.DAT_PATH = New System.Windows.Forms.TextBox()
        Me.DAT_DESC = New System.Windows.Forms.TextBox()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.FRM = New System.Windows.Forms.GroupBox()
        Me.LBL_PATH = New System.Windows.Forms.Label()
        Me.LBL_DESC = New System.Windows.Forms.Label()
        Me.FRM.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(183, 116)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(171, 25)
        Me.CMD_HELP.TabIndex = 4
        Me.CMD_HELP.Text = "&Help"
        Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
        Me.CMD_HELP.UseVisualStyleBackColor = False
        '
        'CMD_PATH
        '
        Me.CMD_PATH.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PATH.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PATH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PATH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PATH.Location = New System.Drawing.Point(12, 68)
        Me.CMD_PATH.Name = "CMD_PATH"
        Me.CMD_PATH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PATH.Size = New System.Drawing.Size(493, 25)
        Me.CMD_PATH.TabIndex = 4
        Me.CMD_PATH.Text = "&Select Path && Name"
        Me.TT.SetToolTip(Me.CMD_PATH, "Click To Select A Path & Name")
        Me.CMD_PATH.UseVisualStyleBackColor = False
        '
        'DAT_PATH
        '
        Me.DAT_PATH.AcceptsReturn = True
        Me.DAT_PATH.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PATH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PATH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PATH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PATH.Location = New System.Drawing.Point(96, 40)
        Me.DAT_PATH.MaxLength = 0
        Me.DAT_PATH.Multiline = True
        Me.DAT_PATH.Name = "DAT_PATH"
        Me.DAT_PATH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PATH.Size = New System.Drawing.Size(409, 22)
        Me.DAT_PATH.TabIndex = 3
        Me.TT.SetToolTip(Me.DAT_PATH, "Application Location - Type Information")
        '
        'DAT_DESC
        '
        Me.DAT_DESC.AcceptsReturn = True
        Me.DAT_DESC.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_DESC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DESC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DESC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DESC.Location = New System.Drawing.Point(96, 16)
        Me.DAT_DESC.MaxLength = 0
        Me.DAT_DESC.Multiline = True
        Me.DAT_DESC.Name = "DAT_DESC"
        Me.DAT_DESC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DESC.Size = New System.Drawing.Size(409, 22)
        Me.DAT_DESC.TabIndex = 1
        Me.TT.SetToolTip(Me.DAT_DESC, "Application Description - Type Information")
        '
        'CMD_CANCEL
        '
        Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 116)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(171, 25)
        Me.CMD_CANCEL.TabIndex = 3
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'CMD_CLOSE
        '
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(358, 116)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(171, 25)
        Me.CMD_CLOSE.TabIndex = 5
        Me.CMD_CLOSE.Text = "&Close"
        Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        '
        'FRM
        '
        Me.FRM.BackColor = System.Drawing.SystemColors.Control
        Me.FRM.Controls.Add(Me.CMD_PATH)
        Me.FRM.Controls.Add(Me.DAT_PATH)
        Me.FRM.Controls.Add(Me.DAT_DESC)
        Me.FRM.Controls.Add(Me.LBL_PATH)
        Me.FRM.Controls.Add(Me.LBL_DESC)
        Me.FRM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM.Location = New System.Drawing.Point(8, 4)
        Me.FRM.Name = "FRM"
        Me.FRM.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM.Size = New System.Drawing.Size(521, 105)
        Me.FRM.TabIndex = 0
        Me.FRM.TabStop = False
        '
        'LBL_PATH
        '
        Me.LBL_PATH.AutoSize = True
        Me.LBL_PATH.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PATH.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PATH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PATH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PATH.Location = New System.Drawing.Point(12, 44)
        Me.LBL_PATH.Name = "LBL_PATH"
        Me.LBL_PATH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PATH.Size = New System.Drawing.Size(71, 14)
        Me.LBL_PATH.TabIndex = 2
        Me.LBL_PATH.Text = "Path && Name:"
        '
        'LBL_DESC
        '
        Me.LBL_DESC.AutoSize = True
        Me.LBL_DESC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DESC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DESC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DESC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DESC.Location = New System.Drawing.Point(12, 20)
        Me.LBL_DESC.Name = "LBL_DESC"
        Me.LBL_DESC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DESC.Size = New System.Drawing.Size(64, 14)
        Me.LBL_DESC.TabIndex = 0
        Me.LBL_DESC.Text = "Description:"
        '
        'AppAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(537, 160)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.FRM)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(167, 185)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AppAdd"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Application Properties..."
        Me.FRM.ResumeLayout(False)
        Me.FRM.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
