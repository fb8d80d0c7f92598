<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetComponent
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
    Public TT As System.Windows.Forms.ToolTip

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public WithEvents CMD_SEL_PIPE As System.Windows.Forms.Button
    Public WithEvents CMD_INFO_PIPE As System.Windows.Forms.Button
    Public WithEvents LST_LUS As System.Windows.Forms.ComboBox
    Public WithEvents LST_CODE_PIPE As System.Windows.Forms.ComboBox
    Public WithEvents DAT_LENGTH As System.Windows.Forms.TextBox
    Public WithEvents LBL_LENGTH As System.Windows.Forms.Label
    Public WithEvents LBL_CODE_PIPE As System.Windows.Forms.Label
    Public WithEvents FRM_1 As System.Windows.Forms.GroupBox
    Public WithEvents TB_1 As System.Windows.Forms.TabPage
    Public WithEvents DAT_LST_QUANT As System.Windows.Forms.ComboBox
    Public WithEvents LST_FIT As System.Windows.Forms.ComboBox
    Public WithEvents CMD_INFO_FIT As System.Windows.Forms.Button
    Public WithEvents CMD_SEL_FIT As System.Windows.Forms.Button
    Public WithEvents LBL_CODE_FIT As System.Windows.Forms.Label
    Public WithEvents LBL_QUANT As System.Windows.Forms.Label
    Public WithEvents FRM_2 As System.Windows.Forms.GroupBox
    Public WithEvents TB_2 As System.Windows.Forms.TabPage
    Public WithEvents TB As System.Windows.Forms.TabControl
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_ADD As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SetComponent))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.TB = New System.Windows.Forms.TabControl()
        Me.TB_1 = New System.Windows.Forms.TabPage()
        Me.FRM_1 = New System.Windows.Forms.GroupBox()
        Me.CMD_SEL_PIPE = New System.Windows.Forms.Button()
        Me.CMD_INFO_PIPE = New System.Windows.Forms.Button()
        Me.LST_LUS = New System.Windows.Forms.ComboBox()
        Me.LST_CODE_PIPE = New System.Windows.Forms.ComboBox()
        Me.DAT_LENGTH = New System.Windows.Forms.TextBox()
        Me.LBL_LENGTH = New System.Windows.Forms.Label()
        Me.LBL_CODE_PIPE = New System.Windows.Forms.Label()
        Me.TB_2 = New System.Windows.Forms.TabPage()
        Me.FRM_2 = New System.Windows.Forms.GroupBox()
        Me.DAT_LST_QUANT = New System.Windows.Forms.ComboBox()
        Me.LST_FIT = New System.Windows.Forms.ComboBox()
        Me.CMD_INFO_FIT = New System.Windows.Forms.Button()
        Me.CMD_SEL_FIT = New System.Windows.Forms.Button()
        Me.LBL_CODE_FIT = New System.Windows.Forms.Label()
        Me.LBL_QUANT = New System.Windows.Forms.Label()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_ADD = New System.Windows.Forms.Button()
        Me.TB.SuspendLayout()
        Me.TB_1.SuspendLayout()
        Me.FRM_1.SuspendLayout()
        Me.TB_2.SuspendLayout()
        Me.FRM_2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TB
        '
        Me.TB.Controls.Add(Me.TB_1)
        Me.TB.Controls.Add(Me.TB_2)
        Me.TB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB.ItemSize = New System.Drawing.Size(42, 18)
        Me.TB.Location = New System.Drawing.Point(8, 5)
        Me.TB.Name = "TB"
        Me.TB.SelectedIndex = 0
        Me.TB.Size = New System.Drawing.Size(361, 121)
        Me.TB.TabIndex = 0
        Me.TT.SetToolTip(Me.TB, "Click To Display The Associated Data")
        '
        'TB_1
        '
        Me.TB_1.Controls.Add(Me.FRM_1)
        Me.TB_1.Location = New System.Drawing.Point(4, 22)
        Me.TB_1.Name = "TB_1"
        Me.TB_1.Size = New System.Drawing.Size(353, 95)
        Me.TB_1.TabIndex = 0
        Me.TB_1.Text = "Piping"
        '
        'FRM_1
        '
        Me.FRM_1.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_1.Controls.Add(Me.CMD_SEL_PIPE)
        Me.FRM_1.Controls.Add(Me.CMD_INFO_PIPE)
        Me.FRM_1.Controls.Add(Me.LST_LUS)
        Me.FRM_1.Controls.Add(Me.LST_CODE_PIPE)
        Me.FRM_1.Controls.Add(Me.DAT_LENGTH)
        Me.FRM_1.Controls.Add(Me.LBL_LENGTH)
        Me.FRM_1.Controls.Add(Me.LBL_CODE_PIPE)
        Me.FRM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_1.Location = New System.Drawing.Point(8, 4)
        Me.FRM_1.Name = "FRM_1"
        Me.FRM_1.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_1.Size = New System.Drawing.Size(337, 81)
        Me.FRM_1.TabIndex = 0
        Me.FRM_1.TabStop = False
        Me.FRM_1.Text = "Segment Data..."
        '
        'CMD_SEL_PIPE
        '
        Me.CMD_SEL_PIPE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_PIPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_PIPE.Location = New System.Drawing.Point(89, 20)
        Me.CMD_SEL_PIPE.Name = "CMD_SEL_PIPE"
        Me.CMD_SEL_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_PIPE.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_PIPE.TabIndex = 1
        Me.CMD_SEL_PIPE.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_PIPE, "Click To Display A Selection Screen")
        Me.CMD_SEL_PIPE.UseVisualStyleBackColor = False
        '
        'CMD_INFO_PIPE
        '
        Me.CMD_INFO_PIPE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INFO_PIPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INFO_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INFO_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INFO_PIPE.Location = New System.Drawing.Point(307, 20)
        Me.CMD_INFO_PIPE.Name = "CMD_INFO_PIPE"
        Me.CMD_INFO_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INFO_PIPE.Size = New System.Drawing.Size(13, 20)
        Me.CMD_INFO_PIPE.TabIndex = 3
        Me.CMD_INFO_PIPE.Text = "i"
        Me.TT.SetToolTip(Me.CMD_INFO_PIPE, "Click To Display The Device Data")
        Me.CMD_INFO_PIPE.UseVisualStyleBackColor = False
        '
        'LST_LUS
        '
        Me.LST_LUS.BackColor = System.Drawing.SystemColors.Window
        Me.LST_LUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_LUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_LUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_LUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_LUS.Location = New System.Drawing.Point(200, 44)
        Me.LST_LUS.Name = "LST_LUS"
        Me.LST_LUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_LUS.Size = New System.Drawing.Size(105, 22)
        Me.LST_LUS.TabIndex = 6
        Me.TT.SetToolTip(Me.LST_LUS, "Dimensional Units - Select A Unit From The List")
        '
        'LST_CODE_PIPE
        '
        Me.LST_CODE_PIPE.BackColor = System.Drawing.SystemColors.Window
        Me.LST_CODE_PIPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_CODE_PIPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_CODE_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_CODE_PIPE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_CODE_PIPE.Location = New System.Drawing.Point(104, 20)
        Me.LST_CODE_PIPE.Name = "LST_CODE_PIPE"
        Me.LST_CODE_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_CODE_PIPE.Size = New System.Drawing.Size(201, 22)
        Me.LST_CODE_PIPE.TabIndex = 2
        Me.TT.SetToolTip(Me.LST_CODE_PIPE, "Select An Item From The List Or Click '?' To Display A Selection Screen")
        '
        'DAT_LENGTH
        '
        Me.DAT_LENGTH.AcceptsReturn = True
        Me.DAT_LENGTH.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LENGTH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_LENGTH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LENGTH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LENGTH.Location = New System.Drawing.Point(104, 44)
        Me.DAT_LENGTH.MaxLength = 0
        Me.DAT_LENGTH.Multiline = True
        Me.DAT_LENGTH.Name = "DAT_LENGTH"
        Me.DAT_LENGTH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LENGTH.Size = New System.Drawing.Size(93, 22)
        Me.DAT_LENGTH.TabIndex = 5
        Me.TT.SetToolTip(Me.DAT_LENGTH, "Type A Value")
        '
        'LBL_LENGTH
        '
        Me.LBL_LENGTH.AutoSize = True
        Me.LBL_LENGTH.BackColor = System.Drawing.Color.Transparent
        Me.LBL_LENGTH.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LENGTH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_LENGTH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_LENGTH.Location = New System.Drawing.Point(16, 47)
        Me.LBL_LENGTH.Name = "LBL_LENGTH"
        Me.LBL_LENGTH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LENGTH.Size = New System.Drawing.Size(43, 14)
        Me.LBL_LENGTH.TabIndex = 4
        Me.LBL_LENGTH.Text = "Length:"
        '
        'LBL_CODE_PIPE
        '
        Me.LBL_CODE_PIPE.AutoSize = True
        Me.LBL_CODE_PIPE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CODE_PIPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CODE_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CODE_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CODE_PIPE.Location = New System.Drawing.Point(16, 24)
        Me.LBL_CODE_PIPE.Name = "LBL_CODE_PIPE"
        Me.LBL_CODE_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CODE_PIPE.Size = New System.Drawing.Size(57, 14)
        Me.LBL_CODE_PIPE.TabIndex = 0
        Me.LBL_CODE_PIPE.Text = "Size/Type:"
        '
        'TB_2
        '
        Me.TB_2.Controls.Add(Me.FRM_2)
        Me.TB_2.Location = New System.Drawing.Point(4, 22)
        Me.TB_2.Name = "TB_2"
        Me.TB_2.Size = New System.Drawing.Size(353, 95)
        Me.TB_2.TabIndex = 1
        Me.TB_2.Text = "Fittings"
        '
        'FRM_2
        '
        Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_2.Controls.Add(Me.DAT_LST_QUANT)
        Me.FRM_2.Controls.Add(Me.LST_FIT)
        Me.FRM_2.Controls.Add(Me.CMD_INFO_FIT)
        Me.FRM_2.Controls.Add(Me.CMD_SEL_FIT)
        Me.FRM_2.Controls.Add(Me.LBL_CODE_FIT)
        Me.FRM_2.Controls.Add(Me.LBL_QUANT)
        Me.FRM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_2.Location = New System.Drawing.Point(8, 4)
        Me.FRM_2.Name = "FRM_2"
        Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_2.Size = New System.Drawing.Size(337, 81)
        Me.FRM_2.TabIndex = 0
        Me.FRM_2.TabStop = False
        Me.FRM_2.Text = "Fitting Data..."
        '
        'DAT_LST_QUANT
        '
        Me.DAT_LST_QUANT.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_QUANT.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_QUANT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_QUANT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_QUANT.Location = New System.Drawing.Point(104, 44)
        Me.DAT_LST_QUANT.Name = "DAT_LST_QUANT"
        Me.DAT_LST_QUANT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_QUANT.Size = New System.Drawing.Size(201, 22)
        Me.DAT_LST_QUANT.TabIndex = 5
        Me.DAT_LST_QUANT.Text = "DAT_LST"
        Me.TT.SetToolTip(Me.DAT_LST_QUANT, "Select An Item From The List")
        '
        'LST_FIT
        '
        Me.LST_FIT.BackColor = System.Drawing.SystemColors.Window
        Me.LST_FIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_FIT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_FIT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_FIT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_FIT.Location = New System.Drawing.Point(104, 20)
        Me.LST_FIT.Name = "LST_FIT"
        Me.LST_FIT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_FIT.Size = New System.Drawing.Size(201, 22)
        Me.LST_FIT.TabIndex = 2
        Me.TT.SetToolTip(Me.LST_FIT, "Select An Item From The List Or Click '?' To Display A Selection Screen")
        '
        'CMD_INFO_FIT
        '
        Me.CMD_INFO_FIT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INFO_FIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INFO_FIT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INFO_FIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INFO_FIT.Location = New System.Drawing.Point(307, 20)
        Me.CMD_INFO_FIT.Name = "CMD_INFO_FIT"
        Me.CMD_INFO_FIT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INFO_FIT.Size = New System.Drawing.Size(13, 20)
        Me.CMD_INFO_FIT.TabIndex = 3
        Me.CMD_INFO_FIT.Text = "i"
        Me.TT.SetToolTip(Me.CMD_INFO_FIT, "Click To Display The Device Data")
        Me.CMD_INFO_FIT.UseVisualStyleBackColor = False
        '
        'CMD_SEL_FIT
        '
        Me.CMD_SEL_FIT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_FIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_FIT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_FIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_FIT.Location = New System.Drawing.Point(89, 20)
        Me.CMD_SEL_FIT.Name = "CMD_SEL_FIT"
        Me.CMD_SEL_FIT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_FIT.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_FIT.TabIndex = 1
        Me.CMD_SEL_FIT.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_FIT, "Click To Display A Selection Screen")
        Me.CMD_SEL_FIT.UseVisualStyleBackColor = False
        '
        'LBL_CODE_FIT
        '
        Me.LBL_CODE_FIT.AutoSize = True
        Me.LBL_CODE_FIT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CODE_FIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CODE_FIT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CODE_FIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CODE_FIT.Location = New System.Drawing.Point(16, 24)
        Me.LBL_CODE_FIT.Name = "LBL_CODE_FIT"
        Me.LBL_CODE_FIT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CODE_FIT.Size = New System.Drawing.Size(57, 14)
        Me.LBL_CODE_FIT.TabIndex = 0
        Me.LBL_CODE_FIT.Text = "Size/Type:"
        '
        'LBL_QUANT
        '
        Me.LBL_QUANT.AutoSize = True
        Me.LBL_QUANT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_QUANT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_QUANT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_QUANT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_QUANT.Location = New System.Drawing.Point(16, 47)
        Me.LBL_QUANT.Name = "LBL_QUANT"
        Me.LBL_QUANT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_QUANT.Size = New System.Drawing.Size(50, 14)
        Me.LBL_QUANT.TabIndex = 4
        Me.LBL_QUANT.Text = "Quantity:"
        '
        'CMD_CANCEL
        '
        Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 132)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(179, 25)
        Me.CMD_CANCEL.TabIndex = 10
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Adding The Component")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'CMD_ADD
        '
        Me.CMD_ADD.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_ADD.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_ADD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_ADD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_ADD.Location = New System.Drawing.Point(191, 132)
        Me.CMD_ADD.Name = "CMD_ADD"
        Me.CMD_ADD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_ADD.Size = New System.Drawing.Size(178, 25)
        Me.CMD_ADD.TabIndex = 11
        Me.CMD_ADD.Text = "Add/&Insert"
        Me.TT.SetToolTip(Me.CMD_ADD, "Click To Exit & Add The Component")
        Me.CMD_ADD.UseVisualStyleBackColor = False
        '
        'SetComponent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(378, 176)
        Me.ControlBox = False
        Me.Controls.Add(Me.TB)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_ADD)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(20, 88)
        Me.MaximizeBox = False
        Me.Name = "SetComponent"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Piping Components..."
        Me.TB.ResumeLayout(False)
        Me.TB_1.ResumeLayout(False)
        Me.FRM_1.ResumeLayout(False)
        Me.FRM_1.PerformLayout()
        Me.TB_2.ResumeLayout(False)
        Me.FRM_2.ResumeLayout(False)
        Me.FRM_2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
