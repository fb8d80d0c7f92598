<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class SelectDevice
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public TT As System.Windows.Forms.ToolTip
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents LST_MAKE As System.Windows.Forms.ComboBox
    Public WithEvents LST_MODEL As System.Windows.Forms.ComboBox
    Public WithEvents LST_ST As System.Windows.Forms.ComboBox
    Public WithEvents LST_BODY As System.Windows.Forms.ComboBox
    Public WithEvents LST_ORF As System.Windows.Forms.ComboBox
    Public WithEvents LBL_ST As System.Windows.Forms.Label
    Public WithEvents LBL_MAKE As System.Windows.Forms.Label
    Public WithEvents LBL_MODEL As System.Windows.Forms.Label
    Public WithEvents LBL_BODY As System.Windows.Forms.Label
    Public WithEvents LBL_ORF As System.Windows.Forms.Label
    Public WithEvents FRM_WIZARD As System.Windows.Forms.GroupBox
    Public WithEvents TB_WIZARD As System.Windows.Forms.TabPage
    Public WithEvents FULL_LIST As System.Windows.Forms.ListBox
    Public WithEvents FRM_LIST As System.Windows.Forms.GroupBox
    Public WithEvents TB_LIST As System.Windows.Forms.TabPage
    Public WithEvents TB As System.Windows.Forms.TabControl
    Public WithEvents CMD_APPLY As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button
        Me.TB = New System.Windows.Forms.TabControl
        Me.TB_WIZARD = New System.Windows.Forms.TabPage
        Me.FRM_WIZARD = New System.Windows.Forms.GroupBox
        Me.LST_MAKE = New System.Windows.Forms.ComboBox
        Me.LST_MODEL = New System.Windows.Forms.ComboBox
        Me.LST_ST = New System.Windows.Forms.ComboBox
        Me.LST_BODY = New System.Windows.Forms.ComboBox
        Me.LST_ORF = New System.Windows.Forms.ComboBox
        Me.LBL_ST = New System.Windows.Forms.Label
        Me.LBL_MAKE = New System.Windows.Forms.Label
        Me.LBL_MODEL = New System.Windows.Forms.Label
        Me.LBL_BODY = New System.Windows.Forms.Label
        Me.LBL_ORF = New System.Windows.Forms.Label
        Me.TB_LIST = New System.Windows.Forms.TabPage
        Me.FRM_LIST = New System.Windows.Forms.GroupBox
        Me.FULL_LIST = New System.Windows.Forms.ListBox
        Me.CMD_APPLY = New System.Windows.Forms.Button
        Me.CMD_CANCEL = New System.Windows.Forms.Button
        Me.TB.SuspendLayout()
        Me.TB_WIZARD.SuspendLayout()
        Me.FRM_WIZARD.SuspendLayout()
        Me.TB_LIST.SuspendLayout()
        Me.FRM_LIST.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(138, 208)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(126, 25)
        Me.CMD_HELP.TabIndex = 2
        Me.CMD_HELP.Text = "&Help"
        Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
        Me.CMD_HELP.UseVisualStyleBackColor = False
        '
        'TB
        '
        Me.TB.Controls.Add(Me.TB_WIZARD)
        Me.TB.Controls.Add(Me.TB_LIST)
        Me.TB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB.ItemSize = New System.Drawing.Size(42, 18)
        Me.TB.Location = New System.Drawing.Point(8, 4)
        Me.TB.Name = "TB"
        Me.TB.SelectedIndex = 0
        Me.TB.Size = New System.Drawing.Size(387, 197)
        Me.TB.TabIndex = 0
        Me.TT.SetToolTip(Me.TB, "Click To Display The Associated Data")
        '
        'TB_WIZARD
        '
        Me.TB_WIZARD.Controls.Add(Me.FRM_WIZARD)
        Me.TB_WIZARD.Location = New System.Drawing.Point(4, 22)
        Me.TB_WIZARD.Name = "TB_WIZARD"
        Me.TB_WIZARD.Size = New System.Drawing.Size(379, 171)
        Me.TB_WIZARD.TabIndex = 0
        Me.TB_WIZARD.Text = "Manufacturer/Model"
        '
        'FRM_WIZARD
        '
        Me.FRM_WIZARD.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_WIZARD.Controls.Add(Me.LST_MAKE)
        Me.FRM_WIZARD.Controls.Add(Me.LST_MODEL)
        Me.FRM_WIZARD.Controls.Add(Me.LST_ST)
        Me.FRM_WIZARD.Controls.Add(Me.LST_BODY)
        Me.FRM_WIZARD.Controls.Add(Me.LST_ORF)
        Me.FRM_WIZARD.Controls.Add(Me.LBL_ST)
        Me.FRM_WIZARD.Controls.Add(Me.LBL_MAKE)
        Me.FRM_WIZARD.Controls.Add(Me.LBL_MODEL)
        Me.FRM_WIZARD.Controls.Add(Me.LBL_BODY)
        Me.FRM_WIZARD.Controls.Add(Me.LBL_ORF)
        Me.FRM_WIZARD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_WIZARD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_WIZARD.Location = New System.Drawing.Point(8, 4)
        Me.FRM_WIZARD.Name = "FRM_WIZARD"
        Me.FRM_WIZARD.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_WIZARD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_WIZARD.Size = New System.Drawing.Size(361, 157)
        Me.FRM_WIZARD.TabIndex = 0
        Me.FRM_WIZARD.TabStop = False
        '
        'LST_MAKE
        '
        Me.LST_MAKE.BackColor = System.Drawing.SystemColors.Window
        Me.LST_MAKE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_MAKE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_MAKE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_MAKE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_MAKE.Location = New System.Drawing.Point(132, 20)
        Me.LST_MAKE.Name = "LST_MAKE"
        Me.LST_MAKE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_MAKE.Size = New System.Drawing.Size(213, 22)
        Me.LST_MAKE.Sorted = True
        Me.LST_MAKE.TabIndex = 1
        Me.TT.SetToolTip(Me.LST_MAKE, "Select An Item From The List")
        '
        'LST_MODEL
        '
        Me.LST_MODEL.BackColor = System.Drawing.SystemColors.Window
        Me.LST_MODEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_MODEL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_MODEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_MODEL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_MODEL.Location = New System.Drawing.Point(132, 44)
        Me.LST_MODEL.Name = "LST_MODEL"
        Me.LST_MODEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_MODEL.Size = New System.Drawing.Size(213, 22)
        Me.LST_MODEL.TabIndex = 3
        Me.TT.SetToolTip(Me.LST_MODEL, "Select An Item From The List")
        '
        'LST_ST
        '
        Me.LST_ST.BackColor = System.Drawing.SystemColors.Window
        Me.LST_ST.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_ST.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_ST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_ST.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_ST.Location = New System.Drawing.Point(132, 116)
        Me.LST_ST.Name = "LST_ST"
        Me.LST_ST.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_ST.Size = New System.Drawing.Size(213, 22)
        Me.LST_ST.Sorted = True
        Me.LST_ST.TabIndex = 9
        Me.TT.SetToolTip(Me.LST_ST, "Available Size/Type Codes - Select An Item From The List")
        '
        'LST_BODY
        '
        Me.LST_BODY.BackColor = System.Drawing.SystemColors.Window
        Me.LST_BODY.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_BODY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_BODY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_BODY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_BODY.Location = New System.Drawing.Point(132, 68)
        Me.LST_BODY.Name = "LST_BODY"
        Me.LST_BODY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_BODY.Size = New System.Drawing.Size(213, 22)
        Me.LST_BODY.Sorted = True
        Me.LST_BODY.TabIndex = 5
        Me.TT.SetToolTip(Me.LST_BODY, "Select An Item From The List")
        '
        'LST_ORF
        '
        Me.LST_ORF.BackColor = System.Drawing.SystemColors.Window
        Me.LST_ORF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_ORF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_ORF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_ORF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_ORF.Location = New System.Drawing.Point(132, 92)
        Me.LST_ORF.Name = "LST_ORF"
        Me.LST_ORF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_ORF.Size = New System.Drawing.Size(213, 22)
        Me.LST_ORF.Sorted = True
        Me.LST_ORF.TabIndex = 7
        Me.TT.SetToolTip(Me.LST_ORF, "Select An Item From The List")
        '
        'LBL_ST
        '
        Me.LBL_ST.AutoSize = True
        Me.LBL_ST.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ST.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ST.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_ST.Location = New System.Drawing.Point(16, 120)
        Me.LBL_ST.Name = "LBL_ST"
        Me.LBL_ST.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ST.Size = New System.Drawing.Size(85, 14)
        Me.LBL_ST.TabIndex = 8
        Me.LBL_ST.Text = "Size/Type Code:"
        '
        'LBL_MAKE
        '
        Me.LBL_MAKE.AutoSize = True
        Me.LBL_MAKE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAKE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAKE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAKE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_MAKE.Location = New System.Drawing.Point(16, 24)
        Me.LBL_MAKE.Name = "LBL_MAKE"
        Me.LBL_MAKE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAKE.Size = New System.Drawing.Size(75, 14)
        Me.LBL_MAKE.TabIndex = 0
        Me.LBL_MAKE.Text = "Manufacturer:"
        '
        'LBL_MODEL
        '
        Me.LBL_MODEL.AutoSize = True
        Me.LBL_MODEL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MODEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MODEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MODEL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_MODEL.Location = New System.Drawing.Point(16, 48)
        Me.LBL_MODEL.Name = "LBL_MODEL"
        Me.LBL_MODEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MODEL.Size = New System.Drawing.Size(38, 14)
        Me.LBL_MODEL.TabIndex = 2
        Me.LBL_MODEL.Text = "Model:"
        '
        'LBL_BODY
        '
        Me.LBL_BODY.AutoSize = True
        Me.LBL_BODY.BackColor = System.Drawing.Color.Transparent
        Me.LBL_BODY.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_BODY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_BODY.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_BODY.Location = New System.Drawing.Point(16, 72)
        Me.LBL_BODY.Name = "LBL_BODY"
        Me.LBL_BODY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_BODY.Size = New System.Drawing.Size(59, 14)
        Me.LBL_BODY.TabIndex = 4
        Me.LBL_BODY.Text = "Body Size:"
        '
        'LBL_ORF
        '
        Me.LBL_ORF.AutoSize = True
        Me.LBL_ORF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ORF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ORF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ORF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_ORF.Location = New System.Drawing.Point(16, 96)
        Me.LBL_ORF.Name = "LBL_ORF"
        Me.LBL_ORF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ORF.Size = New System.Drawing.Size(66, 14)
        Me.LBL_ORF.TabIndex = 6
        Me.LBL_ORF.Text = "Orifice Size:"
        '
        'TB_LIST
        '
        Me.TB_LIST.Controls.Add(Me.FRM_LIST)
        Me.TB_LIST.Location = New System.Drawing.Point(4, 22)
        Me.TB_LIST.Name = "TB_LIST"
        Me.TB_LIST.Size = New System.Drawing.Size(379, 171)
        Me.TB_LIST.TabIndex = 1
        Me.TB_LIST.Text = "Full List"
        '
        'FRM_LIST
        '
        Me.FRM_LIST.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_LIST.Controls.Add(Me.FULL_LIST)
        Me.FRM_LIST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_LIST.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_LIST.Location = New System.Drawing.Point(8, 4)
        Me.FRM_LIST.Name = "FRM_LIST"
        Me.FRM_LIST.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_LIST.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_LIST.Size = New System.Drawing.Size(361, 157)
        Me.FRM_LIST.TabIndex = 15
        Me.FRM_LIST.TabStop = False
        '
        'FULL_LIST
        '
        Me.FULL_LIST.BackColor = System.Drawing.SystemColors.Window
        Me.FULL_LIST.Cursor = System.Windows.Forms.Cursors.Default
        Me.FULL_LIST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FULL_LIST.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FULL_LIST.ItemHeight = 14
        Me.FULL_LIST.Location = New System.Drawing.Point(12, 20)
        Me.FULL_LIST.Name = "FULL_LIST"
        Me.FULL_LIST.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FULL_LIST.Size = New System.Drawing.Size(337, 116)
        Me.FULL_LIST.TabIndex = 6
        Me.TT.SetToolTip(Me.FULL_LIST, "Available Size/Type Codes - Select An Item From The List")
        '
        'CMD_APPLY
        '
        Me.CMD_APPLY.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_APPLY.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_APPLY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_APPLY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_APPLY.Location = New System.Drawing.Point(268, 208)
        Me.CMD_APPLY.Name = "CMD_APPLY"
        Me.CMD_APPLY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_APPLY.Size = New System.Drawing.Size(127, 25)
        Me.CMD_APPLY.TabIndex = 3
        Me.CMD_APPLY.Text = "&Apply"
        Me.TT.SetToolTip(Me.CMD_APPLY, "Click To Exit & Apply The Size/Type Code")
        Me.CMD_APPLY.UseVisualStyleBackColor = False
        '
        'CMD_CANCEL
        '
        Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CANCEL.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 208)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(126, 25)
        Me.CMD_CANCEL.TabIndex = 1
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Applying The Size/Type Code")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'SelectDevice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.CMD_CANCEL
        Me.ClientSize = New System.Drawing.Size(403, 250)
        Me.ControlBox = False
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.TB)
        Me.Controls.Add(Me.CMD_APPLY)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(248, 146)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SelectDevice"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Device Selection..."
        Me.TB.ResumeLayout(False)
        Me.TB_WIZARD.ResumeLayout(False)
        Me.FRM_WIZARD.ResumeLayout(False)
        Me.FRM_WIZARD.PerformLayout()
        Me.TB_LIST.ResumeLayout(False)
        Me.FRM_LIST.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
