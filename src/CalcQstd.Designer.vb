<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcQstd
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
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
	Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents DAT_CALC2 As System.Windows.Forms.TextBox
	Public WithEvents DAT_CALC1 As System.Windows.Forms.TextBox
	Public WithEvents DAT_CALC3 As System.Windows.Forms.TextBox
	Public WithEvents LBL_CALC1 As System.Windows.Forms.Label
	Public WithEvents LBL_CALC2 As System.Windows.Forms.Label
	Public WithEvents LBL_CALC3 As System.Windows.Forms.Label
	Public WithEvents FRM_3 As System.Windows.Forms.GroupBox
	Public WithEvents CMD_NOTE As System.Windows.Forms.Button
	Public WithEvents CMD_BASE As System.Windows.Forms.Button
	Public WithEvents DAT_ZB As System.Windows.Forms.TextBox
	Public WithEvents CK_BASE As System.Windows.Forms.CheckBox
	Public WithEvents UNIT_LST_TUS2 As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_QUS2 As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_PUS2 As System.Windows.Forms.ComboBox
	Public WithEvents DAT_TB As System.Windows.Forms.TextBox
	Public WithEvents DAT_VB As System.Windows.Forms.TextBox
	Public WithEvents DAT_PB As System.Windows.Forms.TextBox
	Public WithEvents LBL_ZB As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_VB As System.Windows.Forms.Label
	Public WithEvents LBL_TB As System.Windows.Forms.Label
	Public WithEvents LBL_PB As System.Windows.Forms.Label
	Public WithEvents FRM_2 As System.Windows.Forms.GroupBox
	Public WithEvents CMD_OPEN As System.Windows.Forms.Button
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
	Public WithEvents CMD_SAVE As System.Windows.Forms.Button
	Public WithEvents CMD_PRINT As System.Windows.Forms.Button
	Public WithEvents CMD_CALC As System.Windows.Forms.Button
	Public WithEvents DAT_ZF As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_QUS1 As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_ZUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_Z As System.Windows.Forms.TextBox
	Public WithEvents DAT_TF As System.Windows.Forms.TextBox
	Public WithEvents DAT_VF As System.Windows.Forms.TextBox
	Public WithEvents DAT_PF As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_PUS1 As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_TUS1 As System.Windows.Forms.ComboBox
	Public WithEvents LBL_ZF As System.Windows.Forms.Label
	Public WithEvents LBL_Z As System.Windows.Forms.Label
	Public WithEvents LBL_PF As System.Windows.Forms.Label
	Public WithEvents LBL_TF As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_VF As System.Windows.Forms.Label
	Public WithEvents FRM_1 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcQstd))
		Me.TT = New System.Windows.Forms.ToolTip(Me.components)
		Me.CMD_HELP = New System.Windows.Forms.Button()
		Me.CMD_CLEAR = New System.Windows.Forms.Button()
		Me.CMD_CANCEL = New System.Windows.Forms.Button()
		Me.DAT_CALC2 = New System.Windows.Forms.TextBox()
		Me.DAT_CALC1 = New System.Windows.Forms.TextBox()
		Me.DAT_CALC3 = New System.Windows.Forms.TextBox()
		Me.CMD_NOTE = New System.Windows.Forms.Button()
		Me.CMD_BASE = New System.Windows.Forms.Button()
		Me.DAT_ZB = New System.Windows.Forms.TextBox()
		Me.CK_BASE = New System.Windows.Forms.CheckBox()
		Me.UNIT_LST_TUS2 = New System.Windows.Forms.ComboBox()
		Me.UNIT_LST_QUS2 = New System.Windows.Forms.ComboBox()
		Me.UNIT_LST_PUS2 = New System.Windows.Forms.ComboBox()
		Me.DAT_TB = New System.Windows.Forms.TextBox()
		Me.DAT_VB = New System.Windows.Forms.TextBox()
		Me.DAT_PB = New System.Windows.Forms.TextBox()
		Me.CALC_LBL_VB = New System.Windows.Forms.Label()
		Me.CMD_OPEN = New System.Windows.Forms.Button()
		Me.CMD_CLOSE = New System.Windows.Forms.Button()
		Me.CMD_SAVE = New System.Windows.Forms.Button()
		Me.CMD_PRINT = New System.Windows.Forms.Button()
		Me.CMD_CALC = New System.Windows.Forms.Button()
		Me.DAT_ZF = New System.Windows.Forms.TextBox()
		Me.UNIT_LST_QUS1 = New System.Windows.Forms.ComboBox()
		Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
		Me.DAT_Z = New System.Windows.Forms.TextBox()
		Me.DAT_TF = New System.Windows.Forms.TextBox()
		Me.DAT_VF = New System.Windows.Forms.TextBox()
		Me.DAT_PF = New System.Windows.Forms.TextBox()
		Me.UNIT_LST_PUS1 = New System.Windows.Forms.ComboBox()
		Me.UNIT_LST_TUS1 = New System.Windows.Forms.ComboBox()
		Me.CALC_LBL_VF = New System.Windows.Forms.Label()
		Me.CMD_CON_MEN = New System.Windows.Forms.Button()
		Me.FRM_3 = New System.Windows.Forms.GroupBox()
		Me.LBL_CALC1 = New System.Windows.Forms.Label()
		Me.LBL_CALC2 = New System.Windows.Forms.Label()
		Me.LBL_CALC3 = New System.Windows.Forms.Label()
		Me.FRM_2 = New System.Windows.Forms.GroupBox()
		Me.LBL_ZB = New System.Windows.Forms.Label()
		Me.LBL_TB = New System.Windows.Forms.Label()
		Me.LBL_PB = New System.Windows.Forms.Label()
		Me.FRM_1 = New System.Windows.Forms.GroupBox()
		Me.LBL_ZF = New System.Windows.Forms.Label()
		Me.LBL_Z = New System.Windows.Forms.Label()
		Me.LBL_PF = New System.Windows.Forms.Label()
		Me.LBL_TF = New System.Windows.Forms.Label()
		Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.MENU_CALC_TABLE = New System.Windows.Forms.ToolStripMenuItem()
		Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
		Me.FRM_3.SuspendLayout
		Me.FRM_2.SuspendLayout
		Me.FRM_1.SuspendLayout
		Me.CON_MEN.SuspendLayout
		Me.SuspendLayout
		'
		'CMD_HELP
		'
		Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_HELP.Location = New System.Drawing.Point(356, 328)
		Me.CMD_HELP.Name = "CMD_HELP"
		Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_HELP.Size = New System.Drawing.Size(112, 25)
		Me.CMD_HELP.TabIndex = 6
		Me.CMD_HELP.Text = "&Help"
		Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
		Me.CMD_HELP.UseVisualStyleBackColor = false
		'
		'CMD_CLEAR
		'
		Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLEAR.Location = New System.Drawing.Point(240, 328)
		Me.CMD_CLEAR.Name = "CMD_CLEAR"
		Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLEAR.Size = New System.Drawing.Size(112, 25)
		Me.CMD_CLEAR.TabIndex = 5
		Me.CMD_CLEAR.Text = "Clea&r"
		Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
		Me.CMD_CLEAR.UseVisualStyleBackColor = false
		'
		'CMD_CANCEL
		'
		Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 356)
		Me.CMD_CANCEL.Name = "CMD_CANCEL"
		Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CANCEL.Size = New System.Drawing.Size(112, 25)
		Me.CMD_CANCEL.TabIndex = 8
		Me.CMD_CANCEL.Text = "Ca&ncel"
		Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
		Me.CMD_CANCEL.UseVisualStyleBackColor = false
		'
		'DAT_CALC2
		'
		Me.DAT_CALC2.AcceptsReturn = true
		Me.DAT_CALC2.BackColor = System.Drawing.Color.Yellow
		Me.DAT_CALC2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_CALC2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_CALC2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_CALC2.Location = New System.Drawing.Point(301, 44)
		Me.DAT_CALC2.MaxLength = 0
		Me.DAT_CALC2.Multiline = true
		Me.DAT_CALC2.Name = "DAT_CALC2"
		Me.DAT_CALC2.ReadOnly = true
		Me.DAT_CALC2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_CALC2.Size = New System.Drawing.Size(81, 22)
		Me.DAT_CALC2.TabIndex = 3
		Me.DAT_CALC2.TabStop = false
		Me.TT.SetToolTip(Me.DAT_CALC2, "Calculated Value")
		'
		'DAT_CALC1
		'
		Me.DAT_CALC1.AcceptsReturn = true
		Me.DAT_CALC1.BackColor = System.Drawing.Color.Yellow
		Me.DAT_CALC1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_CALC1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_CALC1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_CALC1.Location = New System.Drawing.Point(301, 20)
		Me.DAT_CALC1.MaxLength = 0
		Me.DAT_CALC1.Multiline = true
		Me.DAT_CALC1.Name = "DAT_CALC1"
		Me.DAT_CALC1.ReadOnly = true
		Me.DAT_CALC1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_CALC1.Size = New System.Drawing.Size(81, 22)
		Me.DAT_CALC1.TabIndex = 1
		Me.DAT_CALC1.TabStop = false
		Me.TT.SetToolTip(Me.DAT_CALC1, "Calculated Value")
		'
		'DAT_CALC3
		'
		Me.DAT_CALC3.AcceptsReturn = true
		Me.DAT_CALC3.BackColor = System.Drawing.Color.Yellow
		Me.DAT_CALC3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_CALC3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_CALC3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_CALC3.Location = New System.Drawing.Point(301, 68)
		Me.DAT_CALC3.MaxLength = 0
		Me.DAT_CALC3.Multiline = true
		Me.DAT_CALC3.Name = "DAT_CALC3"
		Me.DAT_CALC3.ReadOnly = true
		Me.DAT_CALC3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_CALC3.Size = New System.Drawing.Size(81, 22)
		Me.DAT_CALC3.TabIndex = 5
		Me.DAT_CALC3.TabStop = false
		Me.TT.SetToolTip(Me.DAT_CALC3, "Calculated Value")
		'
		'CMD_NOTE
		'
		Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_NOTE.Location = New System.Drawing.Point(472, 328)
		Me.CMD_NOTE.Name = "CMD_NOTE"
		Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_NOTE.Size = New System.Drawing.Size(112, 25)
		Me.CMD_NOTE.TabIndex = 7
		Me.CMD_NOTE.Text = "No&tes"
		Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
		Me.CMD_NOTE.UseVisualStyleBackColor = false
		'
		'CMD_BASE
		'
		Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_BASE.Location = New System.Drawing.Point(124, 328)
		Me.CMD_BASE.Name = "CMD_BASE"
		Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_BASE.Size = New System.Drawing.Size(112, 25)
		Me.CMD_BASE.TabIndex = 4
		Me.CMD_BASE.Text = "&Base Conditions"
		Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
		Me.CMD_BASE.UseVisualStyleBackColor = false
		'
		'DAT_ZB
		'
		Me.DAT_ZB.AcceptsReturn = true
		Me.DAT_ZB.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_ZB.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_ZB.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_ZB.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_ZB.Location = New System.Drawing.Point(384, 64)
		Me.DAT_ZB.MaxLength = 0
		Me.DAT_ZB.Multiline = true
		Me.DAT_ZB.Name = "DAT_ZB"
		Me.DAT_ZB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_ZB.Size = New System.Drawing.Size(81, 22)
		Me.DAT_ZB.TabIndex = 11
		Me.DAT_ZB.Text = " "
		Me.TT.SetToolTip(Me.DAT_ZB, "Type A Value")
		'
		'CK_BASE
		'
		Me.CK_BASE.BackColor = System.Drawing.SystemColors.Control
		Me.CK_BASE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CK_BASE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CK_BASE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CK_BASE.Location = New System.Drawing.Point(16, 20)
		Me.CK_BASE.Name = "CK_BASE"
		Me.CK_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CK_BASE.Size = New System.Drawing.Size(369, 17)
		Me.CK_BASE.TabIndex = 0
		Me.CK_BASE.Text = "Use Current Base Pressure && Temperature Values"
		Me.TT.SetToolTip(Me.CK_BASE, "Select To Use The Currently Assigned Base Condition Values")
		Me.CK_BASE.UseVisualStyleBackColor = false
		'
		'UNIT_LST_TUS2
		'
		Me.UNIT_LST_TUS2.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_TUS2.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_TUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_TUS2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_TUS2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_TUS2.Location = New System.Drawing.Point(182, 64)
		Me.UNIT_LST_TUS2.Name = "UNIT_LST_TUS2"
		Me.UNIT_LST_TUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_TUS2.Size = New System.Drawing.Size(93, 22)
		Me.UNIT_LST_TUS2.TabIndex = 6
		Me.TT.SetToolTip(Me.UNIT_LST_TUS2, "Dimensional Units - Select A Unit From The List")
		'
		'UNIT_LST_QUS2
		'
		Me.UNIT_LST_QUS2.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_QUS2.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_QUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_QUS2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_QUS2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_QUS2.Location = New System.Drawing.Point(468, 40)
		Me.UNIT_LST_QUS2.Name = "UNIT_LST_QUS2"
		Me.UNIT_LST_QUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_QUS2.Size = New System.Drawing.Size(93, 22)
		Me.UNIT_LST_QUS2.TabIndex = 9
		Me.TT.SetToolTip(Me.UNIT_LST_QUS2, "Dimensional Units - Select A Unit From The List")
		'
		'UNIT_LST_PUS2
		'
		Me.UNIT_LST_PUS2.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_PUS2.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_PUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_PUS2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_PUS2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_PUS2.Location = New System.Drawing.Point(182, 40)
		Me.UNIT_LST_PUS2.Name = "UNIT_LST_PUS2"
		Me.UNIT_LST_PUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_PUS2.Size = New System.Drawing.Size(93, 22)
		Me.UNIT_LST_PUS2.Sorted = true
		Me.UNIT_LST_PUS2.TabIndex = 3
		Me.TT.SetToolTip(Me.UNIT_LST_PUS2, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_TB
		'
		Me.DAT_TB.AcceptsReturn = true
		Me.DAT_TB.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_TB.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_TB.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_TB.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_TB.Location = New System.Drawing.Point(98, 64)
		Me.DAT_TB.MaxLength = 0
		Me.DAT_TB.Multiline = true
		Me.DAT_TB.Name = "DAT_TB"
		Me.DAT_TB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_TB.Size = New System.Drawing.Size(81, 22)
		Me.DAT_TB.TabIndex = 5
		Me.TT.SetToolTip(Me.DAT_TB, "Type A Value")
		'
		'DAT_VB
		'
		Me.DAT_VB.AcceptsReturn = true
		Me.DAT_VB.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_VB.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_VB.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_VB.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_VB.Location = New System.Drawing.Point(384, 40)
		Me.DAT_VB.MaxLength = 0
		Me.DAT_VB.Multiline = true
		Me.DAT_VB.Name = "DAT_VB"
		Me.DAT_VB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_VB.Size = New System.Drawing.Size(81, 22)
		Me.DAT_VB.TabIndex = 8
		Me.TT.SetToolTip(Me.DAT_VB, "Type A Value")
		'
		'DAT_PB
		'
		Me.DAT_PB.AcceptsReturn = true
		Me.DAT_PB.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_PB.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_PB.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_PB.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_PB.Location = New System.Drawing.Point(98, 40)
		Me.DAT_PB.MaxLength = 0
		Me.DAT_PB.Multiline = true
		Me.DAT_PB.Name = "DAT_PB"
		Me.DAT_PB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_PB.Size = New System.Drawing.Size(81, 22)
		Me.DAT_PB.TabIndex = 2
		Me.DAT_PB.Text = " "
		Me.TT.SetToolTip(Me.DAT_PB, "Type A Value")
		'
		'CALC_LBL_VB
		'
		Me.CALC_LBL_VB.AutoSize = true
		Me.CALC_LBL_VB.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_VB.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_VB.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_VB.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_VB.Location = New System.Drawing.Point(288, 44)
		Me.CALC_LBL_VB.Name = "CALC_LBL_VB"
		Me.CALC_LBL_VB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_VB.Size = New System.Drawing.Size(45, 14)
		Me.CALC_LBL_VB.TabIndex = 7
		Me.CALC_LBL_VB.Tag = "5"
		Me.CALC_LBL_VB.Text = "Volume:"
		Me.TT.SetToolTip(Me.CALC_LBL_VB, "Click To Indicate As Calculated Item")
		'
		'CMD_OPEN
		'
		Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_OPEN.Location = New System.Drawing.Point(124, 356)
		Me.CMD_OPEN.Name = "CMD_OPEN"
		Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_OPEN.Size = New System.Drawing.Size(112, 25)
		Me.CMD_OPEN.TabIndex = 9
		Me.CMD_OPEN.Text = "&Open"
		Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
		Me.CMD_OPEN.UseVisualStyleBackColor = false
		'
		'CMD_CLOSE
		'
		Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLOSE.Location = New System.Drawing.Point(472, 356)
		Me.CMD_CLOSE.Name = "CMD_CLOSE"
		Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLOSE.Size = New System.Drawing.Size(84, 25)
		Me.CMD_CLOSE.TabIndex = 12
		Me.CMD_CLOSE.Text = "&Close"
		Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
		Me.CMD_CLOSE.UseVisualStyleBackColor = false
		'
		'CMD_SAVE
		'
		Me.CMD_SAVE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SAVE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SAVE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_SAVE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SAVE.Location = New System.Drawing.Point(240, 356)
		Me.CMD_SAVE.Name = "CMD_SAVE"
		Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SAVE.Size = New System.Drawing.Size(112, 25)
		Me.CMD_SAVE.TabIndex = 10
		Me.CMD_SAVE.Text = "&Save"
		Me.TT.SetToolTip(Me.CMD_SAVE, "Click To Save The Current Data To A File")
		Me.CMD_SAVE.UseVisualStyleBackColor = false
		'
		'CMD_PRINT
		'
		Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_PRINT.Location = New System.Drawing.Point(356, 356)
		Me.CMD_PRINT.Name = "CMD_PRINT"
		Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_PRINT.Size = New System.Drawing.Size(112, 25)
		Me.CMD_PRINT.TabIndex = 11
		Me.CMD_PRINT.Text = "&Print"
		Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print The Current Data & Results")
		Me.CMD_PRINT.UseVisualStyleBackColor = false
		'
		'CMD_CALC
		'
		Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CALC.Location = New System.Drawing.Point(8, 328)
		Me.CMD_CALC.Name = "CMD_CALC"
		Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CALC.Size = New System.Drawing.Size(112, 25)
		Me.CMD_CALC.TabIndex = 3
		Me.CMD_CALC.Text = "Ca&lculate"
		Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
		Me.CMD_CALC.UseVisualStyleBackColor = false
		'
		'DAT_ZF
		'
		Me.DAT_ZF.AcceptsReturn = true
		Me.DAT_ZF.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_ZF.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_ZF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_ZF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_ZF.Location = New System.Drawing.Point(384, 44)
		Me.DAT_ZF.MaxLength = 0
		Me.DAT_ZF.Multiline = true
		Me.DAT_ZF.Name = "DAT_ZF"
		Me.DAT_ZF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_ZF.Size = New System.Drawing.Size(81, 22)
		Me.DAT_ZF.TabIndex = 13
		Me.DAT_ZF.Text = " "
		Me.TT.SetToolTip(Me.DAT_ZF, "Type A Value")
		'
		'UNIT_LST_QUS1
		'
		Me.UNIT_LST_QUS1.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_QUS1.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_QUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_QUS1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_QUS1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_QUS1.Location = New System.Drawing.Point(182, 68)
		Me.UNIT_LST_QUS1.Name = "UNIT_LST_QUS1"
		Me.UNIT_LST_QUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_QUS1.Size = New System.Drawing.Size(93, 22)
		Me.UNIT_LST_QUS1.TabIndex = 8
		Me.TT.SetToolTip(Me.UNIT_LST_QUS1, "Dimensional Units - Select A Unit From The List")
		'
		'UNIT_LST_ZUS
		'
		Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(468, 20)
		Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
		Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(93, 22)
		Me.UNIT_LST_ZUS.TabIndex = 11
		Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_Z
		'
		Me.DAT_Z.AcceptsReturn = true
		Me.DAT_Z.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_Z.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_Z.Location = New System.Drawing.Point(384, 20)
		Me.DAT_Z.MaxLength = 0
		Me.DAT_Z.Multiline = true
		Me.DAT_Z.Name = "DAT_Z"
		Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_Z.Size = New System.Drawing.Size(81, 22)
		Me.DAT_Z.TabIndex = 10
		Me.DAT_Z.Text = " "
		Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
		'
		'DAT_TF
		'
		Me.DAT_TF.AcceptsReturn = true
		Me.DAT_TF.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_TF.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_TF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_TF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_TF.Location = New System.Drawing.Point(98, 44)
		Me.DAT_TF.MaxLength = 0
		Me.DAT_TF.Multiline = true
		Me.DAT_TF.Name = "DAT_TF"
		Me.DAT_TF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_TF.Size = New System.Drawing.Size(81, 22)
		Me.DAT_TF.TabIndex = 4
		Me.DAT_TF.Text = " "
		Me.TT.SetToolTip(Me.DAT_TF, "Type A Value")
		'
		'DAT_VF
		'
		Me.DAT_VF.AcceptsReturn = true
		Me.DAT_VF.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_VF.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_VF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_VF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_VF.Location = New System.Drawing.Point(98, 68)
		Me.DAT_VF.MaxLength = 0
		Me.DAT_VF.Multiline = true
		Me.DAT_VF.Name = "DAT_VF"
		Me.DAT_VF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_VF.Size = New System.Drawing.Size(81, 22)
		Me.DAT_VF.TabIndex = 7
		Me.TT.SetToolTip(Me.DAT_VF, "Type A Value")
		'
		'DAT_PF
		'
		Me.DAT_PF.AcceptsReturn = true
		Me.DAT_PF.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_PF.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_PF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_PF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_PF.Location = New System.Drawing.Point(98, 20)
		Me.DAT_PF.MaxLength = 0
		Me.DAT_PF.Multiline = true
		Me.DAT_PF.Name = "DAT_PF"
		Me.DAT_PF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_PF.Size = New System.Drawing.Size(81, 22)
		Me.DAT_PF.TabIndex = 1
		Me.TT.SetToolTip(Me.DAT_PF, "Type A Value")
		'
		'UNIT_LST_PUS1
		'
		Me.UNIT_LST_PUS1.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_PUS1.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_PUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_PUS1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_PUS1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_PUS1.Location = New System.Drawing.Point(182, 20)
		Me.UNIT_LST_PUS1.Name = "UNIT_LST_PUS1"
		Me.UNIT_LST_PUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_PUS1.Size = New System.Drawing.Size(93, 22)
		Me.UNIT_LST_PUS1.Sorted = true
		Me.UNIT_LST_PUS1.TabIndex = 2
		Me.TT.SetToolTip(Me.UNIT_LST_PUS1, "Dimensional Units - Select A Unit From The List")
		'
		'UNIT_LST_TUS1
		'
		Me.UNIT_LST_TUS1.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_TUS1.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_TUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_TUS1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_TUS1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_TUS1.Location = New System.Drawing.Point(182, 44)
		Me.UNIT_LST_TUS1.Name = "UNIT_LST_TUS1"
		Me.UNIT_LST_TUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_TUS1.Size = New System.Drawing.Size(93, 22)
		Me.UNIT_LST_TUS1.TabIndex = 5
		Me.TT.SetToolTip(Me.UNIT_LST_TUS1, "Dimensional Units - Select A Unit From The List")
		'
		'CALC_LBL_VF
		'
		Me.CALC_LBL_VF.AutoSize = true
		Me.CALC_LBL_VF.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_VF.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_VF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_VF.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_VF.Location = New System.Drawing.Point(16, 72)
		Me.CALC_LBL_VF.Name = "CALC_LBL_VF"
		Me.CALC_LBL_VF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_VF.Size = New System.Drawing.Size(45, 14)
		Me.CALC_LBL_VF.TabIndex = 6
		Me.CALC_LBL_VF.Tag = "1"
		Me.CALC_LBL_VF.Text = "Volume:"
		Me.TT.SetToolTip(Me.CALC_LBL_VF, "Click To Indicate As Calculated Item")
		'
		'CMD_CON_MEN
		'
		Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"),System.Drawing.Image)
		Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CON_MEN.Location = New System.Drawing.Point(560, 356)
		Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
		Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
		Me.CMD_CON_MEN.TabIndex = 13
		Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
		Me.CMD_CON_MEN.UseVisualStyleBackColor = false
		'
		'FRM_3
		'
		Me.FRM_3.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_3.Controls.Add(Me.DAT_CALC2)
		Me.FRM_3.Controls.Add(Me.DAT_CALC1)
		Me.FRM_3.Controls.Add(Me.DAT_CALC3)
		Me.FRM_3.Controls.Add(Me.LBL_CALC1)
		Me.FRM_3.Controls.Add(Me.LBL_CALC2)
		Me.FRM_3.Controls.Add(Me.LBL_CALC3)
		Me.FRM_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_3.Location = New System.Drawing.Point(8, 216)
		Me.FRM_3.Name = "FRM_3"
		Me.FRM_3.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_3.Size = New System.Drawing.Size(577, 105)
		Me.FRM_3.TabIndex = 2
		Me.FRM_3.TabStop = false
		Me.FRM_3.Tag = "4"
		Me.FRM_3.Text = "Calculated Values..."
		'
		'LBL_CALC1
		'
		Me.LBL_CALC1.AutoSize = true
		Me.LBL_CALC1.BackColor = System.Drawing.Color.Transparent
		Me.LBL_CALC1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_CALC1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_CALC1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_CALC1.Location = New System.Drawing.Point(16, 24)
		Me.LBL_CALC1.Name = "LBL_CALC1"
		Me.LBL_CALC1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_CALC1.Size = New System.Drawing.Size(257, 14)
		Me.LBL_CALC1.TabIndex = 0
		Me.LBL_CALC1.Text = "Compressibility Factor At Standard/Base Conditions:"
		'
		'LBL_CALC2
		'
		Me.LBL_CALC2.AutoSize = true
		Me.LBL_CALC2.BackColor = System.Drawing.Color.Transparent
		Me.LBL_CALC2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_CALC2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_CALC2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_CALC2.Location = New System.Drawing.Point(16, 48)
		Me.LBL_CALC2.Name = "LBL_CALC2"
		Me.LBL_CALC2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_CALC2.Size = New System.Drawing.Size(274, 14)
		Me.LBL_CALC2.TabIndex = 2
		Me.LBL_CALC2.Text = "Compressibility Factor At Flowing/Measured Conditions:"
		'
		'LBL_CALC3
		'
		Me.LBL_CALC3.AutoSize = true
		Me.LBL_CALC3.BackColor = System.Drawing.Color.Transparent
		Me.LBL_CALC3.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_CALC3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_CALC3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_CALC3.Location = New System.Drawing.Point(16, 72)
		Me.LBL_CALC3.Name = "LBL_CALC3"
		Me.LBL_CALC3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_CALC3.Size = New System.Drawing.Size(194, 14)
		Me.LBL_CALC3.TabIndex = 4
		Me.LBL_CALC3.Text = "Total (P,T,Z) Volume Adjustment Factor:"
		'
		'FRM_2
		'
		Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_2.Controls.Add(Me.DAT_ZB)
		Me.FRM_2.Controls.Add(Me.CK_BASE)
		Me.FRM_2.Controls.Add(Me.UNIT_LST_TUS2)
		Me.FRM_2.Controls.Add(Me.UNIT_LST_QUS2)
		Me.FRM_2.Controls.Add(Me.UNIT_LST_PUS2)
		Me.FRM_2.Controls.Add(Me.DAT_TB)
		Me.FRM_2.Controls.Add(Me.DAT_VB)
		Me.FRM_2.Controls.Add(Me.DAT_PB)
		Me.FRM_2.Controls.Add(Me.LBL_ZB)
		Me.FRM_2.Controls.Add(Me.CALC_LBL_VB)
		Me.FRM_2.Controls.Add(Me.LBL_TB)
		Me.FRM_2.Controls.Add(Me.LBL_PB)
		Me.FRM_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_2.Location = New System.Drawing.Point(8, 112)
		Me.FRM_2.Name = "FRM_2"
		Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_2.Size = New System.Drawing.Size(577, 101)
		Me.FRM_2.TabIndex = 1
		Me.FRM_2.TabStop = false
		Me.FRM_2.Tag = "0"
		Me.FRM_2.Text = "Standard/Base Conditions..."
		'
		'LBL_ZB
		'
		Me.LBL_ZB.AutoSize = true
		Me.LBL_ZB.BackColor = System.Drawing.Color.Transparent
		Me.LBL_ZB.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_ZB.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_ZB.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_ZB.Location = New System.Drawing.Point(288, 68)
		Me.LBL_ZB.Name = "LBL_ZB"
		Me.LBL_ZB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_ZB.Size = New System.Drawing.Size(82, 14)
		Me.LBL_ZB.TabIndex = 10
		Me.LBL_ZB.Text = "Compressibility:"
		'
		'LBL_TB
		'
		Me.LBL_TB.AutoSize = true
		Me.LBL_TB.BackColor = System.Drawing.Color.Transparent
		Me.LBL_TB.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_TB.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_TB.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_TB.Location = New System.Drawing.Point(16, 68)
		Me.LBL_TB.Name = "LBL_TB"
		Me.LBL_TB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_TB.Size = New System.Drawing.Size(70, 14)
		Me.LBL_TB.TabIndex = 4
		Me.LBL_TB.Text = "Temperature:"
		'
		'LBL_PB
		'
		Me.LBL_PB.AutoSize = true
		Me.LBL_PB.BackColor = System.Drawing.Color.Transparent
		Me.LBL_PB.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_PB.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_PB.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_PB.Location = New System.Drawing.Point(16, 44)
		Me.LBL_PB.Name = "LBL_PB"
		Me.LBL_PB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_PB.Size = New System.Drawing.Size(54, 14)
		Me.LBL_PB.TabIndex = 1
		Me.LBL_PB.Text = "Pressure:"
		'
		'FRM_1
		'
		Me.FRM_1.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_1.Controls.Add(Me.DAT_ZF)
		Me.FRM_1.Controls.Add(Me.UNIT_LST_QUS1)
		Me.FRM_1.Controls.Add(Me.UNIT_LST_ZUS)
		Me.FRM_1.Controls.Add(Me.DAT_Z)
		Me.FRM_1.Controls.Add(Me.DAT_TF)
		Me.FRM_1.Controls.Add(Me.DAT_VF)
		Me.FRM_1.Controls.Add(Me.DAT_PF)
		Me.FRM_1.Controls.Add(Me.UNIT_LST_PUS1)
		Me.FRM_1.Controls.Add(Me.UNIT_LST_TUS1)
		Me.FRM_1.Controls.Add(Me.LBL_ZF)
		Me.FRM_1.Controls.Add(Me.LBL_Z)
		Me.FRM_1.Controls.Add(Me.LBL_PF)
		Me.FRM_1.Controls.Add(Me.LBL_TF)
		Me.FRM_1.Controls.Add(Me.CALC_LBL_VF)
		Me.FRM_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_1.Location = New System.Drawing.Point(8, 4)
		Me.FRM_1.Name = "FRM_1"
		Me.FRM_1.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_1.Size = New System.Drawing.Size(577, 105)
		Me.FRM_1.TabIndex = 0
		Me.FRM_1.TabStop = false
		Me.FRM_1.Tag = "2"
		Me.FRM_1.Text = "Flowing/Measured Conditions..."
		'
		'LBL_ZF
		'
		Me.LBL_ZF.AutoSize = true
		Me.LBL_ZF.BackColor = System.Drawing.Color.Transparent
		Me.LBL_ZF.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_ZF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_ZF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_ZF.Location = New System.Drawing.Point(288, 48)
		Me.LBL_ZF.Name = "LBL_ZF"
		Me.LBL_ZF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_ZF.Size = New System.Drawing.Size(82, 14)
		Me.LBL_ZF.TabIndex = 12
		Me.LBL_ZF.Text = "Compressibility:"
		'
		'LBL_Z
		'
		Me.LBL_Z.AutoSize = true
		Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
		Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_Z.Location = New System.Drawing.Point(288, 24)
		Me.LBL_Z.Name = "LBL_Z"
		Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
		Me.LBL_Z.TabIndex = 9
		Me.LBL_Z.Text = "Elevation:"
		'
		'LBL_PF
		'
		Me.LBL_PF.AutoSize = true
		Me.LBL_PF.BackColor = System.Drawing.Color.Transparent
		Me.LBL_PF.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_PF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_PF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_PF.Location = New System.Drawing.Point(16, 24)
		Me.LBL_PF.Name = "LBL_PF"
		Me.LBL_PF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_PF.Size = New System.Drawing.Size(54, 14)
		Me.LBL_PF.TabIndex = 0
		Me.LBL_PF.Text = "Pressure:"
		'
		'LBL_TF
		'
		Me.LBL_TF.AutoSize = true
		Me.LBL_TF.BackColor = System.Drawing.Color.Transparent
		Me.LBL_TF.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_TF.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_TF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_TF.Location = New System.Drawing.Point(16, 48)
		Me.LBL_TF.Name = "LBL_TF"
		Me.LBL_TF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_TF.Size = New System.Drawing.Size(70, 14)
		Me.LBL_TF.TabIndex = 3
		Me.LBL_TF.Text = "Temperature:"
		'
		'CON_MEN
		'
		Me.CON_MEN.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_CALC_TABLE, Me.MENU_OPEN_DUP})
		Me.CON_MEN.Name = "CON_MEN"
		Me.CON_MEN.Size = New System.Drawing.Size(220, 48)
		'
		'MENU_CALC_TABLE
		'
		Me.MENU_CALC_TABLE.Name = "MENU_CALC_TABLE"
		Me.MENU_CALC_TABLE.Size = New System.Drawing.Size(219, 22)
		Me.MENU_CALC_TABLE.Text = "Calculate Table Of Results"
		'
		'MENU_OPEN_DUP
		'
		Me.MENU_OPEN_DUP.Name = "MENU_OPEN_DUP"
		Me.MENU_OPEN_DUP.Size = New System.Drawing.Size(219, 22)
		Me.MENU_OPEN_DUP.Text = "Open Duplicate Calculation"
		'
		'CalcQstd
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7!, 14!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(593, 400)
		Me.Controls.Add(Me.CMD_CON_MEN)
		Me.Controls.Add(Me.CMD_HELP)
		Me.Controls.Add(Me.CMD_CLEAR)
		Me.Controls.Add(Me.CMD_CANCEL)
		Me.Controls.Add(Me.FRM_3)
		Me.Controls.Add(Me.CMD_NOTE)
		Me.Controls.Add(Me.CMD_BASE)
		Me.Controls.Add(Me.FRM_2)
		Me.Controls.Add(Me.CMD_OPEN)
		Me.Controls.Add(Me.CMD_CLOSE)
		Me.Controls.Add(Me.CMD_SAVE)
		Me.Controls.Add(Me.CMD_PRINT)
		Me.Controls.Add(Me.CMD_CALC)
		Me.Controls.Add(Me.FRM_1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(6, 99)
		Me.MaximizeBox = false
		Me.Name = "CalcQstd"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = false
		Me.Text = "Standard Volume..."
		Me.FRM_3.ResumeLayout(false)
		Me.FRM_3.PerformLayout
		Me.FRM_2.ResumeLayout(false)
		Me.FRM_2.PerformLayout
		Me.FRM_1.ResumeLayout(false)
		Me.FRM_1.PerformLayout
		Me.CON_MEN.ResumeLayout(false)
		Me.ResumeLayout(false)

End Sub
	Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
	Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents MENU_CALC_TABLE As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
#End Region 
End Class
