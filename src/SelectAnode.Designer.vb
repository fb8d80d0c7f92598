<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectAnode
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
	Public WithEvents LST_TYPE As System.Windows.Forms.ComboBox
	Public WithEvents LST_PKG As System.Windows.Forms.ComboBox
	Public WithEvents LST_MAN As System.Windows.Forms.ComboBox
	Public WithEvents LST_MTRL As System.Windows.Forms.ComboBox
	Public WithEvents LST_WT As System.Windows.Forms.ComboBox
	Public WithEvents LBL_ST As System.Windows.Forms.Label
	Public WithEvents LBL_PKG As System.Windows.Forms.Label
	Public WithEvents LBL_WT As System.Windows.Forms.Label
	Public WithEvents LBL_MAN As System.Windows.Forms.Label
	Public WithEvents LBL_MTRL As System.Windows.Forms.Label
	Public WithEvents FRM_ST As System.Windows.Forms.GroupBox
	Public WithEvents TB_TYPE As System.Windows.Forms.TabPage
	Public WithEvents FULL_LIST As System.Windows.Forms.ListBox
	Public WithEvents FRM_LIST As System.Windows.Forms.GroupBox
	Public WithEvents TB_FULL As System.Windows.Forms.TabPage
	Public WithEvents TB As System.Windows.Forms.TabControl
	Public WithEvents CMD_APPLY As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.TT = New System.Windows.Forms.ToolTip(components)
		Me.CMD_HELP = New System.Windows.Forms.Button
		Me.TB = New System.Windows.Forms.TabControl
		Me.TB_TYPE = New System.Windows.Forms.TabPage
		Me.FRM_ST = New System.Windows.Forms.GroupBox
		Me.LST_TYPE = New System.Windows.Forms.ComboBox
		Me.LST_PKG = New System.Windows.Forms.ComboBox
		Me.LST_MAN = New System.Windows.Forms.ComboBox
		Me.LST_MTRL = New System.Windows.Forms.ComboBox
		Me.LST_WT = New System.Windows.Forms.ComboBox
		Me.LBL_ST = New System.Windows.Forms.Label
		Me.LBL_PKG = New System.Windows.Forms.Label
		Me.LBL_WT = New System.Windows.Forms.Label
		Me.LBL_MAN = New System.Windows.Forms.Label
		Me.LBL_MTRL = New System.Windows.Forms.Label
		Me.TB_FULL = New System.Windows.Forms.TabPage
		Me.FRM_LIST = New System.Windows.Forms.GroupBox
		Me.FULL_LIST = New System.Windows.Forms.ListBox
		Me.CMD_APPLY = New System.Windows.Forms.Button
		Me.CMD_CANCEL = New System.Windows.Forms.Button
		Me.TB.SuspendLayout()
		Me.TB_TYPE.SuspendLayout()
		Me.FRM_ST.SuspendLayout()
		Me.TB_FULL.SuspendLayout()
		Me.FRM_LIST.SuspendLayout()
		Me.SuspendLayout()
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
		Me.TB.Controls.Add(TB_TYPE)
		Me.TB.Controls.Add(TB_FULL)
		Me.TB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TB.ItemSize = New System.Drawing.Size(42, 18)
		Me.TB.Location = New System.Drawing.Point(8, 4)
		Me.TB.Name = "TB"
		Me.TB.SelectedIndex = 0
		Me.TB.Size = New System.Drawing.Size(387, 197)
		Me.TB.TabIndex = 0
		Me.TT.SetToolTip(Me.TB, "Click To Display The Associated Data")
		Me.TB_TYPE.Controls.Add(FRM_ST)
		Me.TB_TYPE.Location = New System.Drawing.Point(4, 22)
		Me.TB_TYPE.Name = "TB_TYPE"
		Me.TB_TYPE.Size = New System.Drawing.Size(379, 171)
		Me.TB_TYPE.TabIndex = 0
		Me.TB_TYPE.Text = "Size/Type"
		Me.FRM_ST.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_ST.Controls.Add(LST_TYPE)
		Me.FRM_ST.Controls.Add(LST_PKG)
		Me.FRM_ST.Controls.Add(LST_MAN)
		Me.FRM_ST.Controls.Add(LST_MTRL)
		Me.FRM_ST.Controls.Add(LST_WT)
		Me.FRM_ST.Controls.Add(LBL_ST)
		Me.FRM_ST.Controls.Add(LBL_PKG)
		Me.FRM_ST.Controls.Add(LBL_WT)
		Me.FRM_ST.Controls.Add(LBL_MAN)
		Me.FRM_ST.Controls.Add(LBL_MTRL)
		Me.FRM_ST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_ST.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_ST.Location = New System.Drawing.Point(8, 4)
		Me.FRM_ST.Name = "FRM_ST"
		Me.FRM_ST.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_ST.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_ST.Size = New System.Drawing.Size(361, 157)
		Me.FRM_ST.TabIndex = 0
		Me.FRM_ST.TabStop = False
		Me.LST_TYPE.BackColor = System.Drawing.SystemColors.Window
		Me.LST_TYPE.Cursor = System.Windows.Forms.Cursors.Default
		Me.LST_TYPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.LST_TYPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LST_TYPE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LST_TYPE.Location = New System.Drawing.Point(132, 116)
		Me.LST_TYPE.Name = "LST_TYPE"
		Me.LST_TYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LST_TYPE.Size = New System.Drawing.Size(213, 22)
		Me.LST_TYPE.Sorted = True
		Me.LST_TYPE.TabIndex = 9
		Me.TT.SetToolTip(Me.LST_TYPE, "Available Size/Types Codes - Select An Item From The List")
		Me.LST_PKG.BackColor = System.Drawing.SystemColors.Window
		Me.LST_PKG.Cursor = System.Windows.Forms.Cursors.Default
		Me.LST_PKG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.LST_PKG.Enabled = False
		Me.LST_PKG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LST_PKG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LST_PKG.Location = New System.Drawing.Point(132, 92)
		Me.LST_PKG.Name = "LST_PKG"
		Me.LST_PKG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LST_PKG.Size = New System.Drawing.Size(213, 22)
		Me.LST_PKG.Sorted = True
		Me.LST_PKG.TabIndex = 7
		Me.TT.SetToolTip(Me.LST_PKG, "Select An Item From The List")
		Me.LST_PKG.Visible = False
		Me.LST_MAN.BackColor = System.Drawing.SystemColors.Window
		Me.LST_MAN.Cursor = System.Windows.Forms.Cursors.Default
		Me.LST_MAN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.LST_MAN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LST_MAN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LST_MAN.Location = New System.Drawing.Point(132, 20)
		Me.LST_MAN.Name = "LST_MAN"
		Me.LST_MAN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LST_MAN.Size = New System.Drawing.Size(213, 22)
		Me.LST_MAN.Sorted = True
		Me.LST_MAN.TabIndex = 1
		Me.TT.SetToolTip(Me.LST_MAN, "Select An Item From The List")
		Me.LST_MTRL.BackColor = System.Drawing.SystemColors.Window
		Me.LST_MTRL.Cursor = System.Windows.Forms.Cursors.Default
		Me.LST_MTRL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.LST_MTRL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LST_MTRL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LST_MTRL.Location = New System.Drawing.Point(132, 44)
		Me.LST_MTRL.Name = "LST_MTRL"
		Me.LST_MTRL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LST_MTRL.Size = New System.Drawing.Size(213, 22)
		Me.LST_MTRL.TabIndex = 3
		Me.TT.SetToolTip(Me.LST_MTRL, "Select An Item From The List")
		Me.LST_WT.BackColor = System.Drawing.SystemColors.Window
		Me.LST_WT.Cursor = System.Windows.Forms.Cursors.Default
		Me.LST_WT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.LST_WT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LST_WT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LST_WT.Location = New System.Drawing.Point(132, 68)
		Me.LST_WT.Name = "LST_WT"
		Me.LST_WT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LST_WT.Size = New System.Drawing.Size(213, 22)
		Me.LST_WT.Sorted = True
		Me.LST_WT.TabIndex = 5
		Me.TT.SetToolTip(Me.LST_WT, "Select An Item From The List")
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
		Me.LBL_PKG.AutoSize = True
		Me.LBL_PKG.BackColor = System.Drawing.Color.Transparent
		Me.LBL_PKG.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_PKG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_PKG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_PKG.Location = New System.Drawing.Point(16, 96)
		Me.LBL_PKG.Name = "LBL_PKG"
		Me.LBL_PKG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_PKG.Size = New System.Drawing.Size(51, 14)
		Me.LBL_PKG.TabIndex = 6
		Me.LBL_PKG.Text = "Package:"
		Me.LBL_PKG.Visible = False
		Me.LBL_WT.AutoSize = True
		Me.LBL_WT.BackColor = System.Drawing.Color.Transparent
		Me.LBL_WT.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_WT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_WT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_WT.Location = New System.Drawing.Point(16, 72)
		Me.LBL_WT.Name = "LBL_WT"
		Me.LBL_WT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_WT.Size = New System.Drawing.Size(43, 14)
		Me.LBL_WT.TabIndex = 4
		Me.LBL_WT.Text = "Weight:"
		Me.LBL_MAN.AutoSize = True
		Me.LBL_MAN.BackColor = System.Drawing.Color.Transparent
		Me.LBL_MAN.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_MAN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_MAN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_MAN.Location = New System.Drawing.Point(16, 24)
		Me.LBL_MAN.Name = "LBL_MAN"
		Me.LBL_MAN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_MAN.Size = New System.Drawing.Size(75, 14)
		Me.LBL_MAN.TabIndex = 0
		Me.LBL_MAN.Text = "Manufacturer:"
		Me.LBL_MTRL.AutoSize = True
		Me.LBL_MTRL.BackColor = System.Drawing.Color.Transparent
		Me.LBL_MTRL.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_MTRL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_MTRL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_MTRL.Location = New System.Drawing.Point(16, 48)
		Me.LBL_MTRL.Name = "LBL_MTRL"
		Me.LBL_MTRL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_MTRL.Size = New System.Drawing.Size(47, 14)
		Me.LBL_MTRL.TabIndex = 2
		Me.LBL_MTRL.Text = "Material:"
		Me.TB_FULL.Controls.Add(FRM_LIST)
		Me.TB_FULL.Location = New System.Drawing.Point(4, 22)
		Me.TB_FULL.Name = "TB_FULL"
		Me.TB_FULL.Size = New System.Drawing.Size(379, 171)
		Me.TB_FULL.TabIndex = 1
		Me.TB_FULL.Text = "Full List"
		Me.FRM_LIST.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_LIST.Controls.Add(FULL_LIST)
		Me.FRM_LIST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_LIST.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_LIST.Location = New System.Drawing.Point(8, 4)
		Me.FRM_LIST.Name = "FRM_LIST"
		Me.FRM_LIST.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_LIST.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_LIST.Size = New System.Drawing.Size(361, 157)
		Me.FRM_LIST.TabIndex = 12
		Me.FRM_LIST.TabStop = False
		Me.FULL_LIST.BackColor = System.Drawing.SystemColors.Window
		Me.FULL_LIST.Cursor = System.Windows.Forms.Cursors.Default
		Me.FULL_LIST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FULL_LIST.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FULL_LIST.ItemHeight = 14
		Me.FULL_LIST.Location = New System.Drawing.Point(12, 20)
		Me.FULL_LIST.Name = "FULL_LIST"
		Me.FULL_LIST.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FULL_LIST.Size = New System.Drawing.Size(337, 116)
		Me.FULL_LIST.TabIndex = 4
		Me.TT.SetToolTip(Me.FULL_LIST, "Available Size/Type Codes - Select An Item From The List")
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
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.CMD_CANCEL
		Me.ClientSize = New System.Drawing.Size(403, 250)
		Me.ControlBox = False
		Me.Controls.Add(CMD_HELP)
		Me.Controls.Add(TB)
		Me.Controls.Add(CMD_APPLY)
		Me.Controls.Add(CMD_CANCEL)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.Color.Black
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(248, 146)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "SelectAnode"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "Anode Selection..."
		Me.TB.ResumeLayout(False)
		Me.TB_TYPE.ResumeLayout(False)
		Me.FRM_ST.ResumeLayout(False)
		Me.FRM_ST.PerformLayout()
		Me.TB_FULL.ResumeLayout(False)
		Me.FRM_LIST.ResumeLayout(False)
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class
