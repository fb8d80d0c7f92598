<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CalcInterpolate
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		'Add any initialization after the InitializeComponent() call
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
	Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents CMD_NOTE As System.Windows.Forms.Button
	Public WithEvents CMD_OPEN As System.Windows.Forms.Button
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
	Public WithEvents CMD_SAVE As System.Windows.Forms.Button
	Public WithEvents CMD_PRINT As System.Windows.Forms.Button
	Public WithEvents CMD_CALC As System.Windows.Forms.Button
	Public WithEvents DAT_XY As System.Windows.Forms.TextBox
	Public WithEvents DAT_Y As System.Windows.Forms.TextBox
	Public WithEvents DAT_X1Y As System.Windows.Forms.TextBox
	Public WithEvents DAT_X2Y As System.Windows.Forms.TextBox
	Public WithEvents DAT_X1Y1 As System.Windows.Forms.TextBox
	Public WithEvents DAT_XY2 As System.Windows.Forms.TextBox
	Public WithEvents DAT_XY1 As System.Windows.Forms.TextBox
	Public WithEvents DAT_X2Y2 As System.Windows.Forms.TextBox
	Public WithEvents DAT_X1Y2 As System.Windows.Forms.TextBox
	Public WithEvents DAT_Y2 As System.Windows.Forms.TextBox
	Public WithEvents DAT_X2Y1 As System.Windows.Forms.TextBox
	Public WithEvents DAT_X As System.Windows.Forms.TextBox
	Public WithEvents DAT_Y1 As System.Windows.Forms.TextBox
	Public WithEvents LST_METHOD As System.Windows.Forms.ComboBox
	Public WithEvents DAT_X1 As System.Windows.Forms.TextBox
	Public WithEvents DAT_X2 As System.Windows.Forms.TextBox
	Public WithEvents LBL_DATA As System.Windows.Forms.Label
	Public WithEvents LBL_X2 As System.Windows.Forms.Label
	Public WithEvents LBL_Y1 As System.Windows.Forms.Label
	Public WithEvents LBL_Y2 As System.Windows.Forms.Label
	Public WithEvents LBL_Y As System.Windows.Forms.Label
	Public WithEvents LBL_X As System.Windows.Forms.Label
	Public WithEvents LBL_STYLE As System.Windows.Forms.Label
	Public WithEvents LBL_VALS As System.Windows.Forms.Label
	Public WithEvents LBL_X1 As System.Windows.Forms.Label
	Public WithEvents FRM As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcInterpolate))
		Me.TT = New System.Windows.Forms.ToolTip(Me.components)
		Me.CMD_HELP = New System.Windows.Forms.Button()
		Me.CMD_CLEAR = New System.Windows.Forms.Button()
		Me.CMD_CANCEL = New System.Windows.Forms.Button()
		Me.CMD_NOTE = New System.Windows.Forms.Button()
		Me.CMD_OPEN = New System.Windows.Forms.Button()
		Me.CMD_CLOSE = New System.Windows.Forms.Button()
		Me.CMD_SAVE = New System.Windows.Forms.Button()
		Me.CMD_PRINT = New System.Windows.Forms.Button()
		Me.CMD_CALC = New System.Windows.Forms.Button()
		Me.DAT_XY = New System.Windows.Forms.TextBox()
		Me.DAT_Y = New System.Windows.Forms.TextBox()
		Me.DAT_X1Y = New System.Windows.Forms.TextBox()
		Me.DAT_X2Y = New System.Windows.Forms.TextBox()
		Me.DAT_X1Y1 = New System.Windows.Forms.TextBox()
		Me.DAT_XY2 = New System.Windows.Forms.TextBox()
		Me.DAT_XY1 = New System.Windows.Forms.TextBox()
		Me.DAT_X2Y2 = New System.Windows.Forms.TextBox()
		Me.DAT_X1Y2 = New System.Windows.Forms.TextBox()
		Me.DAT_Y2 = New System.Windows.Forms.TextBox()
		Me.DAT_X2Y1 = New System.Windows.Forms.TextBox()
		Me.DAT_X = New System.Windows.Forms.TextBox()
		Me.DAT_Y1 = New System.Windows.Forms.TextBox()
		Me.LST_METHOD = New System.Windows.Forms.ComboBox()
		Me.DAT_X1 = New System.Windows.Forms.TextBox()
		Me.DAT_X2 = New System.Windows.Forms.TextBox()
		Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
		Me.LN = New Microsoft.VisualBasic.PowerPacks.LineShape()
		Me.FRM = New System.Windows.Forms.GroupBox()
		Me.LBL_DATA = New System.Windows.Forms.Label()
		Me.LBL_X2 = New System.Windows.Forms.Label()
		Me.LBL_Y1 = New System.Windows.Forms.Label()
		Me.LBL_Y2 = New System.Windows.Forms.Label()
		Me.LBL_Y = New System.Windows.Forms.Label()
		Me.LBL_X = New System.Windows.Forms.Label()
		Me.LBL_STYLE = New System.Windows.Forms.Label()
		Me.LBL_VALS = New System.Windows.Forms.Label()
		Me.LBL_X1 = New System.Windows.Forms.Label()
		Me.CMD_CON_MEN = New System.Windows.Forms.Button()
		Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
		Me.FRM.SuspendLayout()
		Me.CON_MEN.SuspendLayout()
		Me.SuspendLayout()
		'
		'CMD_HELP
		'
		Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_HELP.Location = New System.Drawing.Point(248, 204)
		Me.CMD_HELP.Name = "CMD_HELP"
		Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_HELP.Size = New System.Drawing.Size(116, 25)
		Me.CMD_HELP.TabIndex = 13
		Me.CMD_HELP.Text = "&Help"
		Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
		Me.CMD_HELP.UseVisualStyleBackColor = False
		'
		'CMD_CLEAR
		'
		Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLEAR.Location = New System.Drawing.Point(128, 204)
		Me.CMD_CLEAR.Name = "CMD_CLEAR"
		Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLEAR.Size = New System.Drawing.Size(116, 25)
		Me.CMD_CLEAR.TabIndex = 12
		Me.CMD_CLEAR.Text = "Clea&r"
		Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
		Me.CMD_CLEAR.UseVisualStyleBackColor = False
		'
		'CMD_CANCEL
		'
		Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 232)
		Me.CMD_CANCEL.Name = "CMD_CANCEL"
		Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CANCEL.Size = New System.Drawing.Size(92, 25)
		Me.CMD_CANCEL.TabIndex = 15
		Me.CMD_CANCEL.Text = "Ca&ncel"
		Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
		Me.CMD_CANCEL.UseVisualStyleBackColor = False
		'
		'CMD_NOTE
		'
		Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_NOTE.Location = New System.Drawing.Point(368, 204)
		Me.CMD_NOTE.Name = "CMD_NOTE"
		Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_NOTE.Size = New System.Drawing.Size(117, 25)
		Me.CMD_NOTE.TabIndex = 14
		Me.CMD_NOTE.Text = "No&tes"
		Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
		Me.CMD_NOTE.UseVisualStyleBackColor = False
		'
		'CMD_OPEN
		'
		Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_OPEN.Location = New System.Drawing.Point(104, 232)
		Me.CMD_OPEN.Name = "CMD_OPEN"
		Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_OPEN.Size = New System.Drawing.Size(92, 25)
		Me.CMD_OPEN.TabIndex = 16
		Me.CMD_OPEN.Text = "&Open"
		Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
		Me.CMD_OPEN.UseVisualStyleBackColor = False
		'
		'CMD_CLOSE
		'
		Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLOSE.Location = New System.Drawing.Point(392, 232)
		Me.CMD_CLOSE.Name = "CMD_CLOSE"
		Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLOSE.Size = New System.Drawing.Size(64, 25)
		Me.CMD_CLOSE.TabIndex = 19
		Me.CMD_CLOSE.Text = "&Close"
		Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
		Me.CMD_CLOSE.UseVisualStyleBackColor = False
		'
		'CMD_SAVE
		'
		Me.CMD_SAVE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SAVE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SAVE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_SAVE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SAVE.Location = New System.Drawing.Point(200, 232)
		Me.CMD_SAVE.Name = "CMD_SAVE"
		Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SAVE.Size = New System.Drawing.Size(92, 25)
		Me.CMD_SAVE.TabIndex = 17
		Me.CMD_SAVE.Text = "&Save"
		Me.TT.SetToolTip(Me.CMD_SAVE, "Click To Save The Current Data To A File")
		Me.CMD_SAVE.UseVisualStyleBackColor = False
		'
		'CMD_PRINT
		'
		Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_PRINT.Location = New System.Drawing.Point(296, 232)
		Me.CMD_PRINT.Name = "CMD_PRINT"
		Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_PRINT.Size = New System.Drawing.Size(92, 25)
		Me.CMD_PRINT.TabIndex = 18
		Me.CMD_PRINT.Text = "&Print"
		Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print The Current Data & Results")
		Me.CMD_PRINT.UseVisualStyleBackColor = False
		'
		'CMD_CALC
		'
		Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CALC.Location = New System.Drawing.Point(8, 204)
		Me.CMD_CALC.Name = "CMD_CALC"
		Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CALC.Size = New System.Drawing.Size(116, 25)
		Me.CMD_CALC.TabIndex = 11
		Me.CMD_CALC.Text = "Ca&lculate"
		Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
		Me.CMD_CALC.UseVisualStyleBackColor = False
		'
		'DAT_XY
		'
		Me.DAT_XY.AcceptsReturn = True
		Me.DAT_XY.BackColor = System.Drawing.Color.Yellow
		Me.DAT_XY.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_XY.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_XY.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_XY.Location = New System.Drawing.Point(296, 128)
		Me.DAT_XY.MaxLength = 0
		Me.DAT_XY.Multiline = True
		Me.DAT_XY.Name = "DAT_XY"
		Me.DAT_XY.ReadOnly = True
		Me.DAT_XY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_XY.Size = New System.Drawing.Size(81, 22)
		Me.DAT_XY.TabIndex = 20
		Me.DAT_XY.TabStop = False
		Me.DAT_XY.Text = " "
		Me.TT.SetToolTip(Me.DAT_XY, "Calculated Value")
		'
		'DAT_Y
		'
		Me.DAT_Y.AcceptsReturn = True
		Me.DAT_Y.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_Y.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_Y.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_Y.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_Y.Location = New System.Drawing.Point(128, 128)
		Me.DAT_Y.MaxLength = 0
		Me.DAT_Y.Multiline = True
		Me.DAT_Y.Name = "DAT_Y"
		Me.DAT_Y.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_Y.Size = New System.Drawing.Size(81, 22)
		Me.DAT_Y.TabIndex = 18
		Me.TT.SetToolTip(Me.DAT_Y, "Type A Value")
		'
		'DAT_X1Y
		'
		Me.DAT_X1Y.AcceptsReturn = True
		Me.DAT_X1Y.BackColor = System.Drawing.Color.Yellow
		Me.DAT_X1Y.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_X1Y.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_X1Y.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_X1Y.Location = New System.Drawing.Point(212, 128)
		Me.DAT_X1Y.MaxLength = 0
		Me.DAT_X1Y.Multiline = True
		Me.DAT_X1Y.Name = "DAT_X1Y"
		Me.DAT_X1Y.ReadOnly = True
		Me.DAT_X1Y.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_X1Y.Size = New System.Drawing.Size(81, 22)
		Me.DAT_X1Y.TabIndex = 19
		Me.DAT_X1Y.TabStop = False
		Me.DAT_X1Y.Text = " "
		Me.TT.SetToolTip(Me.DAT_X1Y, "Calculated Value")
		'
		'DAT_X2Y
		'
		Me.DAT_X2Y.AcceptsReturn = True
		Me.DAT_X2Y.BackColor = System.Drawing.Color.Yellow
		Me.DAT_X2Y.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_X2Y.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_X2Y.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_X2Y.Location = New System.Drawing.Point(380, 128)
		Me.DAT_X2Y.MaxLength = 0
		Me.DAT_X2Y.Multiline = True
		Me.DAT_X2Y.Name = "DAT_X2Y"
		Me.DAT_X2Y.ReadOnly = True
		Me.DAT_X2Y.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_X2Y.Size = New System.Drawing.Size(81, 22)
		Me.DAT_X2Y.TabIndex = 21
		Me.DAT_X2Y.TabStop = False
		Me.DAT_X2Y.Text = " "
		Me.TT.SetToolTip(Me.DAT_X2Y, "Calculated Value")
		'
		'DAT_X1Y1
		'
		Me.DAT_X1Y1.AcceptsReturn = True
		Me.DAT_X1Y1.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_X1Y1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_X1Y1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_X1Y1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_X1Y1.Location = New System.Drawing.Point(212, 104)
		Me.DAT_X1Y1.MaxLength = 0
		Me.DAT_X1Y1.Multiline = True
		Me.DAT_X1Y1.Name = "DAT_X1Y1"
		Me.DAT_X1Y1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_X1Y1.Size = New System.Drawing.Size(81, 22)
		Me.DAT_X1Y1.TabIndex = 15
		Me.DAT_X1Y1.Text = " "
		Me.TT.SetToolTip(Me.DAT_X1Y1, "Type A Value")
		'
		'DAT_XY2
		'
		Me.DAT_XY2.AcceptsReturn = True
		Me.DAT_XY2.BackColor = System.Drawing.Color.Yellow
		Me.DAT_XY2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_XY2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_XY2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_XY2.Location = New System.Drawing.Point(296, 152)
		Me.DAT_XY2.MaxLength = 0
		Me.DAT_XY2.Multiline = True
		Me.DAT_XY2.Name = "DAT_XY2"
		Me.DAT_XY2.ReadOnly = True
		Me.DAT_XY2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_XY2.Size = New System.Drawing.Size(81, 22)
		Me.DAT_XY2.TabIndex = 24
		Me.DAT_XY2.TabStop = False
		Me.DAT_XY2.Text = " "
		Me.TT.SetToolTip(Me.DAT_XY2, "Calculated Value")
		'
		'DAT_XY1
		'
		Me.DAT_XY1.AcceptsReturn = True
		Me.DAT_XY1.BackColor = System.Drawing.Color.Yellow
		Me.DAT_XY1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_XY1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_XY1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_XY1.Location = New System.Drawing.Point(296, 104)
		Me.DAT_XY1.MaxLength = 0
		Me.DAT_XY1.Multiline = True
		Me.DAT_XY1.Name = "DAT_XY1"
		Me.DAT_XY1.ReadOnly = True
		Me.DAT_XY1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_XY1.Size = New System.Drawing.Size(81, 22)
		Me.DAT_XY1.TabIndex = 16
		Me.DAT_XY1.TabStop = False
		Me.DAT_XY1.Text = " "
		Me.TT.SetToolTip(Me.DAT_XY1, "Calculated Value")
		'
		'DAT_X2Y2
		'
		Me.DAT_X2Y2.AcceptsReturn = True
		Me.DAT_X2Y2.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_X2Y2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_X2Y2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_X2Y2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_X2Y2.Location = New System.Drawing.Point(380, 152)
		Me.DAT_X2Y2.MaxLength = 0
		Me.DAT_X2Y2.Multiline = True
		Me.DAT_X2Y2.Name = "DAT_X2Y2"
		Me.DAT_X2Y2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_X2Y2.Size = New System.Drawing.Size(81, 22)
		Me.DAT_X2Y2.TabIndex = 25
		Me.DAT_X2Y2.Text = " "
		Me.TT.SetToolTip(Me.DAT_X2Y2, "Type A Value")
		'
		'DAT_X1Y2
		'
		Me.DAT_X1Y2.AcceptsReturn = True
		Me.DAT_X1Y2.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_X1Y2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_X1Y2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_X1Y2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_X1Y2.Location = New System.Drawing.Point(212, 152)
		Me.DAT_X1Y2.MaxLength = 0
		Me.DAT_X1Y2.Multiline = True
		Me.DAT_X1Y2.Name = "DAT_X1Y2"
		Me.DAT_X1Y2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_X1Y2.Size = New System.Drawing.Size(81, 22)
		Me.DAT_X1Y2.TabIndex = 23
		Me.DAT_X1Y2.Text = " "
		Me.TT.SetToolTip(Me.DAT_X1Y2, "Type A Value")
		'
		'DAT_Y2
		'
		Me.DAT_Y2.AcceptsReturn = True
		Me.DAT_Y2.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_Y2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_Y2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_Y2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_Y2.Location = New System.Drawing.Point(128, 152)
		Me.DAT_Y2.MaxLength = 0
		Me.DAT_Y2.Multiline = True
		Me.DAT_Y2.Name = "DAT_Y2"
		Me.DAT_Y2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_Y2.Size = New System.Drawing.Size(81, 22)
		Me.DAT_Y2.TabIndex = 22
		Me.TT.SetToolTip(Me.DAT_Y2, "Type A Value")
		'
		'DAT_X2Y1
		'
		Me.DAT_X2Y1.AcceptsReturn = True
		Me.DAT_X2Y1.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_X2Y1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_X2Y1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_X2Y1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_X2Y1.Location = New System.Drawing.Point(380, 104)
		Me.DAT_X2Y1.MaxLength = 0
		Me.DAT_X2Y1.Multiline = True
		Me.DAT_X2Y1.Name = "DAT_X2Y1"
		Me.DAT_X2Y1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_X2Y1.Size = New System.Drawing.Size(81, 22)
		Me.DAT_X2Y1.TabIndex = 17
		Me.TT.SetToolTip(Me.DAT_X2Y1, "Type A Value")
		'
		'DAT_X
		'
		Me.DAT_X.AcceptsReturn = True
		Me.DAT_X.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_X.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_X.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_X.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_X.Location = New System.Drawing.Point(296, 80)
		Me.DAT_X.MaxLength = 0
		Me.DAT_X.Multiline = True
		Me.DAT_X.Name = "DAT_X"
		Me.DAT_X.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_X.Size = New System.Drawing.Size(81, 22)
		Me.DAT_X.TabIndex = 12
		Me.TT.SetToolTip(Me.DAT_X, "Type A Value")
		'
		'DAT_Y1
		'
		Me.DAT_Y1.AcceptsReturn = True
		Me.DAT_Y1.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_Y1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_Y1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_Y1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_Y1.Location = New System.Drawing.Point(128, 104)
		Me.DAT_Y1.MaxLength = 0
		Me.DAT_Y1.Multiline = True
		Me.DAT_Y1.Name = "DAT_Y1"
		Me.DAT_Y1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_Y1.Size = New System.Drawing.Size(81, 22)
		Me.DAT_Y1.TabIndex = 14
		Me.DAT_Y1.Text = " "
		Me.TT.SetToolTip(Me.DAT_Y1, "Type A Value")
		'
		'LST_METHOD
		'
		Me.LST_METHOD.BackColor = System.Drawing.SystemColors.Window
		Me.LST_METHOD.Cursor = System.Windows.Forms.Cursors.Default
		Me.LST_METHOD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.LST_METHOD.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LST_METHOD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LST_METHOD.Location = New System.Drawing.Point(128, 20)
		Me.LST_METHOD.Name = "LST_METHOD"
		Me.LST_METHOD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LST_METHOD.Size = New System.Drawing.Size(333, 22)
		Me.LST_METHOD.TabIndex = 2
		Me.TT.SetToolTip(Me.LST_METHOD, "Select An Item From The List")
		'
		'DAT_X1
		'
		Me.DAT_X1.AcceptsReturn = True
		Me.DAT_X1.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_X1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_X1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_X1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_X1.Location = New System.Drawing.Point(212, 80)
		Me.DAT_X1.MaxLength = 0
		Me.DAT_X1.Multiline = True
		Me.DAT_X1.Name = "DAT_X1"
		Me.DAT_X1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_X1.Size = New System.Drawing.Size(81, 22)
		Me.DAT_X1.TabIndex = 11
		Me.TT.SetToolTip(Me.DAT_X1, "Type A Value")
		'
		'DAT_X2
		'
		Me.DAT_X2.AcceptsReturn = True
		Me.DAT_X2.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_X2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_X2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_X2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_X2.Location = New System.Drawing.Point(380, 80)
		Me.DAT_X2.MaxLength = 0
		Me.DAT_X2.Multiline = True
		Me.DAT_X2.Name = "DAT_X2"
		Me.DAT_X2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_X2.Size = New System.Drawing.Size(81, 22)
		Me.DAT_X2.TabIndex = 13
		Me.DAT_X2.Text = " "
		Me.TT.SetToolTip(Me.DAT_X2, "Type A Value")
		'
		'ShapeContainer1
		'
		Me.ShapeContainer1.Location = New System.Drawing.Point(0, 13)
		Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
		Me.ShapeContainer1.Name = "ShapeContainer1"
		Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LN})
		Me.ShapeContainer1.Size = New System.Drawing.Size(477, 180)
		Me.ShapeContainer1.TabIndex = 0
		Me.ShapeContainer1.TabStop = False
		'
		'LN
		'
		Me.LN.BorderColor = System.Drawing.SystemColors.WindowText
		Me.LN.Enabled = False
		Me.LN.Name = "LN"
		Me.LN.X1 = 12
		Me.LN.X2 = 460
		Me.LN.Y1 = 39
		Me.LN.Y2 = 39
		'
		'FRM
		'
		Me.FRM.BackColor = System.Drawing.SystemColors.Control
		Me.FRM.Controls.Add(Me.DAT_XY)
		Me.FRM.Controls.Add(Me.DAT_Y)
		Me.FRM.Controls.Add(Me.DAT_X1Y)
		Me.FRM.Controls.Add(Me.DAT_X2Y)
		Me.FRM.Controls.Add(Me.DAT_X1Y1)
		Me.FRM.Controls.Add(Me.DAT_XY2)
		Me.FRM.Controls.Add(Me.DAT_XY1)
		Me.FRM.Controls.Add(Me.DAT_X2Y2)
		Me.FRM.Controls.Add(Me.DAT_X1Y2)
		Me.FRM.Controls.Add(Me.DAT_Y2)
		Me.FRM.Controls.Add(Me.DAT_X2Y1)
		Me.FRM.Controls.Add(Me.DAT_X)
		Me.FRM.Controls.Add(Me.DAT_Y1)
		Me.FRM.Controls.Add(Me.LST_METHOD)
		Me.FRM.Controls.Add(Me.DAT_X1)
		Me.FRM.Controls.Add(Me.DAT_X2)
		Me.FRM.Controls.Add(Me.LBL_DATA)
		Me.FRM.Controls.Add(Me.LBL_X2)
		Me.FRM.Controls.Add(Me.LBL_Y1)
		Me.FRM.Controls.Add(Me.LBL_Y2)
		Me.FRM.Controls.Add(Me.LBL_Y)
		Me.FRM.Controls.Add(Me.LBL_X)
		Me.FRM.Controls.Add(Me.LBL_STYLE)
		Me.FRM.Controls.Add(Me.LBL_VALS)
		Me.FRM.Controls.Add(Me.LBL_X1)
		Me.FRM.Controls.Add(Me.ShapeContainer1)
		Me.FRM.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM.Location = New System.Drawing.Point(8, 4)
		Me.FRM.Name = "FRM"
		Me.FRM.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM.Size = New System.Drawing.Size(477, 193)
		Me.FRM.TabIndex = 0
		Me.FRM.TabStop = False
		'
		'LBL_DATA
		'
		Me.LBL_DATA.AutoSize = True
		Me.LBL_DATA.BackColor = System.Drawing.Color.Transparent
		Me.LBL_DATA.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_DATA.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_DATA.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_DATA.Location = New System.Drawing.Point(14, 60)
		Me.LBL_DATA.Name = "LBL_DATA"
		Me.LBL_DATA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_DATA.Size = New System.Drawing.Size(74, 14)
		Me.LBL_DATA.TabIndex = 3
		Me.LBL_DATA.Text = "Data Values..."
		'
		'LBL_X2
		'
		Me.LBL_X2.AutoSize = True
		Me.LBL_X2.BackColor = System.Drawing.Color.Transparent
		Me.LBL_X2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_X2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_X2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_X2.Location = New System.Drawing.Point(412, 64)
		Me.LBL_X2.Name = "LBL_X2"
		Me.LBL_X2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_X2.Size = New System.Drawing.Size(26, 14)
		Me.LBL_X2.TabIndex = 6
		Me.LBL_X2.Text = "X 2:"
		'
		'LBL_Y1
		'
		Me.LBL_Y1.AutoSize = True
		Me.LBL_Y1.BackColor = System.Drawing.Color.Transparent
		Me.LBL_Y1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_Y1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_Y1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_Y1.Location = New System.Drawing.Point(100, 108)
		Me.LBL_Y1.Name = "LBL_Y1"
		Me.LBL_Y1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_Y1.Size = New System.Drawing.Size(27, 14)
		Me.LBL_Y1.TabIndex = 8
		Me.LBL_Y1.Text = "Y 1:"
		'
		'LBL_Y2
		'
		Me.LBL_Y2.AutoSize = True
		Me.LBL_Y2.BackColor = System.Drawing.Color.Transparent
		Me.LBL_Y2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_Y2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_Y2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_Y2.Location = New System.Drawing.Point(100, 155)
		Me.LBL_Y2.Name = "LBL_Y2"
		Me.LBL_Y2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_Y2.Size = New System.Drawing.Size(27, 14)
		Me.LBL_Y2.TabIndex = 10
		Me.LBL_Y2.Text = "Y 2:"
		'
		'LBL_Y
		'
		Me.LBL_Y.AutoSize = True
		Me.LBL_Y.BackColor = System.Drawing.Color.Transparent
		Me.LBL_Y.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_Y.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_Y.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_Y.Location = New System.Drawing.Point(100, 132)
		Me.LBL_Y.Name = "LBL_Y"
		Me.LBL_Y.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_Y.Size = New System.Drawing.Size(17, 14)
		Me.LBL_Y.TabIndex = 9
		Me.LBL_Y.Text = "Y:"
		'
		'LBL_X
		'
		Me.LBL_X.AutoSize = True
		Me.LBL_X.BackColor = System.Drawing.Color.Transparent
		Me.LBL_X.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_X.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_X.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_X.Location = New System.Drawing.Point(332, 64)
		Me.LBL_X.Name = "LBL_X"
		Me.LBL_X.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_X.Size = New System.Drawing.Size(17, 14)
		Me.LBL_X.TabIndex = 5
		Me.LBL_X.Text = "X:"
		'
		'LBL_STYLE
		'
		Me.LBL_STYLE.AutoSize = True
		Me.LBL_STYLE.BackColor = System.Drawing.Color.Transparent
		Me.LBL_STYLE.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_STYLE.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_STYLE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_STYLE.Location = New System.Drawing.Point(16, 24)
		Me.LBL_STYLE.Name = "LBL_STYLE"
		Me.LBL_STYLE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_STYLE.Size = New System.Drawing.Size(95, 14)
		Me.LBL_STYLE.TabIndex = 1
		Me.LBL_STYLE.Text = "Interpolation Style:"
		'
		'LBL_VALS
		'
		Me.LBL_VALS.AutoSize = True
		Me.LBL_VALS.BackColor = System.Drawing.Color.Transparent
		Me.LBL_VALS.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_VALS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_VALS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_VALS.Location = New System.Drawing.Point(152, 84)
		Me.LBL_VALS.Name = "LBL_VALS"
		Me.LBL_VALS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_VALS.Size = New System.Drawing.Size(40, 14)
		Me.LBL_VALS.TabIndex = 7
		Me.LBL_VALS.Text = "Values"
		'
		'LBL_X1
		'
		Me.LBL_X1.AutoSize = True
		Me.LBL_X1.BackColor = System.Drawing.Color.Transparent
		Me.LBL_X1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_X1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_X1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_X1.Location = New System.Drawing.Point(240, 64)
		Me.LBL_X1.Name = "LBL_X1"
		Me.LBL_X1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_X1.Size = New System.Drawing.Size(26, 14)
		Me.LBL_X1.TabIndex = 4
		Me.LBL_X1.Text = "X 1:"
		'
		'CMD_CON_MEN
		'
		Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
		Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CON_MEN.Location = New System.Drawing.Point(460, 232)
		Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
		Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
		Me.CMD_CON_MEN.TabIndex = 20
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
		'CalcInterpolate
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(494, 276)
		Me.Controls.Add(Me.CMD_CON_MEN)
		Me.Controls.Add(Me.CMD_HELP)
		Me.Controls.Add(Me.CMD_CLEAR)
		Me.Controls.Add(Me.CMD_CANCEL)
		Me.Controls.Add(Me.CMD_NOTE)
		Me.Controls.Add(Me.CMD_OPEN)
		Me.Controls.Add(Me.CMD_CLOSE)
		Me.Controls.Add(Me.CMD_SAVE)
		Me.Controls.Add(Me.CMD_PRINT)
		Me.Controls.Add(Me.CMD_CALC)
		Me.Controls.Add(Me.FRM)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(6, 99)
		Me.MaximizeBox = False
		Me.Name = "CalcInterpolate"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Text = "Value Interpolation..."
		Me.FRM.ResumeLayout(False)
		Me.FRM.PerformLayout()
		Me.CON_MEN.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region
	Private WithEvents LN As Microsoft.VisualBasic.PowerPacks.LineShape
	Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
	Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
    Friend WithEvents CON_MEN As ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As ToolStripMenuItem
End Class
