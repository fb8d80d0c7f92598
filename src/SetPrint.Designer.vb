<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetPrint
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
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
	Public WithEvents CK_BRDR As System.Windows.Forms.CheckBox
	Public WithEvents CK_PAGE As System.Windows.Forms.CheckBox
	Public WithEvents CK_LAND As System.Windows.Forms.CheckBox
	Public WithEvents DAT_COPY As System.Windows.Forms.TextBox
	Public WithEvents LST_PRNT As System.Windows.Forms.ComboBox
	Public WithEvents LBL_COPY As System.Windows.Forms.Label
	Public WithEvents LBL_PRNT As System.Windows.Forms.Label
	Public WithEvents FRM_OTHER As System.Windows.Forms.GroupBox
	Public WithEvents CMD_SETUP As System.Windows.Forms.Button
	Public WithEvents CMD_PRINT As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents CMD_SIZE As System.Windows.Forms.Button
	Public WithEvents CMD_NAME As System.Windows.Forms.Button
	Public WithEvents DAT_NAME As System.Windows.Forms.TextBox
	Public WithEvents DAT_SIZE As System.Windows.Forms.TextBox
	Public WithEvents LBL_FONT2 As System.Windows.Forms.Label
	Public WithEvents LBL_PTS As System.Windows.Forms.Label
	Public WithEvents LBL_FONT1 As System.Windows.Forms.Label
	Public WithEvents FRM_FONT As System.Windows.Forms.GroupBox
	Public WithEvents UNIT_LST_MARG As System.Windows.Forms.ComboBox
	Public WithEvents DAT_TM As System.Windows.Forms.TextBox
	Public WithEvents DAT_RM As System.Windows.Forms.TextBox
	Public WithEvents DAT_BM As System.Windows.Forms.TextBox
	Public WithEvents DAT_LM As System.Windows.Forms.TextBox
	Public WithEvents UNITS_BM As System.Windows.Forms.Label
	Public WithEvents UNITS_LM As System.Windows.Forms.Label
	Public WithEvents UNITS_RM As System.Windows.Forms.Label
	Public WithEvents LBL_BM As System.Windows.Forms.Label
	Public WithEvents LBL_LM As System.Windows.Forms.Label
	Public WithEvents LBL_TM As System.Windows.Forms.Label
	Public WithEvents LBL_RM As System.Windows.Forms.Label
	Public WithEvents FRM_PAGE As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SetPrint))
		Me.CMD_CLOSE = New System.Windows.Forms.Button()
		Me.CK_BRDR = New System.Windows.Forms.CheckBox()
		Me.CK_PAGE = New System.Windows.Forms.CheckBox()
		Me.CK_LAND = New System.Windows.Forms.CheckBox()
		Me.DAT_COPY = New System.Windows.Forms.TextBox()
		Me.LST_PRNT = New System.Windows.Forms.ComboBox()
		Me.CMD_SETUP = New System.Windows.Forms.Button()
		Me.CMD_PRINT = New System.Windows.Forms.Button()
		Me.CMD_CANCEL = New System.Windows.Forms.Button()
		Me.CMD_SIZE = New System.Windows.Forms.Button()
		Me.CMD_NAME = New System.Windows.Forms.Button()
		Me.DAT_NAME = New System.Windows.Forms.TextBox()
		Me.DAT_SIZE = New System.Windows.Forms.TextBox()
		Me.UNIT_LST_MARG = New System.Windows.Forms.ComboBox()
		Me.DAT_TM = New System.Windows.Forms.TextBox()
		Me.DAT_RM = New System.Windows.Forms.TextBox()
		Me.DAT_BM = New System.Windows.Forms.TextBox()
		Me.DAT_LM = New System.Windows.Forms.TextBox()
		Me.CMD_HELP = New System.Windows.Forms.Button()
		Me.FRM_OTHER = New System.Windows.Forms.GroupBox()
		Me.LBL_LN_0 = New System.Windows.Forms.Label()
		Me.LBL_COPY = New System.Windows.Forms.Label()
		Me.LBL_PRNT = New System.Windows.Forms.Label()
		Me.FRM_FONT = New System.Windows.Forms.GroupBox()
		Me.LBL_FONT2 = New System.Windows.Forms.Label()
		Me.LBL_PTS = New System.Windows.Forms.Label()
		Me.LBL_FONT1 = New System.Windows.Forms.Label()
		Me.FRM_PAGE = New System.Windows.Forms.GroupBox()
		Me.UNITS_BM = New System.Windows.Forms.Label()
		Me.UNITS_LM = New System.Windows.Forms.Label()
		Me.UNITS_RM = New System.Windows.Forms.Label()
		Me.LBL_BM = New System.Windows.Forms.Label()
		Me.LBL_LM = New System.Windows.Forms.Label()
		Me.LBL_TM = New System.Windows.Forms.Label()
		Me.LBL_RM = New System.Windows.Forms.Label()
		Me.FRM_OTHER.SuspendLayout()
		Me.FRM_FONT.SuspendLayout()
		Me.FRM_PAGE.SuspendLayout()
		Me.SuspendLayout()
		' 
		' CMD_CLOSE
		' 
		Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLOSE.Location = New System.Drawing.Point(328, 316)
		Me.CMD_CLOSE.Name = "CMD_CLOSE"
		Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLOSE.Size = New System.Drawing.Size(157, 25)
		Me.CMD_CLOSE.TabIndex = 16
		Me.CMD_CLOSE.Text = "&Close"
		Me.CMD_CLOSE.UseVisualStyleBackColor = False
		' 
		' CK_BRDR
		' 
		Me.CK_BRDR.BackColor = System.Drawing.SystemColors.Control
		Me.CK_BRDR.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.CK_BRDR.Cursor = System.Windows.Forms.Cursors.Default
		Me.CK_BRDR.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.CK_BRDR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CK_BRDR.Location = New System.Drawing.Point(340, 12)
		Me.CK_BRDR.Name = "CK_BRDR"
		Me.CK_BRDR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CK_BRDR.Size = New System.Drawing.Size(93, 21)
		Me.CK_BRDR.TabIndex = 3
		Me.CK_BRDR.Text = "Print Border:"
		Me.CK_BRDR.UseVisualStyleBackColor = False
		' 
		' CK_PAGE
		' 
		Me.CK_PAGE.BackColor = System.Drawing.SystemColors.Control
		Me.CK_PAGE.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.CK_PAGE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CK_PAGE.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.CK_PAGE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CK_PAGE.Location = New System.Drawing.Point(328, 56)
		Me.CK_PAGE.Name = "CK_PAGE"
		Me.CK_PAGE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CK_PAGE.Size = New System.Drawing.Size(105, 16)
		Me.CK_PAGE.TabIndex = 5
		Me.CK_PAGE.Text = "Collate Pages:"
		Me.CK_PAGE.UseVisualStyleBackColor = False
		Me.CK_PAGE.Visible = False
		' 
		' CK_LAND
		' 
		Me.CK_LAND.BackColor = System.Drawing.SystemColors.Control
		Me.CK_LAND.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.CK_LAND.Cursor = System.Windows.Forms.Cursors.Default
		Me.CK_LAND.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.CK_LAND.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CK_LAND.Location = New System.Drawing.Point(287, 35)
		Me.CK_LAND.Name = "CK_LAND"
		Me.CK_LAND.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CK_LAND.Size = New System.Drawing.Size(146, 16)
		Me.CK_LAND.TabIndex = 4
		Me.CK_LAND.Text = "Landscape Orientation:"
		Me.CK_LAND.UseVisualStyleBackColor = False
		' 
		' DAT_COPY
		' 
		Me.DAT_COPY.AcceptsReturn = True
		Me.DAT_COPY.BackColor = System.Drawing.Color.White
		Me.DAT_COPY.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_COPY.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.DAT_COPY.ForeColor = System.Drawing.Color.Black
		Me.DAT_COPY.Location = New System.Drawing.Point(124, 16)
		Me.DAT_COPY.MaxLength = 0
		Me.DAT_COPY.Multiline = True
		Me.DAT_COPY.Name = "DAT_COPY"
		Me.DAT_COPY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_COPY.Size = New System.Drawing.Size(81, 22)
		Me.DAT_COPY.TabIndex = 1
		Me.DAT_COPY.Text = " "
		' 
		' LST_PRNT
		' 
		Me.LST_PRNT.BackColor = System.Drawing.SystemColors.Window
		Me.LST_PRNT.Cursor = System.Windows.Forms.Cursors.Default
		Me.LST_PRNT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.LST_PRNT.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.LST_PRNT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LST_PRNT.Location = New System.Drawing.Point(16, 84)
		Me.LST_PRNT.Name = "LST_PRNT"
		Me.LST_PRNT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LST_PRNT.Size = New System.Drawing.Size(445, 22)
		Me.LST_PRNT.Sorted = True
		Me.LST_PRNT.TabIndex = 7
		' 
		' CMD_SETUP
		' 
		Me.CMD_SETUP.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SETUP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SETUP.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.CMD_SETUP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SETUP.Location = New System.Drawing.Point(8, 288)
		Me.CMD_SETUP.Name = "CMD_SETUP"
		Me.CMD_SETUP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SETUP.Size = New System.Drawing.Size(237, 25)
		Me.CMD_SETUP.TabIndex = 12
		Me.CMD_SETUP.Text = "Printer &Setup"
		Me.CMD_SETUP.UseVisualStyleBackColor = False
		' 
		' CMD_PRINT
		' 
		Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_PRINT.Location = New System.Drawing.Point(168, 316)
		Me.CMD_PRINT.Name = "CMD_PRINT"
		Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_PRINT.Size = New System.Drawing.Size(156, 25)
		Me.CMD_PRINT.TabIndex = 15
		Me.CMD_PRINT.Text = "&Print"
		Me.CMD_PRINT.UseVisualStyleBackColor = False
		' 
		' CMD_CANCEL
		' 
		Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 316)
		Me.CMD_CANCEL.Name = "CMD_CANCEL"
		Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CANCEL.Size = New System.Drawing.Size(156, 25)
		Me.CMD_CANCEL.TabIndex = 14
		Me.CMD_CANCEL.Text = "Ca&ncel"
		Me.CMD_CANCEL.UseVisualStyleBackColor = False
		' 
		' CMD_SIZE
		' 
		Me.CMD_SIZE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SIZE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SIZE.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.CMD_SIZE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SIZE.Location = New System.Drawing.Point(319, 24)
		Me.CMD_SIZE.Name = "CMD_SIZE"
		Me.CMD_SIZE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SIZE.Size = New System.Drawing.Size(15, 20)
		Me.CMD_SIZE.TabIndex = 4
		Me.CMD_SIZE.Text = "?"
		Me.CMD_SIZE.UseVisualStyleBackColor = False
		' 
		' CMD_NAME
		' 
		Me.CMD_NAME.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_NAME.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_NAME.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.CMD_NAME.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_NAME.Location = New System.Drawing.Point(95, 24)
		Me.CMD_NAME.Name = "CMD_NAME"
		Me.CMD_NAME.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_NAME.Size = New System.Drawing.Size(15, 20)
		Me.CMD_NAME.TabIndex = 1
		Me.CMD_NAME.Text = "?"
		Me.CMD_NAME.UseVisualStyleBackColor = False
		' 
		' DAT_NAME
		' 
		Me.DAT_NAME.AcceptsReturn = True
		Me.DAT_NAME.BackColor = System.Drawing.Color.Yellow
		Me.DAT_NAME.Cursor = System.Windows.Forms.Cursors.Arrow
		Me.DAT_NAME.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.DAT_NAME.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_NAME.Location = New System.Drawing.Point(112, 24)
		Me.DAT_NAME.MaxLength = 0
		Me.DAT_NAME.Multiline = True
		Me.DAT_NAME.Name = "DAT_NAME"
		Me.DAT_NAME.ReadOnly = True
		Me.DAT_NAME.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_NAME.Size = New System.Drawing.Size(149, 22)
		Me.DAT_NAME.TabIndex = 2
		Me.DAT_NAME.TabStop = False
		Me.DAT_NAME.Text = " "
		' 
		' DAT_SIZE
		' 
		Me.DAT_SIZE.AcceptsReturn = True
		Me.DAT_SIZE.BackColor = System.Drawing.Color.Yellow
		Me.DAT_SIZE.Cursor = System.Windows.Forms.Cursors.Arrow
		Me.DAT_SIZE.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.DAT_SIZE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_SIZE.Location = New System.Drawing.Point(336, 24)
		Me.DAT_SIZE.MaxLength = 0
		Me.DAT_SIZE.Multiline = True
		Me.DAT_SIZE.Name = "DAT_SIZE"
		Me.DAT_SIZE.ReadOnly = True
		Me.DAT_SIZE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_SIZE.Size = New System.Drawing.Size(41, 22)
		Me.DAT_SIZE.TabIndex = 5
		Me.DAT_SIZE.TabStop = False
		Me.DAT_SIZE.Text = " "
		' 
		' UNIT_LST_MARG
		' 
		Me.UNIT_LST_MARG.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_MARG.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_MARG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_MARG.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.UNIT_LST_MARG.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_MARG.Location = New System.Drawing.Point(156, 20)
		Me.UNIT_LST_MARG.Name = "UNIT_LST_MARG"
		Me.UNIT_LST_MARG.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_MARG.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_MARG.TabIndex = 2
		' 
		' DAT_TM
		' 
		Me.DAT_TM.AcceptsReturn = True
		Me.DAT_TM.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_TM.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_TM.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.DAT_TM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_TM.Location = New System.Drawing.Point(112, 20)
		Me.DAT_TM.MaxLength = 0
		Me.DAT_TM.Multiline = True
		Me.DAT_TM.Name = "DAT_TM"
		Me.DAT_TM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_TM.Size = New System.Drawing.Size(41, 22)
		Me.DAT_TM.TabIndex = 1
		Me.DAT_TM.Text = " "
		' 
		' DAT_RM
		' 
		Me.DAT_RM.AcceptsReturn = True
		Me.DAT_RM.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_RM.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_RM.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.DAT_RM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_RM.Location = New System.Drawing.Point(336, 44)
		Me.DAT_RM.MaxLength = 0
		Me.DAT_RM.Multiline = True
		Me.DAT_RM.Name = "DAT_RM"
		Me.DAT_RM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_RM.Size = New System.Drawing.Size(41, 22)
		Me.DAT_RM.TabIndex = 10
		Me.DAT_RM.Text = " "
		' 
		' DAT_BM
		' 
		Me.DAT_BM.AcceptsReturn = True
		Me.DAT_BM.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_BM.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_BM.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.DAT_BM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_BM.Location = New System.Drawing.Point(112, 44)
		Me.DAT_BM.MaxLength = 0
		Me.DAT_BM.Multiline = True
		Me.DAT_BM.Name = "DAT_BM"
		Me.DAT_BM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_BM.Size = New System.Drawing.Size(41, 22)
		Me.DAT_BM.TabIndex = 4
		Me.DAT_BM.Text = " "
		' 
		' DAT_LM
		' 
		Me.DAT_LM.AcceptsReturn = True
		Me.DAT_LM.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_LM.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_LM.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.DAT_LM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_LM.Location = New System.Drawing.Point(336, 20)
		Me.DAT_LM.MaxLength = 0
		Me.DAT_LM.Multiline = True
		Me.DAT_LM.Name = "DAT_LM"
		Me.DAT_LM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_LM.Size = New System.Drawing.Size(41, 22)
		Me.DAT_LM.TabIndex = 7
		Me.DAT_LM.Text = " "
		' 
		' CMD_HELP
		' 
		Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_HELP.Location = New System.Drawing.Point(249, 288)
		Me.CMD_HELP.Name = "CMD_HELP"
		Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_HELP.Size = New System.Drawing.Size(236, 25)
		Me.CMD_HELP.TabIndex = 13
		Me.CMD_HELP.Text = "&Help"
		Me.CMD_HELP.UseVisualStyleBackColor = False
		' 
		' FRM_OTHER
		' 
		Me.FRM_OTHER.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_OTHER.Controls.Add(Me.LBL_LN_0)
		Me.FRM_OTHER.Controls.Add(Me.CK_BRDR)
		Me.FRM_OTHER.Controls.Add(Me.CK_PAGE)
		Me.FRM_OTHER.Controls.Add(Me.CK_LAND)
		Me.FRM_OTHER.Controls.Add(Me.DAT_COPY)
		Me.FRM_OTHER.Controls.Add(Me.LST_PRNT)
		Me.FRM_OTHER.Controls.Add(Me.LBL_COPY)
		Me.FRM_OTHER.Controls.Add(Me.LBL_PRNT)
		Me.FRM_OTHER.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.FRM_OTHER.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_OTHER.Location = New System.Drawing.Point(8, 156)
		Me.FRM_OTHER.Name = "FRM_OTHER"
		Me.FRM_OTHER.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_OTHER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_OTHER.Size = New System.Drawing.Size(477, 125)
		Me.FRM_OTHER.TabIndex = 2
		Me.FRM_OTHER.TabStop = False
		Me.FRM_OTHER.Text = "Other Settings..."
		' 
		' LBL_LN_0
		' 
		Me.LBL_LN_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LBL_LN_0.Location = New System.Drawing.Point(236, 16)
		Me.LBL_LN_0.Name = "LBL_LN_0"
		Me.LBL_LN_0.Size = New System.Drawing.Size(1, 56)
		Me.LBL_LN_0.TabIndex = 2
		Me.LBL_LN_0.Text = "Label1"
		' 
		' LBL_COPY
		' 
		Me.LBL_COPY.AutoSize = True
		Me.LBL_COPY.BackColor = System.Drawing.SystemColors.Control
		Me.LBL_COPY.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_COPY.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.LBL_COPY.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_COPY.Location = New System.Drawing.Point(16, 21)
		Me.LBL_COPY.Name = "LBL_COPY"
		Me.LBL_COPY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_COPY.Size = New System.Drawing.Size(98, 14)
		Me.LBL_COPY.TabIndex = 0
		Me.LBL_COPY.Text = "Number Of Copies:"
		' 
		' LBL_PRNT
		' 
		Me.LBL_PRNT.AutoSize = True
		Me.LBL_PRNT.BackColor = System.Drawing.SystemColors.Control
		Me.LBL_PRNT.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_PRNT.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.LBL_PRNT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_PRNT.Location = New System.Drawing.Point(16, 68)
		Me.LBL_PRNT.Name = "LBL_PRNT"
		Me.LBL_PRNT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_PRNT.Size = New System.Drawing.Size(46, 14)
		Me.LBL_PRNT.TabIndex = 6
		Me.LBL_PRNT.Text = "Printer..."
		' 
		' FRM_FONT
		' 
		Me.FRM_FONT.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_FONT.Controls.Add(Me.CMD_SIZE)
		Me.FRM_FONT.Controls.Add(Me.CMD_NAME)
		Me.FRM_FONT.Controls.Add(Me.DAT_NAME)
		Me.FRM_FONT.Controls.Add(Me.DAT_SIZE)
		Me.FRM_FONT.Controls.Add(Me.LBL_FONT2)
		Me.FRM_FONT.Controls.Add(Me.LBL_PTS)
		Me.FRM_FONT.Controls.Add(Me.LBL_FONT1)
		Me.FRM_FONT.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.FRM_FONT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_FONT.Location = New System.Drawing.Point(8, 88)
		Me.FRM_FONT.Name = "FRM_FONT"
		Me.FRM_FONT.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_FONT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_FONT.Size = New System.Drawing.Size(477, 65)
		Me.FRM_FONT.TabIndex = 1
		Me.FRM_FONT.TabStop = False
		Me.FRM_FONT.Text = "&Font Settings..."
		' 
		' LBL_FONT2
		' 
		Me.LBL_FONT2.AutoSize = True
		Me.LBL_FONT2.BackColor = System.Drawing.Color.Transparent
		Me.LBL_FONT2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_FONT2.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.LBL_FONT2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_FONT2.Location = New System.Drawing.Point(284, 28)
		Me.LBL_FONT2.Name = "LBL_FONT2"
		Me.LBL_FONT2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_FONT2.Size = New System.Drawing.Size(31, 14)
		Me.LBL_FONT2.TabIndex = 3
		Me.LBL_FONT2.Text = "Size:"
		' 
		' LBL_PTS
		' 
		Me.LBL_PTS.AutoSize = True
		Me.LBL_PTS.BackColor = System.Drawing.Color.Transparent
		Me.LBL_PTS.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_PTS.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.LBL_PTS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_PTS.Location = New System.Drawing.Point(384, 28)
		Me.LBL_PTS.Name = "LBL_PTS"
		Me.LBL_PTS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_PTS.Size = New System.Drawing.Size(36, 14)
		Me.LBL_PTS.TabIndex = 6
		Me.LBL_PTS.Text = "Points"
		' 
		' LBL_FONT1
		' 
		Me.LBL_FONT1.AutoSize = True
		Me.LBL_FONT1.BackColor = System.Drawing.Color.Transparent
		Me.LBL_FONT1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_FONT1.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.LBL_FONT1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_FONT1.Location = New System.Drawing.Point(16, 28)
		Me.LBL_FONT1.Name = "LBL_FONT1"
		Me.LBL_FONT1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_FONT1.Size = New System.Drawing.Size(37, 14)
		Me.LBL_FONT1.TabIndex = 0
		Me.LBL_FONT1.Text = "Name:"
		' 
		' FRM_PAGE
		' 
		Me.FRM_PAGE.BackColor = System.Drawing.SystemColors.Control
		Me.FRM_PAGE.Controls.Add(Me.UNIT_LST_MARG)
		Me.FRM_PAGE.Controls.Add(Me.DAT_TM)
		Me.FRM_PAGE.Controls.Add(Me.DAT_RM)
		Me.FRM_PAGE.Controls.Add(Me.DAT_BM)
		Me.FRM_PAGE.Controls.Add(Me.DAT_LM)
		Me.FRM_PAGE.Controls.Add(Me.UNITS_BM)
		Me.FRM_PAGE.Controls.Add(Me.UNITS_LM)
		Me.FRM_PAGE.Controls.Add(Me.UNITS_RM)
		Me.FRM_PAGE.Controls.Add(Me.LBL_BM)
		Me.FRM_PAGE.Controls.Add(Me.LBL_LM)
		Me.FRM_PAGE.Controls.Add(Me.LBL_TM)
		Me.FRM_PAGE.Controls.Add(Me.LBL_RM)
		Me.FRM_PAGE.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.FRM_PAGE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM_PAGE.Location = New System.Drawing.Point(8, 4)
		Me.FRM_PAGE.Name = "FRM_PAGE"
		Me.FRM_PAGE.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM_PAGE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM_PAGE.Size = New System.Drawing.Size(477, 82)
		Me.FRM_PAGE.TabIndex = 0
		Me.FRM_PAGE.TabStop = False
		Me.FRM_PAGE.Text = "&Page Layout..."
		' 
		' UNITS_BM
		' 
		Me.UNITS_BM.AutoSize = True
		Me.UNITS_BM.BackColor = System.Drawing.Color.Transparent
		Me.UNITS_BM.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNITS_BM.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.UNITS_BM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITS_BM.Location = New System.Drawing.Point(160, 48)
		Me.UNITS_BM.Name = "UNITS_BM"
		Me.UNITS_BM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNITS_BM.Size = New System.Drawing.Size(31, 14)
		Me.UNITS_BM.TabIndex = 5
		Me.UNITS_BM.Text = "Units"
		' 
		' UNITS_LM
		' 
		Me.UNITS_LM.AutoSize = True
		Me.UNITS_LM.BackColor = System.Drawing.Color.Transparent
		Me.UNITS_LM.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNITS_LM.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.UNITS_LM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITS_LM.Location = New System.Drawing.Point(384, 24)
		Me.UNITS_LM.Name = "UNITS_LM"
		Me.UNITS_LM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNITS_LM.Size = New System.Drawing.Size(31, 14)
		Me.UNITS_LM.TabIndex = 8
		Me.UNITS_LM.Text = "Units"
		' 
		' UNITS_RM
		' 
		Me.UNITS_RM.AutoSize = True
		Me.UNITS_RM.BackColor = System.Drawing.Color.Transparent
		Me.UNITS_RM.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNITS_RM.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.UNITS_RM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITS_RM.Location = New System.Drawing.Point(384, 48)
		Me.UNITS_RM.Name = "UNITS_RM"
		Me.UNITS_RM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNITS_RM.Size = New System.Drawing.Size(31, 14)
		Me.UNITS_RM.TabIndex = 11
		Me.UNITS_RM.Text = "Units"
		' 
		' LBL_BM
		' 
		Me.LBL_BM.AutoSize = True
		Me.LBL_BM.BackColor = System.Drawing.Color.Transparent
		Me.LBL_BM.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_BM.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.LBL_BM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_BM.Location = New System.Drawing.Point(16, 48)
		Me.LBL_BM.Name = "LBL_BM"
		Me.LBL_BM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_BM.Size = New System.Drawing.Size(78, 14)
		Me.LBL_BM.TabIndex = 3
		Me.LBL_BM.Tag = " "
		Me.LBL_BM.Text = "Bottom Margin:"
		' 
		' LBL_LM
		' 
		Me.LBL_LM.AutoSize = True
		Me.LBL_LM.BackColor = System.Drawing.Color.Transparent
		Me.LBL_LM.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_LM.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.LBL_LM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_LM.Location = New System.Drawing.Point(256, 24)
		Me.LBL_LM.Name = "LBL_LM"
		Me.LBL_LM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_LM.Size = New System.Drawing.Size(64, 14)
		Me.LBL_LM.TabIndex = 6
		Me.LBL_LM.Text = "Left Margin:"
		' 
		' LBL_TM
		' 
		Me.LBL_TM.AutoSize = True
		Me.LBL_TM.BackColor = System.Drawing.Color.Transparent
		Me.LBL_TM.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_TM.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.LBL_TM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_TM.Location = New System.Drawing.Point(16, 24)
		Me.LBL_TM.Name = "LBL_TM"
		Me.LBL_TM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_TM.Size = New System.Drawing.Size(62, 14)
		Me.LBL_TM.TabIndex = 0
		Me.LBL_TM.Text = "Top Margin:"
		' 
		' LBL_RM
		' 
		Me.LBL_RM.AutoSize = True
		Me.LBL_RM.BackColor = System.Drawing.Color.Transparent
		Me.LBL_RM.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_RM.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.LBL_RM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_RM.Location = New System.Drawing.Point(256, 48)
		Me.LBL_RM.Name = "LBL_RM"
		Me.LBL_RM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_RM.Size = New System.Drawing.Size(69, 14)
		Me.LBL_RM.TabIndex = 9
		Me.LBL_RM.Text = "Right Margin:"
		' 
		' SetPrint
		' 
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7F, 14F)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(494, 363)
		Me.ControlBox = False
		Me.Controls.Add(Me.CMD_HELP)
		Me.Controls.Add(Me.CMD_CLOSE)
		Me.Controls.Add(Me.FRM_OTHER)
		Me.Controls.Add(Me.CMD_SETUP)
		Me.Controls.Add(Me.CMD_PRINT)
		Me.Controls.Add(Me.CMD_CANCEL)
		Me.Controls.Add(Me.FRM_FONT)
		Me.Controls.Add(Me.FRM_PAGE)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.ForeColor = System.Drawing.Color.Black
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = DirectCast(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(86, 79)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "SetPrint"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Text = "Print Setttings"
		Me.FRM_OTHER.ResumeLayout(False)
		Me.FRM_OTHER.PerformLayout()
		Me.FRM_FONT.ResumeLayout(False)
		Me.FRM_FONT.PerformLayout()
		Me.FRM_PAGE.ResumeLayout(False)
		Me.FRM_PAGE.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents CMD_HELP As System.Windows.Forms.Button
	Friend WithEvents LBL_LN_0 As System.Windows.Forms.Label
#End Region
End Class
