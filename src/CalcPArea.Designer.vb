<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcPArea
	Inherits System.Windows.Forms.Form

	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = My.Forms.LantaNia
		My.Forms.LantaNia.Show()
	End Sub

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
	Public WithEvents CMD_HELP As System.Windows.Forms.Button
	Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents UNIT_LST_AUS As System.Windows.Forms.ComboBox
	Public WithEvents CMD_SEL_PIPE As System.Windows.Forms.Button
	Public WithEvents CMD_INFO As System.Windows.Forms.Button
	Public WithEvents DAT_AREA As System.Windows.Forms.TextBox
	Public WithEvents DAT_THICK As System.Windows.Forms.TextBox
	Public WithEvents DAT_LST_OD As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_DUS As System.Windows.Forms.ComboBox
	Public WithEvents CALC_LBL_AREA As System.Windows.Forms.Label
	Public WithEvents UNITS_THICK As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_OD As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_THICK As System.Windows.Forms.Label
	Public WithEvents FRM_1 As System.Windows.Forms.GroupBox
	Public WithEvents CMD_NOTE As System.Windows.Forms.Button
	Public WithEvents CMD_OPEN As System.Windows.Forms.Button
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
	Public WithEvents CMD_SAVE As System.Windows.Forms.Button
	Public WithEvents CMD_PRINT As System.Windows.Forms.Button
	Public WithEvents CMD_CALC As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcPArea))
		Me.TT = New System.Windows.Forms.ToolTip(Me.components)
		Me.CMD_HELP = New System.Windows.Forms.Button
		Me.CMD_CLEAR = New System.Windows.Forms.Button
		Me.CMD_CANCEL = New System.Windows.Forms.Button
		Me.UNIT_LST_AUS = New System.Windows.Forms.ComboBox
		Me.CMD_SEL_PIPE = New System.Windows.Forms.Button
		Me.CMD_INFO = New System.Windows.Forms.Button
		Me.DAT_AREA = New System.Windows.Forms.TextBox
		Me.DAT_THICK = New System.Windows.Forms.TextBox
		Me.DAT_LST_OD = New System.Windows.Forms.ComboBox
		Me.UNIT_LST_DUS = New System.Windows.Forms.ComboBox
		Me.CALC_LBL_AREA = New System.Windows.Forms.Label
		Me.CALC_LBL_OD = New System.Windows.Forms.Label
		Me.CALC_LBL_THICK = New System.Windows.Forms.Label
		Me.CMD_NOTE = New System.Windows.Forms.Button
		Me.CMD_OPEN = New System.Windows.Forms.Button
		Me.CMD_CLOSE = New System.Windows.Forms.Button
		Me.CMD_SAVE = New System.Windows.Forms.Button
		Me.CMD_PRINT = New System.Windows.Forms.Button
		Me.CMD_CALC = New System.Windows.Forms.Button
		Me.FRM_1 = New System.Windows.Forms.GroupBox
		Me.UNITS_THICK = New System.Windows.Forms.Label
		Me.CMD_CON_MEN = New System.Windows.Forms.Button
		Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem
		Me.FRM_1.SuspendLayout()
		Me.CON_MEN.SuspendLayout()
		Me.SuspendLayout()
		'
		'CMD_HELP
		'
		Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_HELP.Location = New System.Drawing.Point(276, 116)
		Me.CMD_HELP.Name = "CMD_HELP"
		Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_HELP.Size = New System.Drawing.Size(130, 25)
		Me.CMD_HELP.TabIndex = 8
		Me.CMD_HELP.Text = "&Help"
		Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
		Me.CMD_HELP.UseVisualStyleBackColor = False
		'
		'CMD_CLEAR
		'
		Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLEAR.Location = New System.Drawing.Point(142, 116)
		Me.CMD_CLEAR.Name = "CMD_CLEAR"
		Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLEAR.Size = New System.Drawing.Size(130, 25)
		Me.CMD_CLEAR.TabIndex = 7
		Me.CMD_CLEAR.Text = "Clea&r"
		Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
		Me.CMD_CLEAR.UseVisualStyleBackColor = False
		'
		'CMD_CANCEL
		'
		Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 144)
		Me.CMD_CANCEL.Name = "CMD_CANCEL"
		Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CANCEL.Size = New System.Drawing.Size(103, 25)
		Me.CMD_CANCEL.TabIndex = 10
		Me.CMD_CANCEL.Text = "Ca&ncel"
		Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
		Me.CMD_CANCEL.UseVisualStyleBackColor = False
		'
		'UNIT_LST_AUS
		'
		Me.UNIT_LST_AUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_AUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_AUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_AUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_AUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_AUS.Location = New System.Drawing.Point(368, 68)
		Me.UNIT_LST_AUS.Name = "UNIT_LST_AUS"
		Me.UNIT_LST_AUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_AUS.Size = New System.Drawing.Size(93, 22)
		Me.UNIT_LST_AUS.TabIndex = 10
		Me.TT.SetToolTip(Me.UNIT_LST_AUS, "Dimensional Units - Select A Unit From The List")
		'
		'CMD_SEL_PIPE
		'
		Me.CMD_SEL_PIPE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SEL_PIPE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SEL_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_SEL_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SEL_PIPE.Location = New System.Drawing.Point(177, 20)
		Me.CMD_SEL_PIPE.Name = "CMD_SEL_PIPE"
		Me.CMD_SEL_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SEL_PIPE.Size = New System.Drawing.Size(13, 20)
		Me.CMD_SEL_PIPE.TabIndex = 1
		Me.CMD_SEL_PIPE.Text = "?"
		Me.TT.SetToolTip(Me.CMD_SEL_PIPE, "Click To Display A Selection Screen")
		Me.CMD_SEL_PIPE.UseVisualStyleBackColor = False
		'
		'CMD_INFO
		'
		Me.CMD_INFO.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_INFO.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_INFO.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_INFO.Location = New System.Drawing.Point(463, 20)
		Me.CMD_INFO.Name = "CMD_INFO"
		Me.CMD_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_INFO.Size = New System.Drawing.Size(13, 20)
		Me.CMD_INFO.TabIndex = 4
		Me.CMD_INFO.Text = "i"
		Me.TT.SetToolTip(Me.CMD_INFO, "Click To Display The Device Data")
		Me.CMD_INFO.UseVisualStyleBackColor = False
		'
		'DAT_AREA
		'
		Me.DAT_AREA.AcceptsReturn = True
		Me.DAT_AREA.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_AREA.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_AREA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_AREA.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_AREA.Location = New System.Drawing.Point(192, 68)
		Me.DAT_AREA.MaxLength = 0
		Me.DAT_AREA.Multiline = True
		Me.DAT_AREA.Name = "DAT_AREA"
		Me.DAT_AREA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_AREA.Size = New System.Drawing.Size(174, 22)
		Me.DAT_AREA.TabIndex = 9
		Me.TT.SetToolTip(Me.DAT_AREA, "Type A Value")
		'
		'DAT_THICK
		'
		Me.DAT_THICK.AcceptsReturn = True
		Me.DAT_THICK.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_THICK.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_THICK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_THICK.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_THICK.Location = New System.Drawing.Point(192, 44)
		Me.DAT_THICK.MaxLength = 0
		Me.DAT_THICK.Multiline = True
		Me.DAT_THICK.Name = "DAT_THICK"
		Me.DAT_THICK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_THICK.Size = New System.Drawing.Size(174, 22)
		Me.DAT_THICK.TabIndex = 6
		Me.TT.SetToolTip(Me.DAT_THICK, "Type A Value")
		'
		'DAT_LST_OD
		'
		Me.DAT_LST_OD.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_LST_OD.Cursor = System.Windows.Forms.Cursors.Default
		Me.DAT_LST_OD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_LST_OD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_LST_OD.Location = New System.Drawing.Point(192, 20)
		Me.DAT_LST_OD.Name = "DAT_LST_OD"
		Me.DAT_LST_OD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_LST_OD.Size = New System.Drawing.Size(174, 22)
		Me.DAT_LST_OD.TabIndex = 2
		Me.DAT_LST_OD.Text = "DAT_LST_OD"
		Me.TT.SetToolTip(Me.DAT_LST_OD, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection Screen")
		'
		'UNIT_LST_DUS
		'
		Me.UNIT_LST_DUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_DUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_DUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_DUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_DUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_DUS.Location = New System.Drawing.Point(368, 20)
		Me.UNIT_LST_DUS.Name = "UNIT_LST_DUS"
		Me.UNIT_LST_DUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_DUS.Size = New System.Drawing.Size(93, 22)
		Me.UNIT_LST_DUS.TabIndex = 3
		Me.TT.SetToolTip(Me.UNIT_LST_DUS, "Dimensional Units - Select A Unit From The List")
		'
		'CALC_LBL_AREA
		'
		Me.CALC_LBL_AREA.AutoSize = True
		Me.CALC_LBL_AREA.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_AREA.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_AREA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_AREA.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_AREA.Location = New System.Drawing.Point(16, 72)
		Me.CALC_LBL_AREA.Name = "CALC_LBL_AREA"
		Me.CALC_LBL_AREA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_AREA.Size = New System.Drawing.Size(60, 14)
		Me.CALC_LBL_AREA.TabIndex = 8
		Me.CALC_LBL_AREA.Tag = "2"
		Me.CALC_LBL_AREA.Text = "Flow Area:"
		Me.TT.SetToolTip(Me.CALC_LBL_AREA, "Click To Indicate As Calculated Item")
		'
		'CALC_LBL_OD
		'
		Me.CALC_LBL_OD.AutoSize = True
		Me.CALC_LBL_OD.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_OD.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_OD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_OD.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_OD.Location = New System.Drawing.Point(16, 24)
		Me.CALC_LBL_OD.Name = "CALC_LBL_OD"
		Me.CALC_LBL_OD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_OD.Size = New System.Drawing.Size(92, 14)
		Me.CALC_LBL_OD.TabIndex = 0
		Me.CALC_LBL_OD.Tag = "0"
		Me.CALC_LBL_OD.Text = "Outside Diameter:"
		Me.TT.SetToolTip(Me.CALC_LBL_OD, "Click To Indicate As Calculated Item")
		'
		'CALC_LBL_THICK
		'
		Me.CALC_LBL_THICK.AutoSize = True
		Me.CALC_LBL_THICK.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_THICK.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_THICK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_THICK.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_THICK.Location = New System.Drawing.Point(16, 48)
		Me.CALC_LBL_THICK.Name = "CALC_LBL_THICK"
		Me.CALC_LBL_THICK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_THICK.Size = New System.Drawing.Size(82, 14)
		Me.CALC_LBL_THICK.TabIndex = 5
		Me.CALC_LBL_THICK.Tag = "1"
		Me.CALC_LBL_THICK.Text = "Wall Thickness:"
		Me.TT.SetToolTip(Me.CALC_LBL_THICK, "Click To Indicate As Calculated Item")
		'
		'CMD_NOTE
		'
		Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_NOTE.Location = New System.Drawing.Point(410, 116)
		Me.CMD_NOTE.Name = "CMD_NOTE"
		Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_NOTE.Size = New System.Drawing.Size(131, 25)
		Me.CMD_NOTE.TabIndex = 9
		Me.CMD_NOTE.Text = "No&tes"
		Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
		Me.CMD_NOTE.UseVisualStyleBackColor = False
		'
		'CMD_OPEN
		'
		Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_OPEN.Location = New System.Drawing.Point(115, 144)
		Me.CMD_OPEN.Name = "CMD_OPEN"
		Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_OPEN.Size = New System.Drawing.Size(103, 25)
		Me.CMD_OPEN.TabIndex = 11
		Me.CMD_OPEN.Text = "&Open"
		Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
		Me.CMD_OPEN.UseVisualStyleBackColor = False
		'
		'CMD_CLOSE
		'
		Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLOSE.Location = New System.Drawing.Point(436, 144)
		Me.CMD_CLOSE.Name = "CMD_CLOSE"
		Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLOSE.Size = New System.Drawing.Size(76, 25)
		Me.CMD_CLOSE.TabIndex = 14
		Me.CMD_CLOSE.Text = "&Close"
		Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
		Me.CMD_CLOSE.UseVisualStyleBackColor = False
		'
		'CMD_SAVE
		'
		Me.CMD_SAVE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SAVE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SAVE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_SAVE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SAVE.Location = New System.Drawing.Point(222, 144)
		Me.CMD_SAVE.Name = "CMD_SAVE"
		Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SAVE.Size = New System.Drawing.Size(103, 25)
		Me.CMD_SAVE.TabIndex = 12
		Me.CMD_SAVE.Text = "&Save"
		Me.TT.SetToolTip(Me.CMD_SAVE, "Click To Save The Current Data To A File")
		Me.CMD_SAVE.UseVisualStyleBackColor = False
		'
		'CMD_PRINT
		'
		Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_PRINT.Location = New System.Drawing.Point(329, 144)
		Me.CMD_PRINT.Name = "CMD_PRINT"
		Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_PRINT.Size = New System.Drawing.Size(103, 25)
		Me.CMD_PRINT.TabIndex = 13
		Me.CMD_PRINT.Text = "&Print"
		Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print The Current Data & Results")
		Me.CMD_PRINT.UseVisualStyleBackColor = False
		'
		'CMD_CALC
		'
		Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CALC.Location = New System.Drawing.Point(8, 116)
		Me.CMD_CALC.Name = "CMD_CALC"
		Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CALC.Size = New System.Drawing.Size(130, 25)
		Me.CMD_CALC.TabIndex = 6
		Me.CMD_CALC.Text = "Ca&lculate"
		Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
		Me.CMD_CALC.UseVisualStyleBackColor = False
		'
		'FRM_1
		'
		Me.FRM_1.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_1.Controls.Add(Me.UNIT_LST_AUS)
		Me.FRM_1.Controls.Add(Me.CMD_SEL_PIPE)
		Me.FRM_1.Controls.Add(Me.CMD_INFO)
		Me.FRM_1.Controls.Add(Me.DAT_AREA)
		Me.FRM_1.Controls.Add(Me.DAT_THICK)
		Me.FRM_1.Controls.Add(Me.DAT_LST_OD)
		Me.FRM_1.Controls.Add(Me.UNIT_LST_DUS)
		Me.FRM_1.Controls.Add(Me.CALC_LBL_AREA)
		Me.FRM_1.Controls.Add(Me.UNITS_THICK)
		Me.FRM_1.Controls.Add(Me.CALC_LBL_OD)
		Me.FRM_1.Controls.Add(Me.CALC_LBL_THICK)
		Me.FRM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_1.Location = New System.Drawing.Point(8, 4)
		Me.FRM_1.Name = "FRM_1"
		Me.FRM_1.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_1.Size = New System.Drawing.Size(533, 105)
		Me.FRM_1.TabIndex = 0
		Me.FRM_1.TabStop = False
		Me.FRM_1.Text = "Pipe Data..."
		'
		'UNITS_THICK
		'
		Me.UNITS_THICK.AutoSize = True
		Me.UNITS_THICK.BackColor = System.Drawing.SystemColors.Control
		Me.UNITS_THICK.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNITS_THICK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNITS_THICK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITS_THICK.Location = New System.Drawing.Point(372, 48)
		Me.UNITS_THICK.Name = "UNITS_THICK"
		Me.UNITS_THICK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNITS_THICK.Size = New System.Drawing.Size(31, 14)
		Me.UNITS_THICK.TabIndex = 7
		Me.UNITS_THICK.Text = "Units"
		'
		'CMD_CON_MEN
		'
		Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
		Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CON_MEN.Location = New System.Drawing.Point(516, 144)
		Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
		Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
		Me.CMD_CON_MEN.TabIndex = 15
		Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
		Me.CMD_CON_MEN.UseVisualStyleBackColor = False
		'
		'CON_MEN
		'
		Me.CON_MEN.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_OPEN_DUP})
		Me.CON_MEN.Name = "CON_MEN"
		Me.CON_MEN.Size = New System.Drawing.Size(220, 48)
		'
		'MENU_OPEN_DUP
		'
		Me.MENU_OPEN_DUP.Name = "MENU_OPEN_DUP"
		Me.MENU_OPEN_DUP.Size = New System.Drawing.Size(219, 22)
		Me.MENU_OPEN_DUP.Text = "Open Duplicate Calculation"
		'
		'CalcPArea
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(549, 188)
		Me.Controls.Add(Me.CMD_CON_MEN)
		Me.Controls.Add(Me.CMD_HELP)
		Me.Controls.Add(Me.CMD_CLEAR)
		Me.Controls.Add(Me.CMD_CANCEL)
		Me.Controls.Add(Me.FRM_1)
		Me.Controls.Add(Me.CMD_NOTE)
		Me.Controls.Add(Me.CMD_OPEN)
		Me.Controls.Add(Me.CMD_CLOSE)
		Me.Controls.Add(Me.CMD_SAVE)
		Me.Controls.Add(Me.CMD_PRINT)
		Me.Controls.Add(Me.CMD_CALC)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(6, 99)
		Me.MaximizeBox = False
		Me.Name = "CalcPArea"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Text = "Pipe Flow Area..."
		Me.FRM_1.ResumeLayout(False)
		Me.FRM_1.PerformLayout()
		Me.CON_MEN.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
End Class
