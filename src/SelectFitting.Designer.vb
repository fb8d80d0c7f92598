<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectFitting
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
  Public WithEvents CMD_HELP As System.Windows.Forms.Button
  Public WithEvents LST_TYPE As System.Windows.Forms.ComboBox
  Public WithEvents LST_SIZE As System.Windows.Forms.ComboBox
  Public WithEvents LST_STC As System.Windows.Forms.ComboBox
  Public WithEvents LBL_STC As System.Windows.Forms.Label
  Public WithEvents LBL_TYPE As System.Windows.Forms.Label
  Public WithEvents LBL_SIZE As System.Windows.Forms.Label
  Public WithEvents FRM_1 As System.Windows.Forms.GroupBox
  Public WithEvents TB_1 As System.Windows.Forms.TabPage
  Public WithEvents FULL_LIST As System.Windows.Forms.ListBox
  Public WithEvents FRM_2 As System.Windows.Forms.GroupBox
  Public WithEvents TB_2 As System.Windows.Forms.TabPage
  Public WithEvents TB As System.Windows.Forms.TabControl
  Public WithEvents CMD_APPLY As System.Windows.Forms.Button
  Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
  Public TT As System.Windows.Forms.ToolTip
  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Me.TT = New System.Windows.Forms.ToolTip(Me.components)
    Me.CMD_HELP = New System.Windows.Forms.Button()
    Me.TB = New System.Windows.Forms.TabControl()
    Me.TB_1 = New System.Windows.Forms.TabPage()
    Me.FRM_1 = New System.Windows.Forms.GroupBox()
    Me.LST_TYPE = New System.Windows.Forms.ComboBox()
    Me.LST_SIZE = New System.Windows.Forms.ComboBox()
    Me.LST_STC = New System.Windows.Forms.ComboBox()
    Me.LBL_STC = New System.Windows.Forms.Label()
    Me.LBL_TYPE = New System.Windows.Forms.Label()
    Me.LBL_SIZE = New System.Windows.Forms.Label()
    Me.TB_2 = New System.Windows.Forms.TabPage()
    Me.FRM_2 = New System.Windows.Forms.GroupBox()
    Me.FULL_LIST = New System.Windows.Forms.ListBox()
    Me.CMD_APPLY = New System.Windows.Forms.Button()
    Me.CMD_CANCEL = New System.Windows.Forms.Button()
    Me.TB.SuspendLayout()
    Me.TB_1.SuspendLayout()
    Me.FRM_1.SuspendLayout()
    Me.TB_2.SuspendLayout()
    Me.FRM_2.SuspendLayout()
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
    Me.CMD_HELP.TabIndex = 6
    Me.CMD_HELP.Text = "&Help"
    Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
    Me.CMD_HELP.UseVisualStyleBackColor = False
    '
    'TB
    '
    Me.TB.Controls.Add(Me.TB_1)
    Me.TB.Controls.Add(Me.TB_2)
    Me.TB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TB.ItemSize = New System.Drawing.Size(42, 18)
    Me.TB.Location = New System.Drawing.Point(8, 4)
    Me.TB.Name = "TB"
    Me.TB.SelectedIndex = 0
    Me.TB.Size = New System.Drawing.Size(387, 197)
    Me.TB.TabIndex = 0
    Me.TT.SetToolTip(Me.TB, "Click To Display The Associated Data")
    '
    'TB_1
    '
    Me.TB_1.Controls.Add(Me.FRM_1)
    Me.TB_1.Location = New System.Drawing.Point(4, 22)
    Me.TB_1.Name = "TB_1"
    Me.TB_1.Size = New System.Drawing.Size(379, 171)
    Me.TB_1.TabIndex = 0
    Me.TB_1.Text = "Size/Type"
    '
    'FRM_1
    '
    Me.FRM_1.BackColor = System.Drawing.SystemColors.Control
    Me.FRM_1.Controls.Add(Me.LST_TYPE)
    Me.FRM_1.Controls.Add(Me.LST_SIZE)
    Me.FRM_1.Controls.Add(Me.LST_STC)
    Me.FRM_1.Controls.Add(Me.LBL_STC)
    Me.FRM_1.Controls.Add(Me.LBL_TYPE)
    Me.FRM_1.Controls.Add(Me.LBL_SIZE)
    Me.FRM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FRM_1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.FRM_1.Location = New System.Drawing.Point(8, 4)
    Me.FRM_1.Name = "FRM_1"
    Me.FRM_1.Padding = New System.Windows.Forms.Padding(0)
    Me.FRM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.FRM_1.Size = New System.Drawing.Size(361, 157)
    Me.FRM_1.TabIndex = 0
    Me.FRM_1.TabStop = False
    '
    'LST_TYPE
    '
    Me.LST_TYPE.BackColor = System.Drawing.SystemColors.Window
    Me.LST_TYPE.Cursor = System.Windows.Forms.Cursors.Default
    Me.LST_TYPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.LST_TYPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LST_TYPE.ForeColor = System.Drawing.SystemColors.WindowText
    Me.LST_TYPE.Location = New System.Drawing.Point(132, 20)
    Me.LST_TYPE.Name = "LST_TYPE"
    Me.LST_TYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LST_TYPE.Size = New System.Drawing.Size(213, 22)
    Me.LST_TYPE.Sorted = True
    Me.LST_TYPE.TabIndex = 1
    Me.TT.SetToolTip(Me.LST_TYPE, "Select An Item From The List")
    '
    'LST_SIZE
    '
    Me.LST_SIZE.BackColor = System.Drawing.SystemColors.Window
    Me.LST_SIZE.Cursor = System.Windows.Forms.Cursors.Default
    Me.LST_SIZE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.LST_SIZE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LST_SIZE.ForeColor = System.Drawing.SystemColors.WindowText
    Me.LST_SIZE.Location = New System.Drawing.Point(132, 44)
    Me.LST_SIZE.Name = "LST_SIZE"
    Me.LST_SIZE.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LST_SIZE.Size = New System.Drawing.Size(213, 22)
    Me.LST_SIZE.TabIndex = 3
    Me.TT.SetToolTip(Me.LST_SIZE, "Select An Item From The List")
    '
    'LST_STC
    '
    Me.LST_STC.BackColor = System.Drawing.SystemColors.Window
    Me.LST_STC.Cursor = System.Windows.Forms.Cursors.Default
    Me.LST_STC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.LST_STC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LST_STC.ForeColor = System.Drawing.SystemColors.WindowText
    Me.LST_STC.Location = New System.Drawing.Point(132, 68)
    Me.LST_STC.Name = "LST_STC"
    Me.LST_STC.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LST_STC.Size = New System.Drawing.Size(213, 22)
    Me.LST_STC.Sorted = True
    Me.LST_STC.TabIndex = 5
    Me.TT.SetToolTip(Me.LST_STC, "Available Size/Type Codes - Select An Item From The List")
    '
    'LBL_STC
    '
    Me.LBL_STC.AutoSize = True
    Me.LBL_STC.BackColor = System.Drawing.Color.Transparent
    Me.LBL_STC.Cursor = System.Windows.Forms.Cursors.Default
    Me.LBL_STC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LBL_STC.ForeColor = System.Drawing.SystemColors.WindowText
    Me.LBL_STC.Location = New System.Drawing.Point(16, 72)
    Me.LBL_STC.Name = "LBL_STC"
    Me.LBL_STC.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LBL_STC.Size = New System.Drawing.Size(85, 14)
    Me.LBL_STC.TabIndex = 4
    Me.LBL_STC.Text = "Size/Type Code:"
    '
    'LBL_TYPE
    '
    Me.LBL_TYPE.AutoSize = True
    Me.LBL_TYPE.BackColor = System.Drawing.Color.Transparent
    Me.LBL_TYPE.Cursor = System.Windows.Forms.Cursors.Default
    Me.LBL_TYPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LBL_TYPE.ForeColor = System.Drawing.SystemColors.WindowText
    Me.LBL_TYPE.Location = New System.Drawing.Point(16, 24)
    Me.LBL_TYPE.Name = "LBL_TYPE"
    Me.LBL_TYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LBL_TYPE.Size = New System.Drawing.Size(64, 14)
    Me.LBL_TYPE.TabIndex = 0
    Me.LBL_TYPE.Text = "Fitting Type:"
    '
    'LBL_SIZE
    '
    Me.LBL_SIZE.AutoSize = True
    Me.LBL_SIZE.BackColor = System.Drawing.Color.Transparent
    Me.LBL_SIZE.Cursor = System.Windows.Forms.Cursors.Default
    Me.LBL_SIZE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LBL_SIZE.ForeColor = System.Drawing.SystemColors.WindowText
    Me.LBL_SIZE.Location = New System.Drawing.Point(16, 48)
    Me.LBL_SIZE.Name = "LBL_SIZE"
    Me.LBL_SIZE.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LBL_SIZE.Size = New System.Drawing.Size(71, 14)
    Me.LBL_SIZE.TabIndex = 2
    Me.LBL_SIZE.Text = "Nominal Size:"
    '
    'TB_2
    '
    Me.TB_2.Controls.Add(Me.FRM_2)
    Me.TB_2.Location = New System.Drawing.Point(4, 22)
    Me.TB_2.Name = "TB_2"
    Me.TB_2.Size = New System.Drawing.Size(379, 171)
    Me.TB_2.TabIndex = 1
    Me.TB_2.Text = "Full List"
    '
    'FRM_2
    '
    Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
    Me.FRM_2.Controls.Add(Me.FULL_LIST)
    Me.FRM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.FRM_2.Location = New System.Drawing.Point(8, 4)
    Me.FRM_2.Name = "FRM_2"
    Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
    Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.FRM_2.Size = New System.Drawing.Size(361, 157)
    Me.FRM_2.TabIndex = 0
    Me.FRM_2.TabStop = False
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
    Me.FULL_LIST.TabIndex = 0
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
    Me.CMD_APPLY.TabIndex = 7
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
    Me.CMD_CANCEL.TabIndex = 5
    Me.CMD_CANCEL.Text = "Ca&ncel"
    Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Applying The Size/Type Code")
    Me.CMD_CANCEL.UseVisualStyleBackColor = False
    '
    'SelectFitting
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
    Me.Name = "SelectFitting"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Text = "Fitting Selection..."
    Me.TB.ResumeLayout(False)
    Me.TB_1.ResumeLayout(False)
    Me.FRM_1.ResumeLayout(False)
    Me.FRM_1.PerformLayout()
    Me.TB_2.ResumeLayout(False)
    Me.FRM_2.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
End Class
