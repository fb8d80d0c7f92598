<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcEnergy
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		'Add any initialization after the InitializeComponent() call
		Me.MdiParent = LantaNia
		LantaNia.Show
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
	Public WithEvents FUEL_LST_CONV As System.Windows.Forms.ComboBox
	Public WithEvents DAT_CONV As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_CONV As System.Windows.Forms.ComboBox
	Public WithEvents LBL_CONVTYPE As System.Windows.Forms.Label
	Public WithEvents LBL_CONVUNIT As System.Windows.Forms.Label
	Public WithEvents LBL_CONVQTY As System.Windows.Forms.Label
	Public WithEvents FRM_CONV As System.Windows.Forms.GroupBox
	Public WithEvents FUEL_LST_KNOWN As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_KNOWN As System.Windows.Forms.ComboBox
	Public WithEvents DAT_KNOWN As System.Windows.Forms.TextBox
	Public WithEvents LBL_KNOWNTYPE As System.Windows.Forms.Label
	Public WithEvents LBL_KNOWNUNIT As System.Windows.Forms.Label
	Public WithEvents LBL_KNOWNQTY As System.Windows.Forms.Label
	Public WithEvents FRM_KNOWN As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcEnergy))
Me.TT = New System.Windows.Forms.ToolTip(Me.components)
Me.CMD_HELP = New System.Windows.Forms.Button
Me.CMD_CLOSE = New System.Windows.Forms.Button
Me.FUEL_LST_CONV = New System.Windows.Forms.ComboBox
Me.DAT_CONV = New System.Windows.Forms.TextBox
Me.UNIT_LST_CONV = New System.Windows.Forms.ComboBox
Me.FUEL_LST_KNOWN = New System.Windows.Forms.ComboBox
Me.UNIT_LST_KNOWN = New System.Windows.Forms.ComboBox
Me.DAT_KNOWN = New System.Windows.Forms.TextBox
Me.FRM_CONV = New System.Windows.Forms.GroupBox
Me.LBL_CONVTYPE = New System.Windows.Forms.Label
Me.LBL_CONVUNIT = New System.Windows.Forms.Label
Me.LBL_CONVQTY = New System.Windows.Forms.Label
Me.FRM_KNOWN = New System.Windows.Forms.GroupBox
Me.LBL_KNOWNTYPE = New System.Windows.Forms.Label
Me.LBL_KNOWNUNIT = New System.Windows.Forms.Label
Me.LBL_KNOWNQTY = New System.Windows.Forms.Label
Me.CMD_CON_MEN = New System.Windows.Forms.Button
Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem
Me.FRM_CONV.SuspendLayout()
Me.FRM_KNOWN.SuspendLayout()
Me.CON_MEN.SuspendLayout()
Me.SuspendLayout()
'
'CMD_HELP
'
Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
Me.CMD_HELP.Location = New System.Drawing.Point(8, 168)
Me.CMD_HELP.Name = "CMD_HELP"
Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.CMD_HELP.Size = New System.Drawing.Size(457, 25)
Me.CMD_HELP.TabIndex = 2
Me.CMD_HELP.Text = "&Help"
Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
Me.CMD_HELP.UseVisualStyleBackColor = False
'
'CMD_CLOSE
'
Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
Me.CMD_CLOSE.Location = New System.Drawing.Point(8, 196)
Me.CMD_CLOSE.Name = "CMD_CLOSE"
Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.CMD_CLOSE.Size = New System.Drawing.Size(428, 25)
Me.CMD_CLOSE.TabIndex = 3
Me.CMD_CLOSE.Text = "&Close"
Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit")
Me.CMD_CLOSE.UseVisualStyleBackColor = False
'
'FUEL_LST_CONV
'
Me.FUEL_LST_CONV.BackColor = System.Drawing.SystemColors.Window
Me.FUEL_LST_CONV.Cursor = System.Windows.Forms.Cursors.Default
Me.FUEL_LST_CONV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.FUEL_LST_CONV.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.FUEL_LST_CONV.ForeColor = System.Drawing.SystemColors.WindowText
Me.FUEL_LST_CONV.Location = New System.Drawing.Point(20, 36)
Me.FUEL_LST_CONV.Name = "FUEL_LST_CONV"
Me.FUEL_LST_CONV.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.FUEL_LST_CONV.Size = New System.Drawing.Size(189, 22)
Me.FUEL_LST_CONV.TabIndex = 1
Me.TT.SetToolTip(Me.FUEL_LST_CONV, "Select An Item From The List")
'
'DAT_CONV
'
Me.DAT_CONV.AcceptsReturn = True
Me.DAT_CONV.BackColor = System.Drawing.Color.Yellow
Me.DAT_CONV.Cursor = System.Windows.Forms.Cursors.IBeam
Me.DAT_CONV.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.DAT_CONV.ForeColor = System.Drawing.SystemColors.WindowText
Me.DAT_CONV.Location = New System.Drawing.Point(220, 36)
Me.DAT_CONV.MaxLength = 0
Me.DAT_CONV.Multiline = True
Me.DAT_CONV.Name = "DAT_CONV"
Me.DAT_CONV.ReadOnly = True
Me.DAT_CONV.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.DAT_CONV.Size = New System.Drawing.Size(109, 22)
Me.DAT_CONV.TabIndex = 3
Me.DAT_CONV.TabStop = False
Me.TT.SetToolTip(Me.DAT_CONV, "Calculated Value")
'
'UNIT_LST_CONV
'
Me.UNIT_LST_CONV.BackColor = System.Drawing.SystemColors.Window
Me.UNIT_LST_CONV.Cursor = System.Windows.Forms.Cursors.Default
Me.UNIT_LST_CONV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.UNIT_LST_CONV.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.UNIT_LST_CONV.ForeColor = System.Drawing.SystemColors.WindowText
Me.UNIT_LST_CONV.Location = New System.Drawing.Point(340, 36)
Me.UNIT_LST_CONV.Name = "UNIT_LST_CONV"
Me.UNIT_LST_CONV.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.UNIT_LST_CONV.Size = New System.Drawing.Size(101, 22)
Me.UNIT_LST_CONV.TabIndex = 5
Me.TT.SetToolTip(Me.UNIT_LST_CONV, "Dimensional Units - Select A Unit From The List")
'
'FUEL_LST_KNOWN
'
Me.FUEL_LST_KNOWN.BackColor = System.Drawing.SystemColors.Window
Me.FUEL_LST_KNOWN.Cursor = System.Windows.Forms.Cursors.Default
Me.FUEL_LST_KNOWN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.FUEL_LST_KNOWN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.FUEL_LST_KNOWN.ForeColor = System.Drawing.SystemColors.WindowText
Me.FUEL_LST_KNOWN.Location = New System.Drawing.Point(20, 36)
Me.FUEL_LST_KNOWN.Name = "FUEL_LST_KNOWN"
Me.FUEL_LST_KNOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.FUEL_LST_KNOWN.Size = New System.Drawing.Size(189, 22)
Me.FUEL_LST_KNOWN.TabIndex = 1
Me.TT.SetToolTip(Me.FUEL_LST_KNOWN, "Select An Item From The List")
'
'UNIT_LST_KNOWN
'
Me.UNIT_LST_KNOWN.BackColor = System.Drawing.SystemColors.Window
Me.UNIT_LST_KNOWN.Cursor = System.Windows.Forms.Cursors.Default
Me.UNIT_LST_KNOWN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.UNIT_LST_KNOWN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.UNIT_LST_KNOWN.ForeColor = System.Drawing.SystemColors.WindowText
Me.UNIT_LST_KNOWN.Location = New System.Drawing.Point(340, 36)
Me.UNIT_LST_KNOWN.Name = "UNIT_LST_KNOWN"
Me.UNIT_LST_KNOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.UNIT_LST_KNOWN.Size = New System.Drawing.Size(101, 22)
Me.UNIT_LST_KNOWN.TabIndex = 5
Me.TT.SetToolTip(Me.UNIT_LST_KNOWN, "Dimensional Units - Select A Unit From The List")
'
'DAT_KNOWN
'
Me.DAT_KNOWN.AcceptsReturn = True
Me.DAT_KNOWN.BackColor = System.Drawing.SystemColors.Window
Me.DAT_KNOWN.Cursor = System.Windows.Forms.Cursors.IBeam
Me.DAT_KNOWN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.DAT_KNOWN.ForeColor = System.Drawing.SystemColors.WindowText
Me.DAT_KNOWN.Location = New System.Drawing.Point(220, 36)
Me.DAT_KNOWN.MaxLength = 0
Me.DAT_KNOWN.Multiline = True
Me.DAT_KNOWN.Name = "DAT_KNOWN"
Me.DAT_KNOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.DAT_KNOWN.Size = New System.Drawing.Size(109, 22)
Me.DAT_KNOWN.TabIndex = 3
Me.TT.SetToolTip(Me.DAT_KNOWN, "Type A Value")
'
'FRM_CONV
'
Me.FRM_CONV.BackColor = System.Drawing.SystemColors.Control
Me.FRM_CONV.Controls.Add(Me.FUEL_LST_CONV)
Me.FRM_CONV.Controls.Add(Me.DAT_CONV)
Me.FRM_CONV.Controls.Add(Me.UNIT_LST_CONV)
Me.FRM_CONV.Controls.Add(Me.LBL_CONVTYPE)
Me.FRM_CONV.Controls.Add(Me.LBL_CONVUNIT)
Me.FRM_CONV.Controls.Add(Me.LBL_CONVQTY)
Me.FRM_CONV.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.FRM_CONV.ForeColor = System.Drawing.SystemColors.ControlText
Me.FRM_CONV.Location = New System.Drawing.Point(8, 84)
Me.FRM_CONV.Name = "FRM_CONV"
Me.FRM_CONV.Padding = New System.Windows.Forms.Padding(0)
Me.FRM_CONV.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.FRM_CONV.Size = New System.Drawing.Size(457, 77)
Me.FRM_CONV.TabIndex = 1
Me.FRM_CONV.TabStop = False
Me.FRM_CONV.Text = "Converted Value..."
'
'LBL_CONVTYPE
'
Me.LBL_CONVTYPE.AutoSize = True
Me.LBL_CONVTYPE.BackColor = System.Drawing.SystemColors.Control
Me.LBL_CONVTYPE.Cursor = System.Windows.Forms.Cursors.Default
Me.LBL_CONVTYPE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LBL_CONVTYPE.ForeColor = System.Drawing.SystemColors.ControlText
Me.LBL_CONVTYPE.Location = New System.Drawing.Point(16, 20)
Me.LBL_CONVTYPE.Name = "LBL_CONVTYPE"
Me.LBL_CONVTYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LBL_CONVTYPE.Size = New System.Drawing.Size(76, 14)
Me.LBL_CONVTYPE.TabIndex = 0
Me.LBL_CONVTYPE.Text = "Energy Type..."
'
'LBL_CONVUNIT
'
Me.LBL_CONVUNIT.AutoSize = True
Me.LBL_CONVUNIT.BackColor = System.Drawing.SystemColors.Control
Me.LBL_CONVUNIT.Cursor = System.Windows.Forms.Cursors.Default
Me.LBL_CONVUNIT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LBL_CONVUNIT.ForeColor = System.Drawing.SystemColors.ControlText
Me.LBL_CONVUNIT.Location = New System.Drawing.Point(336, 20)
Me.LBL_CONVUNIT.Name = "LBL_CONVUNIT"
Me.LBL_CONVUNIT.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LBL_CONVUNIT.Size = New System.Drawing.Size(34, 14)
Me.LBL_CONVUNIT.TabIndex = 4
Me.LBL_CONVUNIT.Text = "Unit..."
'
'LBL_CONVQTY
'
Me.LBL_CONVQTY.AutoSize = True
Me.LBL_CONVQTY.BackColor = System.Drawing.SystemColors.Control
Me.LBL_CONVQTY.Cursor = System.Windows.Forms.Cursors.Default
Me.LBL_CONVQTY.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LBL_CONVQTY.ForeColor = System.Drawing.SystemColors.ControlText
Me.LBL_CONVQTY.Location = New System.Drawing.Point(216, 20)
Me.LBL_CONVQTY.Name = "LBL_CONVQTY"
Me.LBL_CONVQTY.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LBL_CONVQTY.Size = New System.Drawing.Size(55, 14)
Me.LBL_CONVQTY.TabIndex = 2
Me.LBL_CONVQTY.Text = "Quantity..."
'
'FRM_KNOWN
'
Me.FRM_KNOWN.BackColor = System.Drawing.SystemColors.Control
Me.FRM_KNOWN.Controls.Add(Me.FUEL_LST_KNOWN)
Me.FRM_KNOWN.Controls.Add(Me.UNIT_LST_KNOWN)
Me.FRM_KNOWN.Controls.Add(Me.DAT_KNOWN)
Me.FRM_KNOWN.Controls.Add(Me.LBL_KNOWNTYPE)
Me.FRM_KNOWN.Controls.Add(Me.LBL_KNOWNUNIT)
Me.FRM_KNOWN.Controls.Add(Me.LBL_KNOWNQTY)
Me.FRM_KNOWN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.FRM_KNOWN.ForeColor = System.Drawing.SystemColors.ControlText
Me.FRM_KNOWN.Location = New System.Drawing.Point(8, 4)
Me.FRM_KNOWN.Name = "FRM_KNOWN"
Me.FRM_KNOWN.Padding = New System.Windows.Forms.Padding(0)
Me.FRM_KNOWN.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.FRM_KNOWN.Size = New System.Drawing.Size(457, 77)
Me.FRM_KNOWN.TabIndex = 0
Me.FRM_KNOWN.TabStop = False
Me.FRM_KNOWN.Text = "Known Value..."
'
'LBL_KNOWNTYPE
'
Me.LBL_KNOWNTYPE.AutoSize = True
Me.LBL_KNOWNTYPE.BackColor = System.Drawing.SystemColors.Control
Me.LBL_KNOWNTYPE.Cursor = System.Windows.Forms.Cursors.Default
Me.LBL_KNOWNTYPE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LBL_KNOWNTYPE.ForeColor = System.Drawing.SystemColors.ControlText
Me.LBL_KNOWNTYPE.Location = New System.Drawing.Point(16, 20)
Me.LBL_KNOWNTYPE.Name = "LBL_KNOWNTYPE"
Me.LBL_KNOWNTYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LBL_KNOWNTYPE.Size = New System.Drawing.Size(76, 14)
Me.LBL_KNOWNTYPE.TabIndex = 0
Me.LBL_KNOWNTYPE.Text = "Energy Type..."
'
'LBL_KNOWNUNIT
'
Me.LBL_KNOWNUNIT.AutoSize = True
Me.LBL_KNOWNUNIT.BackColor = System.Drawing.SystemColors.Control
Me.LBL_KNOWNUNIT.Cursor = System.Windows.Forms.Cursors.Default
Me.LBL_KNOWNUNIT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LBL_KNOWNUNIT.ForeColor = System.Drawing.SystemColors.ControlText
Me.LBL_KNOWNUNIT.Location = New System.Drawing.Point(336, 20)
Me.LBL_KNOWNUNIT.Name = "LBL_KNOWNUNIT"
Me.LBL_KNOWNUNIT.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LBL_KNOWNUNIT.Size = New System.Drawing.Size(34, 14)
Me.LBL_KNOWNUNIT.TabIndex = 4
Me.LBL_KNOWNUNIT.Text = "Unit..."
'
'LBL_KNOWNQTY
'
Me.LBL_KNOWNQTY.AutoSize = True
Me.LBL_KNOWNQTY.BackColor = System.Drawing.SystemColors.Control
Me.LBL_KNOWNQTY.Cursor = System.Windows.Forms.Cursors.Default
Me.LBL_KNOWNQTY.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LBL_KNOWNQTY.ForeColor = System.Drawing.SystemColors.ControlText
Me.LBL_KNOWNQTY.Location = New System.Drawing.Point(216, 20)
Me.LBL_KNOWNQTY.Name = "LBL_KNOWNQTY"
Me.LBL_KNOWNQTY.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LBL_KNOWNQTY.Size = New System.Drawing.Size(55, 14)
Me.LBL_KNOWNQTY.TabIndex = 2
Me.LBL_KNOWNQTY.Text = "Quantity..."
'
'CMD_CON_MEN
'
Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
Me.CMD_CON_MEN.Location = New System.Drawing.Point(440, 196)
Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
Me.CMD_CON_MEN.TabIndex = 4
Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
Me.CMD_CON_MEN.UseVisualStyleBackColor = False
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
'CalcEnergy
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(474, 240)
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
Me.Name = "CalcEnergy"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ShowInTaskbar = False
Me.Text = "Energy Conversions..."
Me.FRM_CONV.ResumeLayout(False)
Me.FRM_CONV.PerformLayout()
Me.FRM_KNOWN.ResumeLayout(False)
Me.FRM_KNOWN.PerformLayout()
Me.CON_MEN.ResumeLayout(False)
Me.ResumeLayout(False)

End Sub
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
#End Region 
End Class
