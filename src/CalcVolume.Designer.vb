<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcVolume
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		MdiParent = My.Forms.LantaNia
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
	Public WithEvents CMD_BASE As System.Windows.Forms.Button
	Public WithEvents UNIT_LST_VOLUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_VFULL As System.Windows.Forms.TextBox
	Public WithEvents DAT_VEMPTY As System.Windows.Forms.TextBox
	Public WithEvents LBL_VEL As System.Windows.Forms.Label
	Public WithEvents LBL_FLOW As System.Windows.Forms.Label
	Public WithEvents FRM_CALC As System.Windows.Forms.GroupBox
	Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents LST_SHAPE As System.Windows.Forms.ComboBox
	Public WithEvents FRM_SHAPE As System.Windows.Forms.GroupBox
	Public WithEvents DAT_ZB As System.Windows.Forms.TextBox
	Public WithEvents DAT_ZF As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_LUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_P As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_T As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_TUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_Z As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_ZUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_DEPTH As System.Windows.Forms.TextBox
	Public WithEvents CMD_SEL_PIPE As System.Windows.Forms.Button
	Public WithEvents CMD_INFO As System.Windows.Forms.Button
	Public WithEvents DAT_LENGTH As System.Windows.Forms.TextBox
	Public WithEvents DAT_LST_WIDTH As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_DUS As System.Windows.Forms.ComboBox
	Public WithEvents LBL_ZB As System.Windows.Forms.Label
	Public WithEvents LBL_ZF As System.Windows.Forms.Label
	Public WithEvents LBL_P As System.Windows.Forms.Label
	Public WithEvents LBL_T As System.Windows.Forms.Label
	Public WithEvents LBL_Z As System.Windows.Forms.Label
	Public WithEvents LBL_DEPTH As System.Windows.Forms.Label
	Public WithEvents LBL_LENGTH As System.Windows.Forms.Label
	Public WithEvents LBL_WIDTH As System.Windows.Forms.Label
	Public WithEvents UNITS_L As System.Windows.Forms.Label
	Public WithEvents FRM_DATA As System.Windows.Forms.GroupBox
	Public WithEvents CMD_NOTE As System.Windows.Forms.Button
	Public WithEvents CMD_OPEN As System.Windows.Forms.Button
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
	Public WithEvents CMD_SAVE As System.Windows.Forms.Button
	Public WithEvents CMD_PRINT As System.Windows.Forms.Button
	Public WithEvents CMD_CALC As System.Windows.Forms.Button
	Public WithEvents LN As Microsoft.VisualBasic.PowerPacks.LineShape
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(CalcVolume))
Me.TT = New System.Windows.Forms.ToolTip(Me.components)
Me.CMD_HELP = New System.Windows.Forms.Button()
Me.CMD_BASE = New System.Windows.Forms.Button()
Me.UNIT_LST_VOLUS = New System.Windows.Forms.ComboBox()
Me.DAT_VFULL = New System.Windows.Forms.TextBox()
Me.DAT_VEMPTY = New System.Windows.Forms.TextBox()
Me.CMD_CLEAR = New System.Windows.Forms.Button()
Me.CMD_CANCEL = New System.Windows.Forms.Button()
Me.LST_SHAPE = New System.Windows.Forms.ComboBox()
Me.DAT_ZB = New System.Windows.Forms.TextBox()
Me.DAT_ZF = New System.Windows.Forms.TextBox()
Me.UNIT_LST_LUS = New System.Windows.Forms.ComboBox()
Me.DAT_P = New System.Windows.Forms.TextBox()
Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
Me.DAT_T = New System.Windows.Forms.TextBox()
Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox()
Me.DAT_Z = New System.Windows.Forms.TextBox()
Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
Me.DAT_DEPTH = New System.Windows.Forms.TextBox()
Me.CMD_SEL_PIPE = New System.Windows.Forms.Button()
Me.CMD_INFO = New System.Windows.Forms.Button()
Me.DAT_LENGTH = New System.Windows.Forms.TextBox()
Me.DAT_LST_WIDTH = New System.Windows.Forms.ComboBox()
Me.UNIT_LST_DUS = New System.Windows.Forms.ComboBox()
Me.CMD_NOTE = New System.Windows.Forms.Button()
Me.CMD_OPEN = New System.Windows.Forms.Button()
Me.CMD_CLOSE = New System.Windows.Forms.Button()
Me.CMD_SAVE = New System.Windows.Forms.Button()
Me.CMD_PRINT = New System.Windows.Forms.Button()
Me.CMD_CALC = New System.Windows.Forms.Button()
Me.CMD_CON_MEN = New System.Windows.Forms.Button()
Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
Me.LN_2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
Me.LN_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
Me.FRM_CALC = New System.Windows.Forms.GroupBox()
Me.LBL_VEL = New System.Windows.Forms.Label()
Me.LBL_FLOW = New System.Windows.Forms.Label()
Me.FRM_SHAPE = New System.Windows.Forms.GroupBox()
Me.FRM_DATA = New System.Windows.Forms.GroupBox()
Me.LBL_ZB = New System.Windows.Forms.Label()
Me.LBL_ZF = New System.Windows.Forms.Label()
Me.LBL_P = New System.Windows.Forms.Label()
Me.LBL_T = New System.Windows.Forms.Label()
Me.LBL_Z = New System.Windows.Forms.Label()
Me.LBL_DEPTH = New System.Windows.Forms.Label()
Me.LBL_LENGTH = New System.Windows.Forms.Label()
Me.LBL_WIDTH = New System.Windows.Forms.Label()
Me.UNITS_L = New System.Windows.Forms.Label()
Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
Me.FRM_CALC.SuspendLayout()
Me.FRM_SHAPE.SuspendLayout()
Me.FRM_DATA.SuspendLayout()
Me.CON_MEN.SuspendLayout()
Me.SuspendLayout()
'
'CMD_HELP
'
Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
Me.CMD_HELP.Location = New System.Drawing.Point(461, 280)
Me.CMD_HELP.Name = "CMD_HELP"
Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.CMD_HELP.Size = New System.Drawing.Size(147, 25)
Me.CMD_HELP.TabIndex = 20
Me.CMD_HELP.Text = "&Help"
Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
Me.CMD_HELP.UseVisualStyleBackColor = False
'
'CMD_BASE
'
Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
Me.CMD_BASE.Location = New System.Drawing.Point(159, 280)
Me.CMD_BASE.Name = "CMD_BASE"
Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.CMD_BASE.Size = New System.Drawing.Size(147, 25)
Me.CMD_BASE.TabIndex = 18
Me.CMD_BASE.Text = "&Base Conditions"
Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
Me.CMD_BASE.UseVisualStyleBackColor = False
'
'UNIT_LST_VOLUS
'
Me.UNIT_LST_VOLUS.BackColor = System.Drawing.SystemColors.Window
Me.UNIT_LST_VOLUS.Cursor = System.Windows.Forms.Cursors.Default
Me.UNIT_LST_VOLUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.UNIT_LST_VOLUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.UNIT_LST_VOLUS.ForeColor = System.Drawing.SystemColors.WindowText
Me.UNIT_LST_VOLUS.Location = New System.Drawing.Point(252, 20)
Me.UNIT_LST_VOLUS.Name = "UNIT_LST_VOLUS"
Me.UNIT_LST_VOLUS.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.UNIT_LST_VOLUS.Size = New System.Drawing.Size(93, 22)
Me.UNIT_LST_VOLUS.Sorted = True
Me.UNIT_LST_VOLUS.TabIndex = 2
Me.TT.SetToolTip(Me.UNIT_LST_VOLUS, "Dimensional Units - Select A Unit From The List")
'
'DAT_VFULL
'
Me.DAT_VFULL.AcceptsReturn = True
Me.DAT_VFULL.BackColor = System.Drawing.Color.Yellow
Me.DAT_VFULL.Cursor = System.Windows.Forms.Cursors.IBeam
Me.DAT_VFULL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.DAT_VFULL.ForeColor = System.Drawing.SystemColors.WindowText
Me.DAT_VFULL.Location = New System.Drawing.Point(560, 20)
Me.DAT_VFULL.MaxLength = 0
Me.DAT_VFULL.Multiline = True
Me.DAT_VFULL.Name = "DAT_VFULL"
Me.DAT_VFULL.ReadOnly = True
Me.DAT_VFULL.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.DAT_VFULL.Size = New System.Drawing.Size(177, 22)
Me.DAT_VFULL.TabIndex = 4
Me.DAT_VFULL.TabStop = False
Me.TT.SetToolTip(Me.DAT_VFULL, "Calculated Value")
'
'DAT_VEMPTY
'
Me.DAT_VEMPTY.AcceptsReturn = True
Me.DAT_VEMPTY.BackColor = System.Drawing.Color.Yellow
Me.DAT_VEMPTY.Cursor = System.Windows.Forms.Cursors.IBeam
Me.DAT_VEMPTY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.DAT_VEMPTY.ForeColor = System.Drawing.SystemColors.WindowText
Me.DAT_VEMPTY.Location = New System.Drawing.Point(168, 20)
Me.DAT_VEMPTY.MaxLength = 0
Me.DAT_VEMPTY.Multiline = True
Me.DAT_VEMPTY.Name = "DAT_VEMPTY"
Me.DAT_VEMPTY.ReadOnly = True
Me.DAT_VEMPTY.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.DAT_VEMPTY.Size = New System.Drawing.Size(81, 22)
Me.DAT_VEMPTY.TabIndex = 1
Me.DAT_VEMPTY.TabStop = False
Me.TT.SetToolTip(Me.DAT_VEMPTY, "Calculated Value")
'
'CMD_CLEAR
'
Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
Me.CMD_CLEAR.Location = New System.Drawing.Point(310, 280)
Me.CMD_CLEAR.Name = "CMD_CLEAR"
Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.CMD_CLEAR.Size = New System.Drawing.Size(147, 25)
Me.CMD_CLEAR.TabIndex = 19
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
Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 308)
Me.CMD_CANCEL.Name = "CMD_CANCEL"
Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.CMD_CANCEL.Size = New System.Drawing.Size(147, 25)
Me.CMD_CANCEL.TabIndex = 22
Me.CMD_CANCEL.Text = "Ca&ncel"
Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
Me.CMD_CANCEL.UseVisualStyleBackColor = False
'
'LST_SHAPE
'
Me.LST_SHAPE.BackColor = System.Drawing.SystemColors.Window
Me.LST_SHAPE.Cursor = System.Windows.Forms.Cursors.Default
Me.LST_SHAPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.LST_SHAPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LST_SHAPE.ForeColor = System.Drawing.SystemColors.WindowText
Me.LST_SHAPE.Location = New System.Drawing.Point(16, 20)
Me.LST_SHAPE.Name = "LST_SHAPE"
Me.LST_SHAPE.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.LST_SHAPE.Size = New System.Drawing.Size(721, 22)
Me.LST_SHAPE.TabIndex = 0
Me.TT.SetToolTip(Me.LST_SHAPE, "Select An Item From The List")
'
'DAT_ZB
'
Me.DAT_ZB.AcceptsReturn = True
Me.DAT_ZB.BackColor = System.Drawing.SystemColors.Window
Me.DAT_ZB.Cursor = System.Windows.Forms.Cursors.IBeam
Me.DAT_ZB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.DAT_ZB.ForeColor = System.Drawing.SystemColors.WindowText
Me.DAT_ZB.Location = New System.Drawing.Point(644, 44)
Me.DAT_ZB.MaxLength = 0
Me.DAT_ZB.Multiline = True
Me.DAT_ZB.Name = "DAT_ZB"
Me.DAT_ZB.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.DAT_ZB.Size = New System.Drawing.Size(93, 22)
Me.DAT_ZB.TabIndex = 16
Me.TT.SetToolTip(Me.DAT_ZB, "Type A Value")
Me.DAT_ZB.Visible = False
'
'DAT_ZF
'
Me.DAT_ZF.AcceptsReturn = True
Me.DAT_ZF.BackColor = System.Drawing.SystemColors.Window
Me.DAT_ZF.Cursor = System.Windows.Forms.Cursors.IBeam
Me.DAT_ZF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.DAT_ZF.ForeColor = System.Drawing.SystemColors.WindowText
Me.DAT_ZF.Location = New System.Drawing.Point(644, 68)
Me.DAT_ZF.MaxLength = 0
Me.DAT_ZF.Multiline = True
Me.DAT_ZF.Name = "DAT_ZF"
Me.DAT_ZF.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.DAT_ZF.Size = New System.Drawing.Size(93, 22)
Me.DAT_ZF.TabIndex = 18
Me.TT.SetToolTip(Me.DAT_ZF, "Type A Value")
Me.DAT_ZF.Visible = False
'
'UNIT_LST_LUS
'
Me.UNIT_LST_LUS.BackColor = System.Drawing.SystemColors.Window
Me.UNIT_LST_LUS.Cursor = System.Windows.Forms.Cursors.Default
Me.UNIT_LST_LUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.UNIT_LST_LUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.UNIT_LST_LUS.ForeColor = System.Drawing.SystemColors.WindowText
Me.UNIT_LST_LUS.Location = New System.Drawing.Point(316, 44)
Me.UNIT_LST_LUS.Name = "UNIT_LST_LUS"
Me.UNIT_LST_LUS.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.UNIT_LST_LUS.Size = New System.Drawing.Size(93, 22)
Me.UNIT_LST_LUS.TabIndex = 8
Me.TT.SetToolTip(Me.UNIT_LST_LUS, "Dimensional Units - Select A Unit From The List")
'
'DAT_P
'
Me.DAT_P.AcceptsReturn = True
Me.DAT_P.BackColor = System.Drawing.SystemColors.Window
Me.DAT_P.Cursor = System.Windows.Forms.Cursors.IBeam
Me.DAT_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.DAT_P.ForeColor = System.Drawing.SystemColors.WindowText
Me.DAT_P.Location = New System.Drawing.Point(140, 112)
Me.DAT_P.MaxLength = 0
Me.DAT_P.Multiline = True
Me.DAT_P.Name = "DAT_P"
Me.DAT_P.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.DAT_P.Size = New System.Drawing.Size(81, 22)
Me.DAT_P.TabIndex = 20
Me.DAT_P.Text = " "
Me.TT.SetToolTip(Me.DAT_P, "Type A Value")
'
'UNIT_LST_PUS
'
Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
Me.UNIT_LST_PUS.Location = New System.Drawing.Point(224, 112)
Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.UNIT_LST_PUS.Size = New System.Drawing.Size(93, 22)
Me.UNIT_LST_PUS.Sorted = True
Me.UNIT_LST_PUS.TabIndex = 21
Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
'
'DAT_T
'
Me.DAT_T.AcceptsReturn = True
Me.DAT_T.BackColor = System.Drawing.SystemColors.Window
Me.DAT_T.Cursor = System.Windows.Forms.Cursors.IBeam
Me.DAT_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.DAT_T.ForeColor = System.Drawing.SystemColors.WindowText
Me.DAT_T.Location = New System.Drawing.Point(560, 112)
Me.DAT_T.MaxLength = 0
Me.DAT_T.Multiline = True
Me.DAT_T.Name = "DAT_T"
Me.DAT_T.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.DAT_T.Size = New System.Drawing.Size(81, 22)
Me.DAT_T.TabIndex = 23
Me.DAT_T.Text = " "
Me.TT.SetToolTip(Me.DAT_T, "Type A Value")
'
'UNIT_LST_TUS
'
Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
Me.UNIT_LST_TUS.Location = New System.Drawing.Point(644, 112)
Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.UNIT_LST_TUS.Size = New System.Drawing.Size(93, 22)
Me.UNIT_LST_TUS.Sorted = True
Me.UNIT_LST_TUS.TabIndex = 24
Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
'
'DAT_Z
'
Me.DAT_Z.AcceptsReturn = True
Me.DAT_Z.BackColor = System.Drawing.SystemColors.Window
Me.DAT_Z.Cursor = System.Windows.Forms.Cursors.IBeam
Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
Me.DAT_Z.Location = New System.Drawing.Point(560, 20)
Me.DAT_Z.MaxLength = 0
Me.DAT_Z.Multiline = True
Me.DAT_Z.Name = "DAT_Z"
Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.DAT_Z.Size = New System.Drawing.Size(81, 22)
Me.DAT_Z.TabIndex = 13
Me.DAT_Z.Text = " "
Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
'
'UNIT_LST_ZUS
'
Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(644, 20)
Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(93, 22)
Me.UNIT_LST_ZUS.Sorted = True
Me.UNIT_LST_ZUS.TabIndex = 14
Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
'
'DAT_DEPTH
'
Me.DAT_DEPTH.AcceptsReturn = True
Me.DAT_DEPTH.BackColor = System.Drawing.SystemColors.Window
Me.DAT_DEPTH.Cursor = System.Windows.Forms.Cursors.IBeam
Me.DAT_DEPTH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.DAT_DEPTH.ForeColor = System.Drawing.SystemColors.WindowText
Me.DAT_DEPTH.Location = New System.Drawing.Point(140, 68)
Me.DAT_DEPTH.MaxLength = 0
Me.DAT_DEPTH.Multiline = True
Me.DAT_DEPTH.Name = "DAT_DEPTH"
Me.DAT_DEPTH.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.DAT_DEPTH.Size = New System.Drawing.Size(174, 22)
Me.DAT_DEPTH.TabIndex = 10
Me.TT.SetToolTip(Me.DAT_DEPTH, "Type A Value")
'
'CMD_SEL_PIPE
'
Me.CMD_SEL_PIPE.BackColor = System.Drawing.SystemColors.Control
Me.CMD_SEL_PIPE.Cursor = System.Windows.Forms.Cursors.Default
Me.CMD_SEL_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.CMD_SEL_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
Me.CMD_SEL_PIPE.Location = New System.Drawing.Point(124, 20)
Me.CMD_SEL_PIPE.Name = "CMD_SEL_PIPE"
Me.CMD_SEL_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.CMD_SEL_PIPE.Size = New System.Drawing.Size(13, 20)
Me.CMD_SEL_PIPE.TabIndex = 2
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
Me.CMD_INFO.Location = New System.Drawing.Point(411, 20)
Me.CMD_INFO.Name = "CMD_INFO"
Me.CMD_INFO.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.CMD_INFO.Size = New System.Drawing.Size(13, 20)
Me.CMD_INFO.TabIndex = 5
Me.CMD_INFO.Text = "i"
Me.TT.SetToolTip(Me.CMD_INFO, "Click To Display The Device Data")
Me.CMD_INFO.UseVisualStyleBackColor = False
'
'DAT_LENGTH
'
Me.DAT_LENGTH.AcceptsReturn = True
Me.DAT_LENGTH.BackColor = System.Drawing.SystemColors.Window
Me.DAT_LENGTH.Cursor = System.Windows.Forms.Cursors.IBeam
Me.DAT_LENGTH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.DAT_LENGTH.ForeColor = System.Drawing.SystemColors.WindowText
Me.DAT_LENGTH.Location = New System.Drawing.Point(140, 44)
Me.DAT_LENGTH.MaxLength = 0
Me.DAT_LENGTH.Multiline = True
Me.DAT_LENGTH.Name = "DAT_LENGTH"
Me.DAT_LENGTH.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.DAT_LENGTH.Size = New System.Drawing.Size(174, 22)
Me.DAT_LENGTH.TabIndex = 7
Me.TT.SetToolTip(Me.DAT_LENGTH, "Type A Value")
'
'DAT_LST_WIDTH
'
Me.DAT_LST_WIDTH.BackColor = System.Drawing.SystemColors.Window
Me.DAT_LST_WIDTH.Cursor = System.Windows.Forms.Cursors.Default
Me.DAT_LST_WIDTH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.DAT_LST_WIDTH.ForeColor = System.Drawing.SystemColors.WindowText
Me.DAT_LST_WIDTH.Location = New System.Drawing.Point(140, 20)
Me.DAT_LST_WIDTH.Name = "DAT_LST_WIDTH"
Me.DAT_LST_WIDTH.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.DAT_LST_WIDTH.Size = New System.Drawing.Size(174, 22)
Me.DAT_LST_WIDTH.TabIndex = 3
Me.TT.SetToolTip(Me.DAT_LST_WIDTH, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection S" &
        "creen")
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
Me.UNIT_LST_DUS.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.UNIT_LST_DUS.Size = New System.Drawing.Size(93, 22)
Me.UNIT_LST_DUS.TabIndex = 4
Me.TT.SetToolTip(Me.UNIT_LST_DUS, "Dimensional Units - Select A Unit From The List")
'
'CMD_NOTE
'
Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
Me.CMD_NOTE.Location = New System.Drawing.Point(612, 280)
Me.CMD_NOTE.Name = "CMD_NOTE"
Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.CMD_NOTE.Size = New System.Drawing.Size(149, 25)
Me.CMD_NOTE.TabIndex = 21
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
Me.CMD_OPEN.Location = New System.Drawing.Point(159, 308)
Me.CMD_OPEN.Name = "CMD_OPEN"
Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.CMD_OPEN.Size = New System.Drawing.Size(147, 25)
Me.CMD_OPEN.TabIndex = 23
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
Me.CMD_CLOSE.Location = New System.Drawing.Point(612, 308)
Me.CMD_CLOSE.Name = "CMD_CLOSE"
Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.CMD_CLOSE.Size = New System.Drawing.Size(120, 25)
Me.CMD_CLOSE.TabIndex = 26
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
Me.CMD_SAVE.Location = New System.Drawing.Point(310, 308)
Me.CMD_SAVE.Name = "CMD_SAVE"
Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.CMD_SAVE.Size = New System.Drawing.Size(147, 25)
Me.CMD_SAVE.TabIndex = 24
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
Me.CMD_PRINT.Location = New System.Drawing.Point(461, 308)
Me.CMD_PRINT.Name = "CMD_PRINT"
Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.CMD_PRINT.Size = New System.Drawing.Size(147, 25)
Me.CMD_PRINT.TabIndex = 25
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
Me.CMD_CALC.Location = New System.Drawing.Point(8, 280)
Me.CMD_CALC.Name = "CMD_CALC"
Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.CMD_CALC.Size = New System.Drawing.Size(147, 25)
Me.CMD_CALC.TabIndex = 17
Me.CMD_CALC.Text = "Ca&lculate"
Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
Me.CMD_CALC.UseVisualStyleBackColor = False
'
'CMD_CON_MEN
'
Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
Me.CMD_CON_MEN.Location = New System.Drawing.Point(736, 308)
Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
Me.CMD_CON_MEN.TabIndex = 27
Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
Me.CMD_CON_MEN.UseVisualStyleBackColor = False
'
'ShapeContainer1
'
Me.ShapeContainer1.Location = New System.Drawing.Point(0, 13)
Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
Me.ShapeContainer1.Name = "ShapeContainer1"
Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LN_2, Me.LN_1})
Me.ShapeContainer1.Size = New System.Drawing.Size(753, 136)
Me.ShapeContainer1.TabIndex = 0
Me.ShapeContainer1.TabStop = False
'
'LN_2
'
Me.LN_2.BorderColor = System.Drawing.SystemColors.WindowText
Me.LN_2.Enabled = False
Me.LN_2.Name = "LN_2"
Me.LN_2.X1 = 440
Me.LN_2.X2 = 440
Me.LN_2.Y1 = 5
Me.LN_2.Y2 = 77
'
'LN_1
'
Me.LN_1.BorderColor = System.Drawing.SystemColors.WindowText
Me.LN_1.Enabled = False
Me.LN_1.Name = "LN_1"
Me.LN_1.X1 = 12
Me.LN_1.X2 = 740
Me.LN_1.Y1 = 87
Me.LN_1.Y2 = 87
'
'FRM_CALC
'
Me.FRM_CALC.BackColor = System.Drawing.SystemColors.Control
Me.FRM_CALC.Controls.Add(Me.UNIT_LST_VOLUS)
Me.FRM_CALC.Controls.Add(Me.DAT_VFULL)
Me.FRM_CALC.Controls.Add(Me.DAT_VEMPTY)
Me.FRM_CALC.Controls.Add(Me.LBL_VEL)
Me.FRM_CALC.Controls.Add(Me.LBL_FLOW)
Me.FRM_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.FRM_CALC.ForeColor = System.Drawing.SystemColors.ControlText
Me.FRM_CALC.Location = New System.Drawing.Point(8, 216)
Me.FRM_CALC.Name = "FRM_CALC"
Me.FRM_CALC.Padding = New System.Windows.Forms.Padding(0)
Me.FRM_CALC.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.FRM_CALC.Size = New System.Drawing.Size(753, 57)
Me.FRM_CALC.TabIndex = 2
Me.FRM_CALC.TabStop = False
Me.FRM_CALC.Text = "Calculated Values..."
'
'LBL_VEL
'
Me.LBL_VEL.AutoSize = True
Me.LBL_VEL.BackColor = System.Drawing.Color.Transparent
Me.LBL_VEL.Cursor = System.Windows.Forms.Cursors.Default
Me.LBL_VEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LBL_VEL.ForeColor = System.Drawing.SystemColors.ControlText
Me.LBL_VEL.Location = New System.Drawing.Point(416, 24)
Me.LBL_VEL.Name = "LBL_VEL"
Me.LBL_VEL.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.LBL_VEL.Size = New System.Drawing.Size(120, 14)
Me.LBL_VEL.TabIndex = 3
Me.LBL_VEL.Text = "Content (Filled) Volume:"
'
'LBL_FLOW
'
Me.LBL_FLOW.AutoSize = True
Me.LBL_FLOW.BackColor = System.Drawing.Color.Transparent
Me.LBL_FLOW.Cursor = System.Windows.Forms.Cursors.Default
Me.LBL_FLOW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LBL_FLOW.ForeColor = System.Drawing.SystemColors.ControlText
Me.LBL_FLOW.Location = New System.Drawing.Point(16, 24)
Me.LBL_FLOW.Name = "LBL_FLOW"
Me.LBL_FLOW.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.LBL_FLOW.Size = New System.Drawing.Size(128, 14)
Me.LBL_FLOW.TabIndex = 0
Me.LBL_FLOW.Text = "Physical (Empty) Volume:"
'
'FRM_SHAPE
'
Me.FRM_SHAPE.BackColor = System.Drawing.SystemColors.Control
Me.FRM_SHAPE.Controls.Add(Me.LST_SHAPE)
Me.FRM_SHAPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.FRM_SHAPE.ForeColor = System.Drawing.SystemColors.ControlText
Me.FRM_SHAPE.Location = New System.Drawing.Point(8, 4)
Me.FRM_SHAPE.Name = "FRM_SHAPE"
Me.FRM_SHAPE.Padding = New System.Windows.Forms.Padding(0)
Me.FRM_SHAPE.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.FRM_SHAPE.Size = New System.Drawing.Size(753, 57)
Me.FRM_SHAPE.TabIndex = 0
Me.FRM_SHAPE.TabStop = False
Me.FRM_SHAPE.Text = "Geometric Shape..."
'
'FRM_DATA
'
Me.FRM_DATA.BackColor = System.Drawing.SystemColors.Control
Me.FRM_DATA.Controls.Add(Me.DAT_ZB)
Me.FRM_DATA.Controls.Add(Me.DAT_ZF)
Me.FRM_DATA.Controls.Add(Me.UNIT_LST_LUS)
Me.FRM_DATA.Controls.Add(Me.DAT_P)
Me.FRM_DATA.Controls.Add(Me.UNIT_LST_PUS)
Me.FRM_DATA.Controls.Add(Me.DAT_T)
Me.FRM_DATA.Controls.Add(Me.UNIT_LST_TUS)
Me.FRM_DATA.Controls.Add(Me.DAT_Z)
Me.FRM_DATA.Controls.Add(Me.UNIT_LST_ZUS)
Me.FRM_DATA.Controls.Add(Me.DAT_DEPTH)
Me.FRM_DATA.Controls.Add(Me.CMD_SEL_PIPE)
Me.FRM_DATA.Controls.Add(Me.CMD_INFO)
Me.FRM_DATA.Controls.Add(Me.DAT_LENGTH)
Me.FRM_DATA.Controls.Add(Me.DAT_LST_WIDTH)
Me.FRM_DATA.Controls.Add(Me.UNIT_LST_DUS)
Me.FRM_DATA.Controls.Add(Me.LBL_ZB)
Me.FRM_DATA.Controls.Add(Me.LBL_ZF)
Me.FRM_DATA.Controls.Add(Me.LBL_P)
Me.FRM_DATA.Controls.Add(Me.LBL_T)
Me.FRM_DATA.Controls.Add(Me.LBL_Z)
Me.FRM_DATA.Controls.Add(Me.LBL_DEPTH)
Me.FRM_DATA.Controls.Add(Me.LBL_LENGTH)
Me.FRM_DATA.Controls.Add(Me.LBL_WIDTH)
Me.FRM_DATA.Controls.Add(Me.UNITS_L)
Me.FRM_DATA.Controls.Add(Me.ShapeContainer1)
Me.FRM_DATA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.FRM_DATA.ForeColor = System.Drawing.SystemColors.ControlText
Me.FRM_DATA.Location = New System.Drawing.Point(8, 64)
Me.FRM_DATA.Name = "FRM_DATA"
Me.FRM_DATA.Padding = New System.Windows.Forms.Padding(0)
Me.FRM_DATA.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.FRM_DATA.Size = New System.Drawing.Size(753, 149)
Me.FRM_DATA.TabIndex = 1
Me.FRM_DATA.TabStop = False
Me.FRM_DATA.Text = "Shape Data..."
'
'LBL_ZB
'
Me.LBL_ZB.AutoSize = True
Me.LBL_ZB.BackColor = System.Drawing.Color.Transparent
Me.LBL_ZB.Cursor = System.Windows.Forms.Cursors.Default
Me.LBL_ZB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LBL_ZB.ForeColor = System.Drawing.SystemColors.ControlText
Me.LBL_ZB.Location = New System.Drawing.Point(456, 48)
Me.LBL_ZB.Name = "LBL_ZB"
Me.LBL_ZB.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.LBL_ZB.Size = New System.Drawing.Size(152, 14)
Me.LBL_ZB.TabIndex = 15
Me.LBL_ZB.Text = "Compressibility Factor (Base):"
Me.LBL_ZB.Visible = False
'
'LBL_ZF
'
Me.LBL_ZF.AutoSize = True
Me.LBL_ZF.BackColor = System.Drawing.Color.Transparent
Me.LBL_ZF.Cursor = System.Windows.Forms.Cursors.Default
Me.LBL_ZF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LBL_ZF.ForeColor = System.Drawing.SystemColors.ControlText
Me.LBL_ZF.Location = New System.Drawing.Point(456, 72)
Me.LBL_ZF.Name = "LBL_ZF"
Me.LBL_ZF.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.LBL_ZF.Size = New System.Drawing.Size(151, 14)
Me.LBL_ZF.TabIndex = 17
Me.LBL_ZF.Text = "Compressibility Factor (Filled):"
Me.LBL_ZF.Visible = False
'
'LBL_P
'
Me.LBL_P.AutoSize = True
Me.LBL_P.BackColor = System.Drawing.Color.Transparent
Me.LBL_P.Cursor = System.Windows.Forms.Cursors.Default
Me.LBL_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LBL_P.ForeColor = System.Drawing.SystemColors.WindowText
Me.LBL_P.Location = New System.Drawing.Point(16, 116)
Me.LBL_P.Name = "LBL_P"
Me.LBL_P.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.LBL_P.Size = New System.Drawing.Size(81, 14)
Me.LBL_P.TabIndex = 19
Me.LBL_P.Text = "Filled Pressure:"
'
'LBL_T
'
Me.LBL_T.AutoSize = True
Me.LBL_T.BackColor = System.Drawing.Color.Transparent
Me.LBL_T.Cursor = System.Windows.Forms.Cursors.Default
Me.LBL_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LBL_T.ForeColor = System.Drawing.SystemColors.WindowText
Me.LBL_T.Location = New System.Drawing.Point(456, 116)
Me.LBL_T.Name = "LBL_T"
Me.LBL_T.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.LBL_T.Size = New System.Drawing.Size(97, 14)
Me.LBL_T.TabIndex = 22
Me.LBL_T.Text = "Filled Temperature:"
'
'LBL_Z
'
Me.LBL_Z.AutoSize = True
Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LBL_Z.ForeColor = System.Drawing.SystemColors.WindowText
Me.LBL_Z.Location = New System.Drawing.Point(456, 24)
Me.LBL_Z.Name = "LBL_Z"
Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
Me.LBL_Z.TabIndex = 12
Me.LBL_Z.Text = "Elevation:"
'
'LBL_DEPTH
'
Me.LBL_DEPTH.AutoSize = True
Me.LBL_DEPTH.BackColor = System.Drawing.Color.Transparent
Me.LBL_DEPTH.Cursor = System.Windows.Forms.Cursors.Default
Me.LBL_DEPTH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LBL_DEPTH.ForeColor = System.Drawing.SystemColors.WindowText
Me.LBL_DEPTH.Location = New System.Drawing.Point(16, 72)
Me.LBL_DEPTH.Name = "LBL_DEPTH"
Me.LBL_DEPTH.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.LBL_DEPTH.Size = New System.Drawing.Size(68, 14)
Me.LBL_DEPTH.TabIndex = 9
Me.LBL_DEPTH.Text = "Dimension 3:"
Me.LBL_DEPTH.Visible = False
'
'LBL_LENGTH
'
Me.LBL_LENGTH.AutoSize = True
Me.LBL_LENGTH.BackColor = System.Drawing.Color.Transparent
Me.LBL_LENGTH.Cursor = System.Windows.Forms.Cursors.Default
Me.LBL_LENGTH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LBL_LENGTH.ForeColor = System.Drawing.SystemColors.WindowText
Me.LBL_LENGTH.Location = New System.Drawing.Point(16, 48)
Me.LBL_LENGTH.Name = "LBL_LENGTH"
Me.LBL_LENGTH.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.LBL_LENGTH.Size = New System.Drawing.Size(68, 14)
Me.LBL_LENGTH.TabIndex = 6
Me.LBL_LENGTH.Text = "Dimension 2:"
Me.LBL_LENGTH.Visible = False
'
'LBL_WIDTH
'
Me.LBL_WIDTH.AutoSize = True
Me.LBL_WIDTH.BackColor = System.Drawing.Color.Transparent
Me.LBL_WIDTH.Cursor = System.Windows.Forms.Cursors.Default
Me.LBL_WIDTH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.LBL_WIDTH.ForeColor = System.Drawing.SystemColors.WindowText
Me.LBL_WIDTH.Location = New System.Drawing.Point(16, 24)
Me.LBL_WIDTH.Name = "LBL_WIDTH"
Me.LBL_WIDTH.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.LBL_WIDTH.Size = New System.Drawing.Size(68, 14)
Me.LBL_WIDTH.TabIndex = 1
Me.LBL_WIDTH.Text = "Dimension 1:"
'
'UNITS_L
'
Me.UNITS_L.AutoSize = True
Me.UNITS_L.BackColor = System.Drawing.SystemColors.Control
Me.UNITS_L.Cursor = System.Windows.Forms.Cursors.Default
Me.UNITS_L.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.UNITS_L.ForeColor = System.Drawing.SystemColors.ControlText
Me.UNITS_L.Location = New System.Drawing.Point(320, 72)
Me.UNITS_L.Name = "UNITS_L"
Me.UNITS_L.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.UNITS_L.Size = New System.Drawing.Size(31, 14)
Me.UNITS_L.TabIndex = 11
Me.UNITS_L.Text = "Units"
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
'CalcVolume
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(771, 351)
Me.Controls.Add(Me.CMD_CON_MEN)
Me.Controls.Add(Me.CMD_HELP)
Me.Controls.Add(Me.CMD_BASE)
Me.Controls.Add(Me.FRM_CALC)
Me.Controls.Add(Me.CMD_CLEAR)
Me.Controls.Add(Me.CMD_CANCEL)
Me.Controls.Add(Me.FRM_SHAPE)
Me.Controls.Add(Me.FRM_DATA)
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
Me.Name = "CalcVolume"
Me.RightToLeft = System.Windows.Forms.RightToLeft.[No]
Me.ShowInTaskbar = False
Me.Text = "Container Volume..."
Me.FRM_CALC.ResumeLayout(False)
Me.FRM_CALC.PerformLayout()
Me.FRM_SHAPE.ResumeLayout(False)
Me.FRM_DATA.ResumeLayout(False)
Me.FRM_DATA.PerformLayout()
Me.CON_MEN.ResumeLayout(False)
Me.ResumeLayout(False)

End Sub
    Private WithEvents LN_2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LN_1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
