<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class CalcHoopStress
	Inherits System.Windows.Forms.Form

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
	Public WithEvents OPT_UNRES As System.Windows.Forms.RadioButton
	Public WithEvents OPT_RES As System.Windows.Forms.RadioButton
	Public WithEvents DAT_UNRES As System.Windows.Forms.TextBox
	Public WithEvents DAT_RAD As System.Windows.Forms.TextBox
	Public WithEvents DAT_RES As System.Windows.Forms.TextBox
	Public WithEvents LBL_UNRES As System.Windows.Forms.Label
	Public WithEvents UNITS_UNRES As System.Windows.Forms.Label
	Public WithEvents LBL_RAD As System.Windows.Forms.Label
	Public WithEvents UNITS_RAD As System.Windows.Forms.Label
	Public WithEvents UNITS_RES As System.Windows.Forms.Label
	Public WithEvents LBL_RES As System.Windows.Forms.Label
	Public WithEvents FRM_4 As System.Windows.Forms.GroupBox
	Public WithEvents CMD_HELP As System.Windows.Forms.Button
	Public WithEvents LST_METHOD As System.Windows.Forms.ComboBox
	Public WithEvents FRM_1 As System.Windows.Forms.GroupBox
	Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents CMD_PIPE_INFO As System.Windows.Forms.Button
	Public WithEvents CMD_SEL_PIPE As System.Windows.Forms.Button
	Public WithEvents DAT_LST_OD As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_THICK As System.Windows.Forms.TextBox
	Public WithEvents DAT_P As System.Windows.Forms.TextBox
	Public WithEvents DAT_HOOP As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_SUS As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_DUS As System.Windows.Forms.ComboBox
	Public WithEvents UNITS_THICK As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_THICK As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_HOOP As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_OD As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_P As System.Windows.Forms.Label
	Public WithEvents FRM_2 As System.Windows.Forms.GroupBox
	Public WithEvents CMD_NOTE As System.Windows.Forms.Button
	Public WithEvents DAT_SMYS As System.Windows.Forms.TextBox
	Public WithEvents CMD_SMYS As System.Windows.Forms.Button
	Public WithEvents UNIT_LST_SMYSUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_PSMYS As System.Windows.Forms.TextBox
	Public WithEvents CALC_LBL_PSMYS As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_SMYS As System.Windows.Forms.Label
	Public WithEvents FRM_3 As System.Windows.Forms.GroupBox
	Public WithEvents CMD_OPEN As System.Windows.Forms.Button
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
	Public WithEvents CMD_SAVE As System.Windows.Forms.Button
	Public WithEvents CMD_PRINT As System.Windows.Forms.Button
	Public WithEvents CMD_CALC As System.Windows.Forms.Button
	Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
    Friend WithEvents CON_MEN As ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As ToolStripMenuItem

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcHoopStress))
		Me.TT = New System.Windows.Forms.ToolTip(Me.components)
		Me.DAT_UNRES = New System.Windows.Forms.TextBox()
		Me.DAT_RAD = New System.Windows.Forms.TextBox()
		Me.DAT_RES = New System.Windows.Forms.TextBox()
		Me.CMD_HELP = New System.Windows.Forms.Button()
		Me.LST_METHOD = New System.Windows.Forms.ComboBox()
		Me.CMD_CLEAR = New System.Windows.Forms.Button()
		Me.CMD_CANCEL = New System.Windows.Forms.Button()
		Me.CMD_PIPE_INFO = New System.Windows.Forms.Button()
		Me.CMD_SEL_PIPE = New System.Windows.Forms.Button()
		Me.DAT_LST_OD = New System.Windows.Forms.ComboBox()
		Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
		Me.DAT_THICK = New System.Windows.Forms.TextBox()
		Me.DAT_P = New System.Windows.Forms.TextBox()
		Me.DAT_HOOP = New System.Windows.Forms.TextBox()
		Me.UNIT_LST_SUS = New System.Windows.Forms.ComboBox()
		Me.UNIT_LST_DUS = New System.Windows.Forms.ComboBox()
		Me.CALC_LBL_THICK = New System.Windows.Forms.Label()
		Me.CALC_LBL_HOOP = New System.Windows.Forms.Label()
		Me.CALC_LBL_OD = New System.Windows.Forms.Label()
		Me.CALC_LBL_P = New System.Windows.Forms.Label()
		Me.CMD_NOTE = New System.Windows.Forms.Button()
		Me.DAT_SMYS = New System.Windows.Forms.TextBox()
		Me.CMD_SMYS = New System.Windows.Forms.Button()
		Me.UNIT_LST_SMYSUS = New System.Windows.Forms.ComboBox()
		Me.DAT_PSMYS = New System.Windows.Forms.TextBox()
		Me.CALC_LBL_PSMYS = New System.Windows.Forms.Label()
		Me.CALC_LBL_SMYS = New System.Windows.Forms.Label()
		Me.CMD_OPEN = New System.Windows.Forms.Button()
		Me.CMD_CLOSE = New System.Windows.Forms.Button()
		Me.CMD_SAVE = New System.Windows.Forms.Button()
		Me.CMD_PRINT = New System.Windows.Forms.Button()
		Me.CMD_CALC = New System.Windows.Forms.Button()
		Me.OPT_UNRES = New System.Windows.Forms.RadioButton()
		Me.OPT_RES = New System.Windows.Forms.RadioButton()
		Me.CMD_CON_MEN = New System.Windows.Forms.Button()
		Me.FRM_4 = New System.Windows.Forms.GroupBox()
		Me.LBL_UNRES = New System.Windows.Forms.Label()
		Me.UNITS_UNRES = New System.Windows.Forms.Label()
		Me.LBL_RAD = New System.Windows.Forms.Label()
		Me.UNITS_RAD = New System.Windows.Forms.Label()
		Me.UNITS_RES = New System.Windows.Forms.Label()
		Me.LBL_RES = New System.Windows.Forms.Label()
		Me.FRM_1 = New System.Windows.Forms.GroupBox()
		Me.FRM_2 = New System.Windows.Forms.GroupBox()
		Me.UNITS_THICK = New System.Windows.Forms.Label()
		Me.FRM_3 = New System.Windows.Forms.GroupBox()
		Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
		Me.FRM_4.SuspendLayout()
		Me.FRM_1.SuspendLayout()
		Me.FRM_2.SuspendLayout()
		Me.FRM_3.SuspendLayout()
		Me.CON_MEN.SuspendLayout()
		Me.SuspendLayout()
		'
		'DAT_UNRES
		'
		Me.DAT_UNRES.AcceptsReturn = True
		Me.DAT_UNRES.BackColor = System.Drawing.Color.Yellow
		Me.DAT_UNRES.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_UNRES.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_UNRES.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_UNRES.Location = New System.Drawing.Point(300, 44)
		Me.DAT_UNRES.MaxLength = 0
		Me.DAT_UNRES.Multiline = True
		Me.DAT_UNRES.Name = "DAT_UNRES"
		Me.DAT_UNRES.ReadOnly = True
		Me.DAT_UNRES.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_UNRES.Size = New System.Drawing.Size(93, 22)
		Me.DAT_UNRES.TabIndex = 5
		Me.DAT_UNRES.TabStop = False
		Me.DAT_UNRES.Text = " "
		Me.TT.SetToolTip(Me.DAT_UNRES, "Calculated Value")
		'
		'DAT_RAD
		'
		Me.DAT_RAD.AcceptsReturn = True
		Me.DAT_RAD.BackColor = System.Drawing.Color.Yellow
		Me.DAT_RAD.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_RAD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_RAD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_RAD.Location = New System.Drawing.Point(300, 68)
		Me.DAT_RAD.MaxLength = 0
		Me.DAT_RAD.Multiline = True
		Me.DAT_RAD.Name = "DAT_RAD"
		Me.DAT_RAD.ReadOnly = True
		Me.DAT_RAD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_RAD.Size = New System.Drawing.Size(93, 22)
		Me.DAT_RAD.TabIndex = 9
		Me.DAT_RAD.TabStop = False
		Me.DAT_RAD.Text = " "
		Me.TT.SetToolTip(Me.DAT_RAD, "Calculated Value")
		'
		'DAT_RES
		'
		Me.DAT_RES.AcceptsReturn = True
		Me.DAT_RES.BackColor = System.Drawing.Color.Yellow
		Me.DAT_RES.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_RES.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_RES.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_RES.Location = New System.Drawing.Point(300, 20)
		Me.DAT_RES.MaxLength = 0
		Me.DAT_RES.Multiline = True
		Me.DAT_RES.Name = "DAT_RES"
		Me.DAT_RES.ReadOnly = True
		Me.DAT_RES.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_RES.Size = New System.Drawing.Size(93, 22)
		Me.DAT_RES.TabIndex = 1
		Me.DAT_RES.TabStop = False
		Me.DAT_RES.Text = " "
		Me.TT.SetToolTip(Me.DAT_RES, "Calculated Value")
		'
		'CMD_HELP
		'
		Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_HELP.Location = New System.Drawing.Point(372, 320)
		Me.CMD_HELP.Name = "CMD_HELP"
		Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_HELP.Size = New System.Drawing.Size(178, 25)
		Me.CMD_HELP.TabIndex = 16
		Me.CMD_HELP.Text = "&Help"
		Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
		Me.CMD_HELP.UseVisualStyleBackColor = False
		'
		'LST_METHOD
		'
		Me.LST_METHOD.BackColor = System.Drawing.SystemColors.Window
		Me.LST_METHOD.Cursor = System.Windows.Forms.Cursors.Default
		Me.LST_METHOD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.LST_METHOD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LST_METHOD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LST_METHOD.Location = New System.Drawing.Point(16, 20)
		Me.LST_METHOD.Name = "LST_METHOD"
		Me.LST_METHOD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LST_METHOD.Size = New System.Drawing.Size(693, 22)
		Me.LST_METHOD.TabIndex = 0
		Me.TT.SetToolTip(Me.LST_METHOD, "Select An Item From The List")
		'
		'CMD_CLEAR
		'
		Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLEAR.Location = New System.Drawing.Point(190, 320)
		Me.CMD_CLEAR.Name = "CMD_CLEAR"
		Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLEAR.Size = New System.Drawing.Size(178, 25)
		Me.CMD_CLEAR.TabIndex = 15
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
		Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 348)
		Me.CMD_CANCEL.Name = "CMD_CANCEL"
		Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CANCEL.Size = New System.Drawing.Size(142, 25)
		Me.CMD_CANCEL.TabIndex = 18
		Me.CMD_CANCEL.Text = "Ca&ncel"
		Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
		Me.CMD_CANCEL.UseVisualStyleBackColor = False
		'
		'CMD_PIPE_INFO
		'
		Me.CMD_PIPE_INFO.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_PIPE_INFO.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_PIPE_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_PIPE_INFO.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_PIPE_INFO.Location = New System.Drawing.Point(411, 20)
		Me.CMD_PIPE_INFO.Name = "CMD_PIPE_INFO"
		Me.CMD_PIPE_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_PIPE_INFO.Size = New System.Drawing.Size(13, 20)
		Me.CMD_PIPE_INFO.TabIndex = 4
		Me.CMD_PIPE_INFO.Text = "i"
		Me.TT.SetToolTip(Me.CMD_PIPE_INFO, "Click To Display The Device Data")
		Me.CMD_PIPE_INFO.UseVisualStyleBackColor = False
		'
		'CMD_SEL_PIPE
		'
		Me.CMD_SEL_PIPE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SEL_PIPE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SEL_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_SEL_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SEL_PIPE.Location = New System.Drawing.Point(125, 20)
		Me.CMD_SEL_PIPE.Name = "CMD_SEL_PIPE"
		Me.CMD_SEL_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SEL_PIPE.Size = New System.Drawing.Size(13, 20)
		Me.CMD_SEL_PIPE.TabIndex = 1
		Me.CMD_SEL_PIPE.Text = "?"
		Me.TT.SetToolTip(Me.CMD_SEL_PIPE, "Click To Display A Selection Screen")
		Me.CMD_SEL_PIPE.UseVisualStyleBackColor = False
		'
		'DAT_LST_OD
		'
		Me.DAT_LST_OD.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_LST_OD.Cursor = System.Windows.Forms.Cursors.Default
		Me.DAT_LST_OD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_LST_OD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_LST_OD.Location = New System.Drawing.Point(140, 20)
		Me.DAT_LST_OD.Name = "DAT_LST_OD"
		Me.DAT_LST_OD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_LST_OD.Size = New System.Drawing.Size(174, 22)
		Me.DAT_LST_OD.TabIndex = 2
		Me.DAT_LST_OD.Text = "LST"
		Me.TT.SetToolTip(Me.DAT_LST_OD, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection Screen")
		'
		'UNIT_LST_PUS
		'
		Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_PUS.Location = New System.Drawing.Point(616, 20)
		Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
		Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_PUS.Size = New System.Drawing.Size(93, 22)
		Me.UNIT_LST_PUS.Sorted = True
		Me.UNIT_LST_PUS.TabIndex = 10
		Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_THICK
		'
		Me.DAT_THICK.AcceptsReturn = True
		Me.DAT_THICK.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_THICK.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_THICK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_THICK.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_THICK.Location = New System.Drawing.Point(140, 44)
		Me.DAT_THICK.MaxLength = 0
		Me.DAT_THICK.Multiline = True
		Me.DAT_THICK.Name = "DAT_THICK"
		Me.DAT_THICK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_THICK.Size = New System.Drawing.Size(174, 22)
		Me.DAT_THICK.TabIndex = 6
		Me.DAT_THICK.Text = " "
		Me.TT.SetToolTip(Me.DAT_THICK, "Type A Value")
		'
		'DAT_P
		'
		Me.DAT_P.AcceptsReturn = True
		Me.DAT_P.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_P.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_P.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_P.Location = New System.Drawing.Point(520, 20)
		Me.DAT_P.MaxLength = 0
		Me.DAT_P.Multiline = True
		Me.DAT_P.Name = "DAT_P"
		Me.DAT_P.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_P.Size = New System.Drawing.Size(93, 22)
		Me.DAT_P.TabIndex = 9
		Me.TT.SetToolTip(Me.DAT_P, "Type A Value")
		'
		'DAT_HOOP
		'
		Me.DAT_HOOP.AcceptsReturn = True
		Me.DAT_HOOP.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_HOOP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_HOOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_HOOP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_HOOP.Location = New System.Drawing.Point(520, 44)
		Me.DAT_HOOP.MaxLength = 0
		Me.DAT_HOOP.Multiline = True
		Me.DAT_HOOP.Name = "DAT_HOOP"
		Me.DAT_HOOP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_HOOP.Size = New System.Drawing.Size(93, 22)
		Me.DAT_HOOP.TabIndex = 12
		Me.TT.SetToolTip(Me.DAT_HOOP, "Type A Value")
		'
		'UNIT_LST_SUS
		'
		Me.UNIT_LST_SUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_SUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_SUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_SUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_SUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_SUS.Location = New System.Drawing.Point(616, 44)
		Me.UNIT_LST_SUS.Name = "UNIT_LST_SUS"
		Me.UNIT_LST_SUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_SUS.Size = New System.Drawing.Size(93, 22)
		Me.UNIT_LST_SUS.TabIndex = 13
		Me.TT.SetToolTip(Me.UNIT_LST_SUS, "Dimensional Units - Select A Unit From The List")
		'
		'UNIT_LST_DUS
		'
		Me.UNIT_LST_DUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_DUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_DUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_DUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_DUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_DUS.Location = New System.Drawing.Point(316, 20)
		Me.UNIT_LST_DUS.Name = "UNIT_LST_DUS"
		Me.UNIT_LST_DUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_DUS.Size = New System.Drawing.Size(93, 22)
		Me.UNIT_LST_DUS.TabIndex = 3
		Me.TT.SetToolTip(Me.UNIT_LST_DUS, "Dimensional Units - Select A Unit From The List")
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
		'CALC_LBL_HOOP
		'
		Me.CALC_LBL_HOOP.AutoSize = True
		Me.CALC_LBL_HOOP.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_HOOP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_HOOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_HOOP.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_HOOP.Location = New System.Drawing.Point(440, 48)
		Me.CALC_LBL_HOOP.Name = "CALC_LBL_HOOP"
		Me.CALC_LBL_HOOP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_HOOP.Size = New System.Drawing.Size(70, 14)
		Me.CALC_LBL_HOOP.TabIndex = 11
		Me.CALC_LBL_HOOP.Tag = "3"
		Me.CALC_LBL_HOOP.Text = "Hoop Stress:"
		Me.TT.SetToolTip(Me.CALC_LBL_HOOP, "Click To Indicate As Calculated Item")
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
		'CALC_LBL_P
		'
		Me.CALC_LBL_P.AutoSize = True
		Me.CALC_LBL_P.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_P.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_P.ForeColor = System.Drawing.Color.Red
		Me.CALC_LBL_P.Location = New System.Drawing.Point(440, 24)
		Me.CALC_LBL_P.Name = "CALC_LBL_P"
		Me.CALC_LBL_P.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_P.Size = New System.Drawing.Size(54, 14)
		Me.CALC_LBL_P.TabIndex = 8
		Me.CALC_LBL_P.Tag = "2"
		Me.CALC_LBL_P.Text = "Pressure:"
		Me.TT.SetToolTip(Me.CALC_LBL_P, "Click To Indicate As Calculated Item")
		'
		'CMD_NOTE
		'
		Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_NOTE.Location = New System.Drawing.Point(554, 320)
		Me.CMD_NOTE.Name = "CMD_NOTE"
		Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_NOTE.Size = New System.Drawing.Size(179, 25)
		Me.CMD_NOTE.TabIndex = 17
		Me.CMD_NOTE.Text = "No&tes"
		Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
		Me.CMD_NOTE.UseVisualStyleBackColor = False
		'
		'DAT_SMYS
		'
		Me.DAT_SMYS.AcceptsReturn = True
		Me.DAT_SMYS.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_SMYS.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_SMYS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_SMYS.Location = New System.Drawing.Point(220, 20)
		Me.DAT_SMYS.MaxLength = 0
		Me.DAT_SMYS.Multiline = True
		Me.DAT_SMYS.Name = "DAT_SMYS"
		Me.DAT_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_SMYS.Size = New System.Drawing.Size(93, 22)
		Me.DAT_SMYS.TabIndex = 2
		Me.DAT_SMYS.Text = " "
		Me.TT.SetToolTip(Me.DAT_SMYS, "Type A Value Or Click '?' To Display A Selection Screen")
		'
		'CMD_SMYS
		'
		Me.CMD_SMYS.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SMYS.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_SMYS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SMYS.Location = New System.Drawing.Point(205, 20)
		Me.CMD_SMYS.Name = "CMD_SMYS"
		Me.CMD_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SMYS.Size = New System.Drawing.Size(13, 20)
		Me.CMD_SMYS.TabIndex = 1
		Me.CMD_SMYS.Text = "?"
		Me.TT.SetToolTip(Me.CMD_SMYS, "Click To Display A Selection Screen")
		Me.CMD_SMYS.UseVisualStyleBackColor = False
		'
		'UNIT_LST_SMYSUS
		'
		Me.UNIT_LST_SMYSUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_SMYSUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_SMYSUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_SMYSUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_SMYSUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_SMYSUS.Location = New System.Drawing.Point(316, 20)
		Me.UNIT_LST_SMYSUS.Name = "UNIT_LST_SMYSUS"
		Me.UNIT_LST_SMYSUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_SMYSUS.Size = New System.Drawing.Size(93, 22)
		Me.UNIT_LST_SMYSUS.Sorted = True
		Me.UNIT_LST_SMYSUS.TabIndex = 3
		Me.TT.SetToolTip(Me.UNIT_LST_SMYSUS, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_PSMYS
		'
		Me.DAT_PSMYS.AcceptsReturn = True
		Me.DAT_PSMYS.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_PSMYS.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_PSMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_PSMYS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_PSMYS.Location = New System.Drawing.Point(616, 20)
		Me.DAT_PSMYS.MaxLength = 0
		Me.DAT_PSMYS.Multiline = True
		Me.DAT_PSMYS.Name = "DAT_PSMYS"
		Me.DAT_PSMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_PSMYS.Size = New System.Drawing.Size(93, 22)
		Me.DAT_PSMYS.TabIndex = 5
		Me.DAT_PSMYS.Text = " "
		Me.TT.SetToolTip(Me.DAT_PSMYS, "Type A Value")
		'
		'CALC_LBL_PSMYS
		'
		Me.CALC_LBL_PSMYS.AutoSize = True
		Me.CALC_LBL_PSMYS.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_PSMYS.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_PSMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_PSMYS.ForeColor = System.Drawing.Color.Blue
		Me.CALC_LBL_PSMYS.Location = New System.Drawing.Point(520, 24)
		Me.CALC_LBL_PSMYS.Name = "CALC_LBL_PSMYS"
		Me.CALC_LBL_PSMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_PSMYS.Size = New System.Drawing.Size(80, 14)
		Me.CALC_LBL_PSMYS.TabIndex = 4
		Me.CALC_LBL_PSMYS.Tag = "5"
		Me.CALC_LBL_PSMYS.Text = "Percent SMYS:"
		Me.TT.SetToolTip(Me.CALC_LBL_PSMYS, "Click To Indicate As Calculated Item")
		'
		'CALC_LBL_SMYS
		'
		Me.CALC_LBL_SMYS.AutoSize = True
		Me.CALC_LBL_SMYS.BackColor = System.Drawing.Color.Transparent
		Me.CALC_LBL_SMYS.Cursor = System.Windows.Forms.Cursors.Default
		Me.CALC_LBL_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CALC_LBL_SMYS.ForeColor = System.Drawing.Color.Blue
		Me.CALC_LBL_SMYS.Location = New System.Drawing.Point(16, 24)
		Me.CALC_LBL_SMYS.Name = "CALC_LBL_SMYS"
		Me.CALC_LBL_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CALC_LBL_SMYS.Size = New System.Drawing.Size(169, 14)
		Me.CALC_LBL_SMYS.TabIndex = 0
		Me.CALC_LBL_SMYS.Tag = "4"
		Me.CALC_LBL_SMYS.Text = "Specified Minimum Yield Strength:"
		Me.TT.SetToolTip(Me.CALC_LBL_SMYS, "Click To Indicate As Calculated Item")
		'
		'CMD_OPEN
		'
		Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_OPEN.Location = New System.Drawing.Point(154, 348)
		Me.CMD_OPEN.Name = "CMD_OPEN"
		Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_OPEN.Size = New System.Drawing.Size(142, 25)
		Me.CMD_OPEN.TabIndex = 19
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
		Me.CMD_CLOSE.Location = New System.Drawing.Point(592, 348)
		Me.CMD_CLOSE.Name = "CMD_CLOSE"
		Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLOSE.Size = New System.Drawing.Size(112, 25)
		Me.CMD_CLOSE.TabIndex = 22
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
		Me.CMD_SAVE.Location = New System.Drawing.Point(300, 348)
		Me.CMD_SAVE.Name = "CMD_SAVE"
		Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SAVE.Size = New System.Drawing.Size(142, 25)
		Me.CMD_SAVE.TabIndex = 20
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
		Me.CMD_PRINT.Location = New System.Drawing.Point(446, 348)
		Me.CMD_PRINT.Name = "CMD_PRINT"
		Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_PRINT.Size = New System.Drawing.Size(142, 25)
		Me.CMD_PRINT.TabIndex = 21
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
		Me.CMD_CALC.Location = New System.Drawing.Point(8, 320)
		Me.CMD_CALC.Name = "CMD_CALC"
		Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CALC.Size = New System.Drawing.Size(178, 25)
		Me.CMD_CALC.TabIndex = 14
		Me.CMD_CALC.Text = "Ca&lculate"
		Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
		Me.CMD_CALC.UseVisualStyleBackColor = False
		'
		'OPT_UNRES
		'
		Me.OPT_UNRES.BackColor = System.Drawing.SystemColors.Control
		Me.OPT_UNRES.Cursor = System.Windows.Forms.Cursors.Default
		Me.OPT_UNRES.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OPT_UNRES.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OPT_UNRES.Location = New System.Drawing.Point(464, 47)
		Me.OPT_UNRES.Name = "OPT_UNRES"
		Me.OPT_UNRES.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OPT_UNRES.Size = New System.Drawing.Size(133, 17)
		Me.OPT_UNRES.TabIndex = 7
		Me.OPT_UNRES.TabStop = True
		Me.OPT_UNRES.Text = "Apply This Value"
		Me.TT.SetToolTip(Me.OPT_UNRES, "Select The Desired Option")
		Me.OPT_UNRES.UseVisualStyleBackColor = False
		Me.OPT_UNRES.Visible = False
		'
		'OPT_RES
		'
		Me.OPT_RES.BackColor = System.Drawing.SystemColors.Control
		Me.OPT_RES.Checked = True
		Me.OPT_RES.Cursor = System.Windows.Forms.Cursors.Default
		Me.OPT_RES.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OPT_RES.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OPT_RES.Location = New System.Drawing.Point(464, 24)
		Me.OPT_RES.Name = "OPT_RES"
		Me.OPT_RES.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OPT_RES.Size = New System.Drawing.Size(133, 17)
		Me.OPT_RES.TabIndex = 3
		Me.OPT_RES.TabStop = True
		Me.OPT_RES.Text = "Apply This Value"
		Me.TT.SetToolTip(Me.OPT_RES, "Select The Desired Option")
		Me.OPT_RES.UseVisualStyleBackColor = False
		Me.OPT_RES.Visible = False
		'
		'CMD_CON_MEN
		'
		Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
		Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CON_MEN.Location = New System.Drawing.Point(708, 348)
		Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
		Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
		Me.CMD_CON_MEN.TabIndex = 23
		Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
		Me.CMD_CON_MEN.UseVisualStyleBackColor = False
		'
		'FRM_4
		'
		Me.FRM_4.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_4.Controls.Add(Me.OPT_UNRES)
		Me.FRM_4.Controls.Add(Me.OPT_RES)
		Me.FRM_4.Controls.Add(Me.DAT_UNRES)
		Me.FRM_4.Controls.Add(Me.DAT_RAD)
		Me.FRM_4.Controls.Add(Me.DAT_RES)
		Me.FRM_4.Controls.Add(Me.LBL_UNRES)
		Me.FRM_4.Controls.Add(Me.UNITS_UNRES)
		Me.FRM_4.Controls.Add(Me.LBL_RAD)
		Me.FRM_4.Controls.Add(Me.UNITS_RAD)
		Me.FRM_4.Controls.Add(Me.UNITS_RES)
		Me.FRM_4.Controls.Add(Me.LBL_RES)
		Me.FRM_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_4.Location = New System.Drawing.Point(8, 208)
		Me.FRM_4.Name = "FRM_4"
		Me.FRM_4.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_4.Size = New System.Drawing.Size(725, 105)
		Me.FRM_4.TabIndex = 3
		Me.FRM_4.TabStop = False
		Me.FRM_4.Tag = "3"
		Me.FRM_4.Text = "Calculated Values..."
		'
		'LBL_UNRES
		'
		Me.LBL_UNRES.AutoSize = True
		Me.LBL_UNRES.BackColor = System.Drawing.Color.Transparent
		Me.LBL_UNRES.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_UNRES.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_UNRES.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_UNRES.Location = New System.Drawing.Point(16, 48)
		Me.LBL_UNRES.Name = "LBL_UNRES"
		Me.LBL_UNRES.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_UNRES.Size = New System.Drawing.Size(244, 14)
		Me.LBL_UNRES.TabIndex = 4
		Me.LBL_UNRES.Text = "Longitudinal Pressure Stress - Unrestrained Pipe:"
		'
		'UNITS_UNRES
		'
		Me.UNITS_UNRES.AutoSize = True
		Me.UNITS_UNRES.BackColor = System.Drawing.Color.Transparent
		Me.UNITS_UNRES.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNITS_UNRES.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNITS_UNRES.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITS_UNRES.Location = New System.Drawing.Point(400, 48)
		Me.UNITS_UNRES.Name = "UNITS_UNRES"
		Me.UNITS_UNRES.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNITS_UNRES.Size = New System.Drawing.Size(31, 14)
		Me.UNITS_UNRES.TabIndex = 6
		Me.UNITS_UNRES.Text = "Units"
		'
		'LBL_RAD
		'
		Me.LBL_RAD.AutoSize = True
		Me.LBL_RAD.BackColor = System.Drawing.Color.Transparent
		Me.LBL_RAD.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_RAD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_RAD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_RAD.Location = New System.Drawing.Point(16, 72)
		Me.LBL_RAD.Name = "LBL_RAD"
		Me.LBL_RAD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_RAD.Size = New System.Drawing.Size(206, 14)
		Me.LBL_RAD.TabIndex = 8
		Me.LBL_RAD.Text = "Radial Pressure Stress - Restrained Pipe:"
		'
		'UNITS_RAD
		'
		Me.UNITS_RAD.AutoSize = True
		Me.UNITS_RAD.BackColor = System.Drawing.Color.Transparent
		Me.UNITS_RAD.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNITS_RAD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNITS_RAD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITS_RAD.Location = New System.Drawing.Point(400, 72)
		Me.UNITS_RAD.Name = "UNITS_RAD"
		Me.UNITS_RAD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNITS_RAD.Size = New System.Drawing.Size(31, 14)
		Me.UNITS_RAD.TabIndex = 10
		Me.UNITS_RAD.Text = "Units"
		'
		'UNITS_RES
		'
		Me.UNITS_RES.AutoSize = True
		Me.UNITS_RES.BackColor = System.Drawing.Color.Transparent
		Me.UNITS_RES.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNITS_RES.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNITS_RES.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITS_RES.Location = New System.Drawing.Point(400, 24)
		Me.UNITS_RES.Name = "UNITS_RES"
		Me.UNITS_RES.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNITS_RES.Size = New System.Drawing.Size(31, 14)
		Me.UNITS_RES.TabIndex = 2
		Me.UNITS_RES.Text = "Units"
		'
		'LBL_RES
		'
		Me.LBL_RES.AutoSize = True
		Me.LBL_RES.BackColor = System.Drawing.Color.Transparent
		Me.LBL_RES.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_RES.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_RES.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_RES.Location = New System.Drawing.Point(16, 24)
		Me.LBL_RES.Name = "LBL_RES"
		Me.LBL_RES.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_RES.Size = New System.Drawing.Size(234, 14)
		Me.LBL_RES.TabIndex = 0
		Me.LBL_RES.Text = "Longitudinal Pressure Stress - Restrained Pipe:"
		'
		'FRM_1
		'
		Me.FRM_1.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_1.Controls.Add(Me.LST_METHOD)
		Me.FRM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_1.Location = New System.Drawing.Point(8, 4)
		Me.FRM_1.Name = "FRM_1"
		Me.FRM_1.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_1.Size = New System.Drawing.Size(725, 57)
		Me.FRM_1.TabIndex = 0
		Me.FRM_1.TabStop = False
		Me.FRM_1.Tag = "1"
		Me.FRM_1.Text = "Calculation Method..."
		'
		'FRM_2
		'
		Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_2.Controls.Add(Me.CMD_PIPE_INFO)
		Me.FRM_2.Controls.Add(Me.CMD_SEL_PIPE)
		Me.FRM_2.Controls.Add(Me.DAT_LST_OD)
		Me.FRM_2.Controls.Add(Me.UNIT_LST_PUS)
		Me.FRM_2.Controls.Add(Me.DAT_THICK)
		Me.FRM_2.Controls.Add(Me.DAT_P)
		Me.FRM_2.Controls.Add(Me.DAT_HOOP)
		Me.FRM_2.Controls.Add(Me.UNIT_LST_SUS)
		Me.FRM_2.Controls.Add(Me.UNIT_LST_DUS)
		Me.FRM_2.Controls.Add(Me.UNITS_THICK)
		Me.FRM_2.Controls.Add(Me.CALC_LBL_THICK)
		Me.FRM_2.Controls.Add(Me.CALC_LBL_HOOP)
		Me.FRM_2.Controls.Add(Me.CALC_LBL_OD)
		Me.FRM_2.Controls.Add(Me.CALC_LBL_P)
		Me.FRM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_2.Location = New System.Drawing.Point(8, 64)
		Me.FRM_2.Name = "FRM_2"
		Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_2.Size = New System.Drawing.Size(725, 81)
		Me.FRM_2.TabIndex = 1
		Me.FRM_2.TabStop = False
		Me.FRM_2.Tag = "2"
		Me.FRM_2.Text = "Pipe Data..."
		'
		'UNITS_THICK
		'
		Me.UNITS_THICK.AutoSize = True
		Me.UNITS_THICK.BackColor = System.Drawing.Color.Transparent
		Me.UNITS_THICK.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNITS_THICK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNITS_THICK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITS_THICK.Location = New System.Drawing.Point(320, 48)
		Me.UNITS_THICK.Name = "UNITS_THICK"
		Me.UNITS_THICK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNITS_THICK.Size = New System.Drawing.Size(31, 14)
		Me.UNITS_THICK.TabIndex = 7
		Me.UNITS_THICK.Text = "Units"
		'
		'FRM_3
		'
		Me.FRM_3.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_3.Controls.Add(Me.DAT_SMYS)
		Me.FRM_3.Controls.Add(Me.CMD_SMYS)
		Me.FRM_3.Controls.Add(Me.UNIT_LST_SMYSUS)
		Me.FRM_3.Controls.Add(Me.DAT_PSMYS)
		Me.FRM_3.Controls.Add(Me.CALC_LBL_PSMYS)
		Me.FRM_3.Controls.Add(Me.CALC_LBL_SMYS)
		Me.FRM_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_3.Location = New System.Drawing.Point(8, 148)
		Me.FRM_3.Name = "FRM_3"
		Me.FRM_3.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_3.Size = New System.Drawing.Size(725, 57)
		Me.FRM_3.TabIndex = 2
		Me.FRM_3.TabStop = False
		Me.FRM_3.Tag = "0"
		Me.FRM_3.Text = "Pipe Strength..."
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
		'CalcHoopStress
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(741, 392)
		Me.Controls.Add(Me.CMD_CON_MEN)
		Me.Controls.Add(Me.FRM_4)
		Me.Controls.Add(Me.CMD_HELP)
		Me.Controls.Add(Me.FRM_1)
		Me.Controls.Add(Me.CMD_CLEAR)
		Me.Controls.Add(Me.CMD_CANCEL)
		Me.Controls.Add(Me.FRM_2)
		Me.Controls.Add(Me.CMD_NOTE)
		Me.Controls.Add(Me.FRM_3)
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
		Me.Name = "CalcHoopStress"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Text = "Hoop Stress..."
		Me.FRM_4.ResumeLayout(False)
		Me.FRM_4.PerformLayout()
		Me.FRM_1.ResumeLayout(False)
		Me.FRM_2.ResumeLayout(False)
		Me.FRM_2.PerformLayout()
		Me.FRM_3.ResumeLayout(False)
		Me.FRM_3.PerformLayout()
		Me.CON_MEN.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
End Class
