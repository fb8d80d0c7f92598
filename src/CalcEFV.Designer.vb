<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcEFV
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = My.Forms.LantaNia
		My.Forms.LantaNia.Show()
	End Sub
	Public TT As System.Windows.Forms.ToolTip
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
	Public WithEvents CMD_HELP As System.Windows.Forms.Button
	Public WithEvents DAT_PS As System.Windows.Forms.TextBox
	Public WithEvents LST_PIPESIZE As System.Windows.Forms.ComboBox
	Public WithEvents DAT_LST_D As System.Windows.Forms.ComboBox
	Public WithEvents DAT_LMAX As System.Windows.Forms.TextBox
	Public WithEvents CMD_PIPE_INFO As System.Windows.Forms.Button
	Public WithEvents CMD_SEL_PIPE As System.Windows.Forms.Button
	Public WithEvents LBL_PIPESIZE As System.Windows.Forms.Label
	Public WithEvents LBL_MAXL As System.Windows.Forms.Label
	Public WithEvents FRM_PIPE As System.Windows.Forms.GroupBox
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
	Public WithEvents CMD_NOTE As System.Windows.Forms.Button
	Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_Q As System.Windows.Forms.TextBox
	Public WithEvents DAT_POUT As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_QUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_Z As System.Windows.Forms.TextBox
	Public WithEvents DAT_T As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_ZUS As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_TUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_PIN As System.Windows.Forms.TextBox
	Public WithEvents CALC_LBL_PIN As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_Q As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_POUT As System.Windows.Forms.Label
	Public WithEvents LBL_Z As System.Windows.Forms.Label
	Public WithEvents LBL_IN_T As System.Windows.Forms.Label
	Public WithEvents FRM_OPDATA As System.Windows.Forms.GroupBox
	Public WithEvents CMD_OPEN As System.Windows.Forms.Button
	Public WithEvents CMD_BASE As System.Windows.Forms.Button
	Public WithEvents UNIT_LST_VELUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_VELOUT As System.Windows.Forms.TextBox
	Public WithEvents DAT_DP As System.Windows.Forms.TextBox
	Public WithEvents LBL_PDROP As System.Windows.Forms.Label
	Public WithEvents LBL_VELOUT As System.Windows.Forms.Label
	Public WithEvents CMD_SEL_EFV As System.Windows.Forms.Button
	Public WithEvents CMD_EFV_INFO As System.Windows.Forms.Button
	Public WithEvents UNIT_LST_LUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_EQL As System.Windows.Forms.TextBox
	Public WithEvents LST_EFV As System.Windows.Forms.ComboBox
	Public WithEvents LBL_EQUIVL As System.Windows.Forms.Label
	Public WithEvents LBL_FITST As System.Windows.Forms.Label
	Public WithEvents FRM_VALDATA As System.Windows.Forms.GroupBox
	Public WithEvents CMD_CALC As System.Windows.Forms.Button
	Public WithEvents CMD_PRINT As System.Windows.Forms.Button
	Public WithEvents CMD_SAVE As System.Windows.Forms.Button
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
	Public WithEvents COMP_FIT As System.Windows.Forms.ListBox
	Public WithEvents DAT_PIPESIZE As System.Windows.Forms.TextBox
	Public WithEvents DAT_PD As System.Windows.Forms.TextBox
	Public WithEvents DAT_L As System.Windows.Forms.TextBox
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcEFV))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.LST_PIPESIZE = New System.Windows.Forms.ComboBox()
        Me.DAT_LMAX = New System.Windows.Forms.TextBox()
        Me.CMD_PIPE_INFO = New System.Windows.Forms.Button()
        Me.CMD_SEL_PIPE = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
        Me.DAT_Q = New System.Windows.Forms.TextBox()
        Me.DAT_POUT = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_QUS = New System.Windows.Forms.ComboBox()
        Me.DAT_Z = New System.Windows.Forms.TextBox()
        Me.DAT_T = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox()
        Me.DAT_PIN = New System.Windows.Forms.TextBox()
        Me.CALC_LBL_PIN = New System.Windows.Forms.Label()
        Me.CALC_LBL_Q = New System.Windows.Forms.Label()
        Me.CALC_LBL_POUT = New System.Windows.Forms.Label()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_BASE = New System.Windows.Forms.Button()
        Me.UNIT_LST_VELUS = New System.Windows.Forms.ComboBox()
        Me.DAT_VELOUT = New System.Windows.Forms.TextBox()
        Me.DAT_DP = New System.Windows.Forms.TextBox()
        Me.CMD_SEL_EFV = New System.Windows.Forms.Button()
        Me.CMD_EFV_INFO = New System.Windows.Forms.Button()
        Me.UNIT_LST_LUS = New System.Windows.Forms.ComboBox()
        Me.DAT_EQL = New System.Windows.Forms.TextBox()
        Me.LST_EFV = New System.Windows.Forms.ComboBox()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.DAT_MINTRIP = New System.Windows.Forms.TextBox()
        Me.DAT_QMAX_EFV = New System.Windows.Forms.TextBox()
        Me.DAT_MAXTRIP = New System.Windows.Forms.TextBox()
        Me.DAT_LST_EQ = New System.Windows.Forms.ComboBox()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.FRM_PIPE = New System.Windows.Forms.GroupBox()
        Me.LBL_EQN = New System.Windows.Forms.Label()
        Me.LBL_PIPESIZE = New System.Windows.Forms.Label()
        Me.LBL_MAXL = New System.Windows.Forms.Label()
        Me.LBL_VELOUT = New System.Windows.Forms.Label()
        Me.FRM_OPDATA = New System.Windows.Forms.GroupBox()
        Me.UNITS_POUT = New System.Windows.Forms.Label()
        Me.LBL_Z = New System.Windows.Forms.Label()
        Me.LBL_IN_T = New System.Windows.Forms.Label()
        Me.LBL_PDROP = New System.Windows.Forms.Label()
        Me.FRM_VALDATA = New System.Windows.Forms.GroupBox()
        Me.LBL_MAXEFV = New System.Windows.Forms.Label()
        Me.LBL_EFVRATE = New System.Windows.Forms.Label()
        Me.LBL_MINEFV = New System.Windows.Forms.Label()
        Me.LBL_EQUIVL = New System.Windows.Forms.Label()
        Me.LBL_FITST = New System.Windows.Forms.Label()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRM_PIPE.SuspendLayout()
        Me.FRM_OPDATA.SuspendLayout()
        Me.FRM_VALDATA.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(380, 332)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(120, 25)
        Me.CMD_HELP.TabIndex = 6
        Me.CMD_HELP.Text = "&Help"
        Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
        Me.CMD_HELP.UseVisualStyleBackColor = False
        '
        'LST_PIPESIZE
        '
        Me.LST_PIPESIZE.BackColor = System.Drawing.SystemColors.Window
        Me.LST_PIPESIZE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_PIPESIZE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_PIPESIZE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_PIPESIZE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_PIPESIZE.Location = New System.Drawing.Point(132, 20)
        Me.LST_PIPESIZE.Name = "LST_PIPESIZE"
        Me.LST_PIPESIZE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_PIPESIZE.Size = New System.Drawing.Size(173, 22)
        Me.LST_PIPESIZE.TabIndex = 2
        Me.TT.SetToolTip(Me.LST_PIPESIZE, "Select An Item From The List Or Click '?' To Display A Selection Screen")
        '
        'DAT_LMAX
        '
        Me.DAT_LMAX.AcceptsReturn = True
        Me.DAT_LMAX.BackColor = System.Drawing.Color.Yellow
        Me.DAT_LMAX.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_LMAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LMAX.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LMAX.Location = New System.Drawing.Point(132, 44)
        Me.DAT_LMAX.MaxLength = 0
        Me.DAT_LMAX.Multiline = True
        Me.DAT_LMAX.Name = "DAT_LMAX"
        Me.DAT_LMAX.ReadOnly = True
        Me.DAT_LMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LMAX.Size = New System.Drawing.Size(173, 22)
        Me.DAT_LMAX.TabIndex = 4
        Me.DAT_LMAX.TabStop = False
        Me.TT.SetToolTip(Me.DAT_LMAX, "Calculated Value")
        '
        'CMD_PIPE_INFO
        '
        Me.CMD_PIPE_INFO.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PIPE_INFO.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PIPE_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PIPE_INFO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PIPE_INFO.Location = New System.Drawing.Point(306, 20)
        Me.CMD_PIPE_INFO.Name = "CMD_PIPE_INFO"
        Me.CMD_PIPE_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PIPE_INFO.Size = New System.Drawing.Size(13, 20)
        Me.CMD_PIPE_INFO.TabIndex = 3
        Me.CMD_PIPE_INFO.Text = "i"
        Me.TT.SetToolTip(Me.CMD_PIPE_INFO, "Click To Display Device Data")
        Me.CMD_PIPE_INFO.UseVisualStyleBackColor = False
        '
        'CMD_SEL_PIPE
        '
        Me.CMD_SEL_PIPE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_PIPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_PIPE.Location = New System.Drawing.Point(117, 20)
        Me.CMD_SEL_PIPE.Name = "CMD_SEL_PIPE"
        Me.CMD_SEL_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_PIPE.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_PIPE.TabIndex = 1
        Me.CMD_SEL_PIPE.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_PIPE, "Click To Display A Selection Screen")
        Me.CMD_SEL_PIPE.UseVisualStyleBackColor = False
        '
        'CMD_CANCEL
        '
        Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 360)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(120, 25)
        Me.CMD_CANCEL.TabIndex = 8
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'CMD_CLEAR
        '
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(256, 332)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(120, 25)
        Me.CMD_CLEAR.TabIndex = 5
        Me.CMD_CLEAR.Text = "Clea&r"
        Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
        Me.CMD_CLEAR.UseVisualStyleBackColor = False
        '
        'CMD_NOTE
        '
        Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NOTE.Location = New System.Drawing.Point(504, 332)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(121, 25)
        Me.CMD_NOTE.TabIndex = 7
        Me.CMD_NOTE.Text = "No&tes"
        Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
        Me.CMD_NOTE.UseVisualStyleBackColor = False
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(216, 44)
        Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
        Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS.Sorted = True
        Me.UNIT_LST_PUS.TabIndex = 5
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select An Item From The List")
        '
        'DAT_Q
        '
        Me.DAT_Q.AcceptsReturn = True
        Me.DAT_Q.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Q.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q.Location = New System.Drawing.Point(132, 20)
        Me.DAT_Q.MaxLength = 0
        Me.DAT_Q.Multiline = True
        Me.DAT_Q.Name = "DAT_Q"
        Me.DAT_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Q.TabIndex = 1
        Me.DAT_Q.Text = " "
        Me.TT.SetToolTip(Me.DAT_Q, "Type A Value")
        '
        'DAT_POUT
        '
        Me.DAT_POUT.AcceptsReturn = True
        Me.DAT_POUT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_POUT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_POUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_POUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_POUT.Location = New System.Drawing.Point(132, 68)
        Me.DAT_POUT.MaxLength = 0
        Me.DAT_POUT.Multiline = True
        Me.DAT_POUT.Name = "DAT_POUT"
        Me.DAT_POUT.ReadOnly = True
        Me.DAT_POUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_POUT.Size = New System.Drawing.Size(81, 22)
        Me.DAT_POUT.TabIndex = 7
        Me.DAT_POUT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_POUT, "Calculated Value")
        '
        'UNIT_LST_QUS
        '
        Me.UNIT_LST_QUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_QUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_QUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_QUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_QUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_QUS.Location = New System.Drawing.Point(216, 20)
        Me.UNIT_LST_QUS.Name = "UNIT_LST_QUS"
        Me.UNIT_LST_QUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_QUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_QUS.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_QUS, "Dimensional Units - Select An Item From The List")
        '
        'DAT_Z
        '
        Me.DAT_Z.AcceptsReturn = True
        Me.DAT_Z.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z.Location = New System.Drawing.Point(428, 20)
        Me.DAT_Z.MaxLength = 0
        Me.DAT_Z.Multiline = True
        Me.DAT_Z.Name = "DAT_Z"
        Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Z.TabIndex = 10
        Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
        '
        'DAT_T
        '
        Me.DAT_T.AcceptsReturn = True
        Me.DAT_T.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_T.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T.Location = New System.Drawing.Point(428, 44)
        Me.DAT_T.MaxLength = 0
        Me.DAT_T.Multiline = True
        Me.DAT_T.Name = "DAT_T"
        Me.DAT_T.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T.Size = New System.Drawing.Size(81, 22)
        Me.DAT_T.TabIndex = 13
        Me.TT.SetToolTip(Me.DAT_T, "Type A Value")
        '
        'UNIT_LST_ZUS
        '
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(512, 20)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_ZUS.TabIndex = 11
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select An Item From The List")
        '
        'UNIT_LST_TUS
        '
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(512, 44)
        Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
        Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_TUS.TabIndex = 14
        Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select An Item From The List")
        '
        'DAT_PIN
        '
        Me.DAT_PIN.AcceptsReturn = True
        Me.DAT_PIN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PIN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PIN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PIN.Location = New System.Drawing.Point(132, 44)
        Me.DAT_PIN.MaxLength = 0
        Me.DAT_PIN.Multiline = True
        Me.DAT_PIN.Name = "DAT_PIN"
        Me.DAT_PIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PIN.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PIN.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_PIN, "Type A Value")
        '
        'CALC_LBL_PIN
        '
        Me.CALC_LBL_PIN.AutoSize = True
        Me.CALC_LBL_PIN.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_PIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_PIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_PIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CALC_LBL_PIN.Location = New System.Drawing.Point(16, 48)
        Me.CALC_LBL_PIN.Name = "CALC_LBL_PIN"
        Me.CALC_LBL_PIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_PIN.Size = New System.Drawing.Size(76, 14)
        Me.CALC_LBL_PIN.TabIndex = 3
        Me.CALC_LBL_PIN.Tag = "2"
        Me.CALC_LBL_PIN.Text = "Inlet Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_PIN, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_Q
        '
        Me.CALC_LBL_Q.AutoSize = True
        Me.CALC_LBL_Q.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_Q.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_Q.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CALC_LBL_Q.Location = New System.Drawing.Point(16, 24)
        Me.CALC_LBL_Q.Name = "CALC_LBL_Q"
        Me.CALC_LBL_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_Q.Size = New System.Drawing.Size(98, 14)
        Me.CALC_LBL_Q.TabIndex = 0
        Me.CALC_LBL_Q.Tag = "1"
        Me.CALC_LBL_Q.Text = "Required Capacity:"
        Me.TT.SetToolTip(Me.CALC_LBL_Q, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_POUT
        '
        Me.CALC_LBL_POUT.AutoSize = True
        Me.CALC_LBL_POUT.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_POUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_POUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_POUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CALC_LBL_POUT.Location = New System.Drawing.Point(16, 72)
        Me.CALC_LBL_POUT.Name = "CALC_LBL_POUT"
        Me.CALC_LBL_POUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_POUT.Size = New System.Drawing.Size(85, 14)
        Me.CALC_LBL_POUT.TabIndex = 6
        Me.CALC_LBL_POUT.Tag = "3"
        Me.CALC_LBL_POUT.Text = "Outlet Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_POUT, "Click To Indicate As Calculated Item")
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(132, 360)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(120, 25)
        Me.CMD_OPEN.TabIndex = 9
        Me.CMD_OPEN.Text = "&Open"
        Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
        Me.CMD_OPEN.UseVisualStyleBackColor = False
        '
        'CMD_BASE
        '
        Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BASE.Location = New System.Drawing.Point(132, 332)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(120, 25)
        Me.CMD_BASE.TabIndex = 4
        Me.CMD_BASE.Text = "&Base Conditions"
        Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
        Me.CMD_BASE.UseVisualStyleBackColor = False
        '
        'UNIT_LST_VELUS
        '
        Me.UNIT_LST_VELUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VELUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VELUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VELUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VELUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VELUS.Location = New System.Drawing.Point(512, 68)
        Me.UNIT_LST_VELUS.Name = "UNIT_LST_VELUS"
        Me.UNIT_LST_VELUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VELUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_VELUS.TabIndex = 17
        Me.TT.SetToolTip(Me.UNIT_LST_VELUS, "Dimensional Units - Select An Item From The List")
        '
        'DAT_VELOUT
        '
        Me.DAT_VELOUT.AcceptsReturn = True
        Me.DAT_VELOUT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_VELOUT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VELOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VELOUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VELOUT.Location = New System.Drawing.Point(428, 68)
        Me.DAT_VELOUT.MaxLength = 0
        Me.DAT_VELOUT.Multiline = True
        Me.DAT_VELOUT.Name = "DAT_VELOUT"
        Me.DAT_VELOUT.ReadOnly = True
        Me.DAT_VELOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VELOUT.Size = New System.Drawing.Size(81, 22)
        Me.DAT_VELOUT.TabIndex = 16
        Me.DAT_VELOUT.TabStop = False
        Me.TT.SetToolTip(Me.DAT_VELOUT, "Calculated Value")
        '
        'DAT_DP
        '
        Me.DAT_DP.AcceptsReturn = True
        Me.DAT_DP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_DP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DP.Location = New System.Drawing.Point(428, 44)
        Me.DAT_DP.MaxLength = 0
        Me.DAT_DP.Multiline = True
        Me.DAT_DP.Name = "DAT_DP"
        Me.DAT_DP.ReadOnly = True
        Me.DAT_DP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DP.Size = New System.Drawing.Size(173, 22)
        Me.DAT_DP.TabIndex = 14
        Me.DAT_DP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_DP, "Calculated Value")
        '
        'CMD_SEL_EFV
        '
        Me.CMD_SEL_EFV.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_EFV.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_EFV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_EFV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_EFV.Location = New System.Drawing.Point(117, 20)
        Me.CMD_SEL_EFV.Name = "CMD_SEL_EFV"
        Me.CMD_SEL_EFV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_EFV.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_EFV.TabIndex = 1
        Me.CMD_SEL_EFV.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_EFV, "Click To Display A Selection Screen")
        Me.CMD_SEL_EFV.UseVisualStyleBackColor = False
        '
        'CMD_EFV_INFO
        '
        Me.CMD_EFV_INFO.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_EFV_INFO.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_EFV_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_EFV_INFO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_EFV_INFO.Location = New System.Drawing.Point(306, 20)
        Me.CMD_EFV_INFO.Name = "CMD_EFV_INFO"
        Me.CMD_EFV_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_EFV_INFO.Size = New System.Drawing.Size(13, 20)
        Me.CMD_EFV_INFO.TabIndex = 3
        Me.CMD_EFV_INFO.Text = "i"
        Me.TT.SetToolTip(Me.CMD_EFV_INFO, "Click To Display Device Data")
        Me.CMD_EFV_INFO.UseVisualStyleBackColor = False
        '
        'UNIT_LST_LUS
        '
        Me.UNIT_LST_LUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_LUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_LUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_LUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_LUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_LUS.Location = New System.Drawing.Point(512, 20)
        Me.UNIT_LST_LUS.Name = "UNIT_LST_LUS"
        Me.UNIT_LST_LUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_LUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_LUS.TabIndex = 12
        Me.TT.SetToolTip(Me.UNIT_LST_LUS, "Dimensional Units - Select An Item From The List")
        '
        'DAT_EQL
        '
        Me.DAT_EQL.AcceptsReturn = True
        Me.DAT_EQL.BackColor = System.Drawing.Color.Yellow
        Me.DAT_EQL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_EQL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_EQL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_EQL.Location = New System.Drawing.Point(428, 20)
        Me.DAT_EQL.MaxLength = 0
        Me.DAT_EQL.Multiline = True
        Me.DAT_EQL.Name = "DAT_EQL"
        Me.DAT_EQL.ReadOnly = True
        Me.DAT_EQL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_EQL.Size = New System.Drawing.Size(81, 22)
        Me.DAT_EQL.TabIndex = 11
        Me.DAT_EQL.TabStop = False
        Me.TT.SetToolTip(Me.DAT_EQL, "Calculated Value")
        '
        'LST_EFV
        '
        Me.LST_EFV.BackColor = System.Drawing.SystemColors.Window
        Me.LST_EFV.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_EFV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_EFV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_EFV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_EFV.Location = New System.Drawing.Point(132, 20)
        Me.LST_EFV.Name = "LST_EFV"
        Me.LST_EFV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_EFV.Size = New System.Drawing.Size(173, 22)
        Me.LST_EFV.TabIndex = 2
        Me.TT.SetToolTip(Me.LST_EFV, "Select An Item From The List Or Click '?' To Display A Selection Screen")
        '
        'CMD_CALC
        '
        Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 332)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(120, 25)
        Me.CMD_CALC.TabIndex = 3
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        '
        'CMD_PRINT
        '
        Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PRINT.Location = New System.Drawing.Point(380, 360)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(120, 25)
        Me.CMD_PRINT.TabIndex = 11
        Me.CMD_PRINT.Text = "&Print"
        Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print The Current Data & Results")
        Me.CMD_PRINT.UseVisualStyleBackColor = False
        '
        'CMD_SAVE
        '
        Me.CMD_SAVE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SAVE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SAVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SAVE.Location = New System.Drawing.Point(256, 360)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(120, 25)
        Me.CMD_SAVE.TabIndex = 10
        Me.CMD_SAVE.Text = "&Save"
        Me.TT.SetToolTip(Me.CMD_SAVE, "Click To Save The Current Data To A File")
        Me.CMD_SAVE.UseVisualStyleBackColor = False
        '
        'CMD_CLOSE
        '
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(504, 360)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(92, 25)
        Me.CMD_CLOSE.TabIndex = 12
        Me.CMD_CLOSE.Text = "&Close"
        Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        '
        'DAT_MINTRIP
        '
        Me.DAT_MINTRIP.AcceptsReturn = True
        Me.DAT_MINTRIP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_MINTRIP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MINTRIP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MINTRIP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MINTRIP.Location = New System.Drawing.Point(132, 44)
        Me.DAT_MINTRIP.MaxLength = 0
        Me.DAT_MINTRIP.Multiline = True
        Me.DAT_MINTRIP.Name = "DAT_MINTRIP"
        Me.DAT_MINTRIP.ReadOnly = True
        Me.DAT_MINTRIP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MINTRIP.Size = New System.Drawing.Size(173, 22)
        Me.DAT_MINTRIP.TabIndex = 5
        Me.DAT_MINTRIP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_MINTRIP, "Calculated Value")
        '
        'DAT_QMAX_EFV
        '
        Me.DAT_QMAX_EFV.AcceptsReturn = True
        Me.DAT_QMAX_EFV.BackColor = System.Drawing.Color.Yellow
        Me.DAT_QMAX_EFV.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_QMAX_EFV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_QMAX_EFV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_QMAX_EFV.Location = New System.Drawing.Point(132, 92)
        Me.DAT_QMAX_EFV.MaxLength = 0
        Me.DAT_QMAX_EFV.Multiline = True
        Me.DAT_QMAX_EFV.Name = "DAT_QMAX_EFV"
        Me.DAT_QMAX_EFV.ReadOnly = True
        Me.DAT_QMAX_EFV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_QMAX_EFV.Size = New System.Drawing.Size(173, 22)
        Me.DAT_QMAX_EFV.TabIndex = 9
        Me.DAT_QMAX_EFV.TabStop = False
        Me.TT.SetToolTip(Me.DAT_QMAX_EFV, "Calculated Value")
        '
        'DAT_MAXTRIP
        '
        Me.DAT_MAXTRIP.AcceptsReturn = True
        Me.DAT_MAXTRIP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_MAXTRIP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAXTRIP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAXTRIP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAXTRIP.Location = New System.Drawing.Point(132, 68)
        Me.DAT_MAXTRIP.MaxLength = 0
        Me.DAT_MAXTRIP.Multiline = True
        Me.DAT_MAXTRIP.Name = "DAT_MAXTRIP"
        Me.DAT_MAXTRIP.ReadOnly = True
        Me.DAT_MAXTRIP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAXTRIP.Size = New System.Drawing.Size(173, 22)
        Me.DAT_MAXTRIP.TabIndex = 7
        Me.DAT_MAXTRIP.TabStop = False
        Me.TT.SetToolTip(Me.DAT_MAXTRIP, "Calculated Value")
        '
        'DAT_LST_EQ
        '
        Me.DAT_LST_EQ.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_EQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_EQ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DAT_LST_EQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_EQ.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_EQ.Location = New System.Drawing.Point(428, 20)
        Me.DAT_LST_EQ.Name = "DAT_LST_EQ"
        Me.DAT_LST_EQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_EQ.Size = New System.Drawing.Size(173, 22)
        Me.DAT_LST_EQ.TabIndex = 6
        Me.TT.SetToolTip(Me.DAT_LST_EQ, "Select An Item From The List")
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(600, 360)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 13
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'FRM_PIPE
        '
        Me.FRM_PIPE.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_PIPE.Controls.Add(Me.DAT_LST_EQ)
        Me.FRM_PIPE.Controls.Add(Me.LBL_EQN)
        Me.FRM_PIPE.Controls.Add(Me.LST_PIPESIZE)
        Me.FRM_PIPE.Controls.Add(Me.DAT_LMAX)
        Me.FRM_PIPE.Controls.Add(Me.CMD_PIPE_INFO)
        Me.FRM_PIPE.Controls.Add(Me.CMD_SEL_PIPE)
        Me.FRM_PIPE.Controls.Add(Me.LBL_PIPESIZE)
        Me.FRM_PIPE.Controls.Add(Me.LBL_MAXL)
        Me.FRM_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_PIPE.Location = New System.Drawing.Point(8, 244)
        Me.FRM_PIPE.Name = "FRM_PIPE"
        Me.FRM_PIPE.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_PIPE.Size = New System.Drawing.Size(617, 81)
        Me.FRM_PIPE.TabIndex = 2
        Me.FRM_PIPE.TabStop = False
        Me.FRM_PIPE.Text = "Pipe Data..."
        '
        'LBL_EQN
        '
        Me.LBL_EQN.AutoSize = True
        Me.LBL_EQN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EQN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EQN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EQN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EQN.Location = New System.Drawing.Point(324, 24)
        Me.LBL_EQN.Name = "LBL_EQN"
        Me.LBL_EQN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EQN.Size = New System.Drawing.Size(101, 14)
        Me.LBL_EQN.TabIndex = 5
        Me.LBL_EQN.Text = "Pipe Flow Equation:"
        '
        'LBL_PIPESIZE
        '
        Me.LBL_PIPESIZE.AutoSize = True
        Me.LBL_PIPESIZE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PIPESIZE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PIPESIZE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PIPESIZE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PIPESIZE.Location = New System.Drawing.Point(16, 24)
        Me.LBL_PIPESIZE.Name = "LBL_PIPESIZE"
        Me.LBL_PIPESIZE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PIPESIZE.Size = New System.Drawing.Size(80, 14)
        Me.LBL_PIPESIZE.TabIndex = 0
        Me.LBL_PIPESIZE.Text = "Pipe Size/Type:"
        '
        'LBL_MAXL
        '
        Me.LBL_MAXL.AutoSize = True
        Me.LBL_MAXL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAXL.Location = New System.Drawing.Point(16, 48)
        Me.LBL_MAXL.Name = "LBL_MAXL"
        Me.LBL_MAXL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXL.Size = New System.Drawing.Size(115, 14)
        Me.LBL_MAXL.TabIndex = 3
        Me.LBL_MAXL.Text = "Max Protected Length:"
        '
        'LBL_VELOUT
        '
        Me.LBL_VELOUT.AutoSize = True
        Me.LBL_VELOUT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VELOUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VELOUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VELOUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VELOUT.Location = New System.Drawing.Point(324, 72)
        Me.LBL_VELOUT.Name = "LBL_VELOUT"
        Me.LBL_VELOUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VELOUT.Size = New System.Drawing.Size(79, 14)
        Me.LBL_VELOUT.TabIndex = 15
        Me.LBL_VELOUT.Text = "Outlet Velocity:"
        '
        'FRM_OPDATA
        '
        Me.FRM_OPDATA.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_OPDATA.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_OPDATA.Controls.Add(Me.DAT_Q)
        Me.FRM_OPDATA.Controls.Add(Me.DAT_POUT)
        Me.FRM_OPDATA.Controls.Add(Me.UNIT_LST_QUS)
        Me.FRM_OPDATA.Controls.Add(Me.DAT_Z)
        Me.FRM_OPDATA.Controls.Add(Me.DAT_T)
        Me.FRM_OPDATA.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_OPDATA.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_OPDATA.Controls.Add(Me.DAT_PIN)
        Me.FRM_OPDATA.Controls.Add(Me.UNITS_POUT)
        Me.FRM_OPDATA.Controls.Add(Me.CALC_LBL_PIN)
        Me.FRM_OPDATA.Controls.Add(Me.CALC_LBL_Q)
        Me.FRM_OPDATA.Controls.Add(Me.CALC_LBL_POUT)
        Me.FRM_OPDATA.Controls.Add(Me.LBL_Z)
        Me.FRM_OPDATA.Controls.Add(Me.LBL_IN_T)
        Me.FRM_OPDATA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_OPDATA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_OPDATA.Location = New System.Drawing.Point(8, 4)
        Me.FRM_OPDATA.Name = "FRM_OPDATA"
        Me.FRM_OPDATA.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_OPDATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_OPDATA.Size = New System.Drawing.Size(617, 105)
        Me.FRM_OPDATA.TabIndex = 0
        Me.FRM_OPDATA.TabStop = False
        Me.FRM_OPDATA.Text = "Operating Data..."
        '
        'UNITS_POUT
        '
        Me.UNITS_POUT.AutoSize = True
        Me.UNITS_POUT.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_POUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_POUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_POUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_POUT.Location = New System.Drawing.Point(220, 72)
        Me.UNITS_POUT.Name = "UNITS_POUT"
        Me.UNITS_POUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_POUT.Size = New System.Drawing.Size(30, 14)
        Me.UNITS_POUT.TabIndex = 8
        Me.UNITS_POUT.Text = "units"
        '
        'LBL_Z
        '
        Me.LBL_Z.AutoSize = True
        Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z.Location = New System.Drawing.Point(324, 24)
        Me.LBL_Z.Name = "LBL_Z"
        Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
        Me.LBL_Z.TabIndex = 9
        Me.LBL_Z.Text = "Elevation:"
        '
        'LBL_IN_T
        '
        Me.LBL_IN_T.AutoSize = True
        Me.LBL_IN_T.BackColor = System.Drawing.Color.Transparent
        Me.LBL_IN_T.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_IN_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_IN_T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_IN_T.Location = New System.Drawing.Point(324, 48)
        Me.LBL_IN_T.Name = "LBL_IN_T"
        Me.LBL_IN_T.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_IN_T.Size = New System.Drawing.Size(92, 14)
        Me.LBL_IN_T.TabIndex = 12
        Me.LBL_IN_T.Text = "Inlet Temperature:"
        '
        'LBL_PDROP
        '
        Me.LBL_PDROP.AutoSize = True
        Me.LBL_PDROP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PDROP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PDROP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PDROP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PDROP.Location = New System.Drawing.Point(324, 48)
        Me.LBL_PDROP.Name = "LBL_PDROP"
        Me.LBL_PDROP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PDROP.Size = New System.Drawing.Size(80, 14)
        Me.LBL_PDROP.TabIndex = 13
        Me.LBL_PDROP.Text = "Pressure Drop:"
        '
        'FRM_VALDATA
        '
        Me.FRM_VALDATA.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_VALDATA.Controls.Add(Me.DAT_MAXTRIP)
        Me.FRM_VALDATA.Controls.Add(Me.LBL_MAXEFV)
        Me.FRM_VALDATA.Controls.Add(Me.DAT_QMAX_EFV)
        Me.FRM_VALDATA.Controls.Add(Me.LBL_EFVRATE)
        Me.FRM_VALDATA.Controls.Add(Me.LBL_MINEFV)
        Me.FRM_VALDATA.Controls.Add(Me.DAT_MINTRIP)
        Me.FRM_VALDATA.Controls.Add(Me.UNIT_LST_VELUS)
        Me.FRM_VALDATA.Controls.Add(Me.DAT_VELOUT)
        Me.FRM_VALDATA.Controls.Add(Me.DAT_DP)
        Me.FRM_VALDATA.Controls.Add(Me.LBL_PDROP)
        Me.FRM_VALDATA.Controls.Add(Me.LBL_VELOUT)
        Me.FRM_VALDATA.Controls.Add(Me.CMD_SEL_EFV)
        Me.FRM_VALDATA.Controls.Add(Me.CMD_EFV_INFO)
        Me.FRM_VALDATA.Controls.Add(Me.UNIT_LST_LUS)
        Me.FRM_VALDATA.Controls.Add(Me.DAT_EQL)
        Me.FRM_VALDATA.Controls.Add(Me.LST_EFV)
        Me.FRM_VALDATA.Controls.Add(Me.LBL_EQUIVL)
        Me.FRM_VALDATA.Controls.Add(Me.LBL_FITST)
        Me.FRM_VALDATA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_VALDATA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_VALDATA.Location = New System.Drawing.Point(8, 112)
        Me.FRM_VALDATA.Name = "FRM_VALDATA"
        Me.FRM_VALDATA.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_VALDATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_VALDATA.Size = New System.Drawing.Size(617, 129)
        Me.FRM_VALDATA.TabIndex = 1
        Me.FRM_VALDATA.TabStop = False
        Me.FRM_VALDATA.Text = "Excess Flow Valve Data..."
        '
        'LBL_MAXEFV
        '
        Me.LBL_MAXEFV.AutoSize = True
        Me.LBL_MAXEFV.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXEFV.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXEFV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXEFV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MAXEFV.Location = New System.Drawing.Point(16, 72)
        Me.LBL_MAXEFV.Name = "LBL_MAXEFV"
        Me.LBL_MAXEFV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXEFV.Size = New System.Drawing.Size(101, 14)
        Me.LBL_MAXEFV.TabIndex = 6
        Me.LBL_MAXEFV.Text = "Max EFV Trip Flow:"
        '
        'LBL_EFVRATE
        '
        Me.LBL_EFVRATE.AutoSize = True
        Me.LBL_EFVRATE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EFVRATE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EFVRATE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EFVRATE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EFVRATE.Location = New System.Drawing.Point(16, 96)
        Me.LBL_EFVRATE.Name = "LBL_EFVRATE"
        Me.LBL_EFVRATE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EFVRATE.Size = New System.Drawing.Size(95, 14)
        Me.LBL_EFVRATE.TabIndex = 8
        Me.LBL_EFVRATE.Text = "Max Bypass Rate:"
        '
        'LBL_MINEFV
        '
        Me.LBL_MINEFV.AutoSize = True
        Me.LBL_MINEFV.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MINEFV.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MINEFV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MINEFV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_MINEFV.Location = New System.Drawing.Point(16, 48)
        Me.LBL_MINEFV.Name = "LBL_MINEFV"
        Me.LBL_MINEFV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MINEFV.Size = New System.Drawing.Size(97, 14)
        Me.LBL_MINEFV.TabIndex = 4
        Me.LBL_MINEFV.Text = "Min EFV Trip Flow:"
        '
        'LBL_EQUIVL
        '
        Me.LBL_EQUIVL.AutoSize = True
        Me.LBL_EQUIVL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EQUIVL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EQUIVL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EQUIVL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EQUIVL.Location = New System.Drawing.Point(324, 24)
        Me.LBL_EQUIVL.Name = "LBL_EQUIVL"
        Me.LBL_EQUIVL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EQUIVL.Size = New System.Drawing.Size(95, 14)
        Me.LBL_EQUIVL.TabIndex = 10
        Me.LBL_EQUIVL.Text = "Equivalent Length:"
        '
        'LBL_FITST
        '
        Me.LBL_FITST.AutoSize = True
        Me.LBL_FITST.BackColor = System.Drawing.Color.Transparent
        Me.LBL_FITST.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_FITST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_FITST.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_FITST.Location = New System.Drawing.Point(16, 24)
        Me.LBL_FITST.Name = "LBL_FITST"
        Me.LBL_FITST.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_FITST.Size = New System.Drawing.Size(57, 14)
        Me.LBL_FITST.TabIndex = 0
        Me.LBL_FITST.Text = "Size/Type:"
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
        'CalcEFV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(633, 404)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.FRM_PIPE)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.FRM_OPDATA)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.CMD_BASE)
        Me.Controls.Add(Me.FRM_VALDATA)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(22, 72)
        Me.MaximizeBox = False
        Me.Name = "CalcEFV"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Excess Flow Valve Values..."
        Me.FRM_PIPE.ResumeLayout(False)
        Me.FRM_PIPE.PerformLayout()
        Me.FRM_OPDATA.ResumeLayout(False)
        Me.FRM_OPDATA.PerformLayout()
        Me.FRM_VALDATA.ResumeLayout(False)
        Me.FRM_VALDATA.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents DAT_MAXTRIP As System.Windows.Forms.TextBox
    Public WithEvents LBL_MAXEFV As System.Windows.Forms.Label
    Public WithEvents DAT_QMAX_EFV As System.Windows.Forms.TextBox
    Public WithEvents LBL_EFVRATE As System.Windows.Forms.Label
    Public WithEvents DAT_MINTRIP As System.Windows.Forms.TextBox
    Public WithEvents UNITS_POUT As System.Windows.Forms.Label
    Public WithEvents LBL_MINEFV As System.Windows.Forms.Label
    Public WithEvents LBL_EQN As System.Windows.Forms.Label
    Public WithEvents DAT_LST_EQ As System.Windows.Forms.ComboBox
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
