<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcUnits
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = My.Forms.LantaNia
		My.Forms.LantaNia.Show()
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
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
	Public WithEvents DAT_CONV As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_CONV As System.Windows.Forms.ComboBox
	Public WithEvents FRM_CONV As System.Windows.Forms.GroupBox
	Public WithEvents UNIT_LST_KNOWN As System.Windows.Forms.ComboBox
	Public WithEvents DAT_KNOWN As System.Windows.Forms.TextBox
	Public WithEvents FRM_KNOWN As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcUnits))
		Me.TT = New System.Windows.Forms.ToolTip(Me.components)
		Me.CMD_HELP = New System.Windows.Forms.Button()
		Me.CMD_CLOSE = New System.Windows.Forms.Button()
		Me.DAT_CONV = New System.Windows.Forms.TextBox()
		Me.UNIT_LST_CONV = New System.Windows.Forms.ComboBox()
		Me.UNIT_LST_KNOWN = New System.Windows.Forms.ComboBox()
		Me.DAT_KNOWN = New System.Windows.Forms.TextBox()
		Me.CMD_CON_MEN = New System.Windows.Forms.Button()
		Me.FRM_CONV = New System.Windows.Forms.GroupBox()
		Me.FRM_KNOWN = New System.Windows.Forms.GroupBox()
		Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
		Me.FRM_CONV.SuspendLayout()
		Me.FRM_KNOWN.SuspendLayout()
		Me.CON_MEN.SuspendLayout()
		Me.SuspendLayout()
		'
		'CMD_HELP
		'
		Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_HELP.Location = New System.Drawing.Point(8, 128)
		Me.CMD_HELP.Name = "CMD_HELP"
		Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_HELP.Size = New System.Drawing.Size(269, 25)
		Me.CMD_HELP.TabIndex = 2
		Me.CMD_HELP.Text = "&Help"
		Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
		Me.CMD_HELP.UseVisualStyleBackColor = False
		'
		'CMD_CLOSE
		'
		Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLOSE.Location = New System.Drawing.Point(8, 156)
		Me.CMD_CLOSE.Name = "CMD_CLOSE"
		Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLOSE.Size = New System.Drawing.Size(240, 25)
		Me.CMD_CLOSE.TabIndex = 3
		Me.CMD_CLOSE.Text = "&Close"
		Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit")
		Me.CMD_CLOSE.UseVisualStyleBackColor = False
		'
		'DAT_CONV
		'
		Me.DAT_CONV.AcceptsReturn = True
		Me.DAT_CONV.BackColor = System.Drawing.Color.Yellow
		Me.DAT_CONV.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_CONV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_CONV.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_CONV.Location = New System.Drawing.Point(16, 20)
		Me.DAT_CONV.MaxLength = 0
		Me.DAT_CONV.Multiline = True
		Me.DAT_CONV.Name = "DAT_CONV"
		Me.DAT_CONV.ReadOnly = True
		Me.DAT_CONV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_CONV.Size = New System.Drawing.Size(113, 22)
		Me.DAT_CONV.TabIndex = 0
		Me.DAT_CONV.TabStop = False
		Me.TT.SetToolTip(Me.DAT_CONV, "Calculated Value")
		'
		'UNIT_LST_CONV
		'
		Me.UNIT_LST_CONV.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_CONV.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_CONV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_CONV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_CONV.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_CONV.Location = New System.Drawing.Point(140, 20)
		Me.UNIT_LST_CONV.Name = "UNIT_LST_CONV"
		Me.UNIT_LST_CONV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_CONV.Size = New System.Drawing.Size(113, 22)
		Me.UNIT_LST_CONV.Sorted = True
		Me.UNIT_LST_CONV.TabIndex = 1
		Me.TT.SetToolTip(Me.UNIT_LST_CONV, "Dimensional Units - Select A Unit From The List")
		'
		'UNIT_LST_KNOWN
		'
		Me.UNIT_LST_KNOWN.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_KNOWN.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_KNOWN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_KNOWN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_KNOWN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_KNOWN.Location = New System.Drawing.Point(140, 20)
		Me.UNIT_LST_KNOWN.Name = "UNIT_LST_KNOWN"
		Me.UNIT_LST_KNOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_KNOWN.Size = New System.Drawing.Size(113, 22)
		Me.UNIT_LST_KNOWN.Sorted = True
		Me.UNIT_LST_KNOWN.TabIndex = 1
		Me.TT.SetToolTip(Me.UNIT_LST_KNOWN, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_KNOWN
		'
		Me.DAT_KNOWN.AcceptsReturn = True
		Me.DAT_KNOWN.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_KNOWN.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_KNOWN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_KNOWN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_KNOWN.Location = New System.Drawing.Point(16, 20)
		Me.DAT_KNOWN.MaxLength = 0
		Me.DAT_KNOWN.Multiline = True
		Me.DAT_KNOWN.Name = "DAT_KNOWN"
		Me.DAT_KNOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_KNOWN.Size = New System.Drawing.Size(113, 22)
		Me.DAT_KNOWN.TabIndex = 0
		Me.TT.SetToolTip(Me.DAT_KNOWN, "Type A Value")
		'
		'CMD_CON_MEN
		'
		Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
		Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CON_MEN.Location = New System.Drawing.Point(252, 156)
		Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
		Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
		Me.CMD_CON_MEN.TabIndex = 4
		Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
		Me.CMD_CON_MEN.UseVisualStyleBackColor = False
		'
		'FRM_CONV
		'
		Me.FRM_CONV.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_CONV.Controls.Add(Me.DAT_CONV)
		Me.FRM_CONV.Controls.Add(Me.UNIT_LST_CONV)
		Me.FRM_CONV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_CONV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_CONV.Location = New System.Drawing.Point(8, 64)
		Me.FRM_CONV.Name = "FRM_CONV"
		Me.FRM_CONV.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_CONV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_CONV.Size = New System.Drawing.Size(269, 57)
		Me.FRM_CONV.TabIndex = 1
		Me.FRM_CONV.TabStop = False
		Me.FRM_CONV.Text = "Converted Value..."
		'
		'FRM_KNOWN
		'
		Me.FRM_KNOWN.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_KNOWN.Controls.Add(Me.UNIT_LST_KNOWN)
		Me.FRM_KNOWN.Controls.Add(Me.DAT_KNOWN)
		Me.FRM_KNOWN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_KNOWN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_KNOWN.Location = New System.Drawing.Point(8, 4)
		Me.FRM_KNOWN.Name = "FRM_KNOWN"
		Me.FRM_KNOWN.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_KNOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_KNOWN.Size = New System.Drawing.Size(269, 57)
		Me.FRM_KNOWN.TabIndex = 0
		Me.FRM_KNOWN.TabStop = False
		Me.FRM_KNOWN.Text = "Known Value..."
		'
		'CON_MEN
		'
		Me.CON_MEN.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_OPEN_DUP})
		Me.CON_MEN.Name = "CON_MEN"
		Me.CON_MEN.Size = New System.Drawing.Size(220, 26)
		'
		'MENU_OPEN_DUP
		'
		Me.MENU_OPEN_DUP.Name = "MENU_OPEN_DUP"
		Me.MENU_OPEN_DUP.Size = New System.Drawing.Size(219, 22)
		Me.MENU_OPEN_DUP.Text = "Open Duplicate Calculation"
		'
		'CalcUnits
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(287, 199)
		Me.Controls.Add(Me.CMD_CON_MEN)
		Me.Controls.Add(Me.CMD_HELP)
		Me.Controls.Add(Me.CMD_CLOSE)
		Me.Controls.Add(Me.FRM_CONV)
		Me.Controls.Add(Me.FRM_KNOWN)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(167, 185)
		Me.MaximizeBox = False
		Me.Name = "CalcUnits"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Text = "Unit Conversions..."
		Me.FRM_CONV.ResumeLayout(False)
		Me.FRM_CONV.PerformLayout()
		Me.FRM_KNOWN.ResumeLayout(False)
		Me.FRM_KNOWN.PerformLayout()
		Me.CON_MEN.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
#End Region 
End Class
