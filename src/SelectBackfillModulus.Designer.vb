<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class SelectBackfillModulus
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
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents FRM_1 As System.Windows.Forms.GroupBox
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_APPLY As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelectBackfillModulus))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_APPLY = New System.Windows.Forms.Button()
        Me.FRM_1 = New System.Windows.Forms.GroupBox()
        Me.GRD = New System.Windows.Forms.DataGridView()
        Me.FRM_1.SuspendLayout()
        CType(Me.GRD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(250, 264)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(238, 25)
        Me.CMD_HELP.TabIndex = 2
        Me.CMD_HELP.Text = "&Help"
        Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
        Me.CMD_HELP.UseVisualStyleBackColor = False
        '
        'CMD_CANCEL
        '
        Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 264)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(238, 25)
        Me.CMD_CANCEL.TabIndex = 1
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Applying The Selected Value")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'CMD_APPLY
        '
        Me.CMD_APPLY.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_APPLY.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_APPLY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_APPLY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_APPLY.Location = New System.Drawing.Point(492, 264)
        Me.CMD_APPLY.Name = "CMD_APPLY"
        Me.CMD_APPLY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_APPLY.Size = New System.Drawing.Size(239, 25)
        Me.CMD_APPLY.TabIndex = 3
        Me.CMD_APPLY.Text = "&Apply"
        Me.TT.SetToolTip(Me.CMD_APPLY, "Click To Exit & Apply The Selected Value")
        Me.CMD_APPLY.UseVisualStyleBackColor = False
        '
        'FRM_1
        '
        Me.FRM_1.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_1.Controls.Add(Me.GRD)
        Me.FRM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_1.Location = New System.Drawing.Point(8, 4)
        Me.FRM_1.Name = "FRM_1"
        Me.FRM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_1.Size = New System.Drawing.Size(721, 253)
        Me.FRM_1.TabIndex = 4
        Me.FRM_1.TabStop = False
        Me.FRM_1.Text = "Select A Value..."
        '
        'GRD
        '
        Me.GRD.AllowUserToAddRows = False
        Me.GRD.AllowUserToDeleteRows = False
        Me.GRD.AllowUserToResizeRows = False
        Me.GRD.BackgroundColor = System.Drawing.SystemColors.Window
        Me.GRD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GRD.ColumnHeadersHeight = 22
        Me.GRD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GRD.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GRD.Location = New System.Drawing.Point(8, 16)
        Me.GRD.MultiSelect = False
        Me.GRD.Name = "GRD"
        Me.GRD.RowHeadersVisible = False
        Me.GRD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.GRD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GRD.Size = New System.Drawing.Size(706, 228)
        Me.GRD.TabIndex = 0
        Me.TT.SetToolTip(Me.GRD, "Select A Modulus Value")
        '
        'SelectBackfillModulus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(738, 308)
        Me.ControlBox = False
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.FRM_1)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_APPLY)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(167, 185)
        Me.MaximizeBox = False
        Me.Name = "SelectBackfillModulus"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Backfill Soil Modulus Values..."
        Me.FRM_1.ResumeLayout(False)
        CType(Me.GRD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GRD As DataGridView
#End Region
End Class
