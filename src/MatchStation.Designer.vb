<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MatchStation
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = LantaNia
		LantaNia.Show()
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
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
	Public WithEvents CMD_PRINT As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents CMD_OPEN As System.Windows.Forms.Button
	Public WithEvents CMD_SAVE As System.Windows.Forms.Button
	Public WithEvents CMD_BASE As System.Windows.Forms.Button
	Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
	Public WithEvents CMD_HELP As System.Windows.Forms.Button
	Public WithEvents CMD_NOTE As System.Windows.Forms.Button
	Public WithEvents UNIT_LST_PUS_IN As System.Windows.Forms.ComboBox
	Public WithEvents CMD_LIST_ALL As System.Windows.Forms.Button
	Public WithEvents DAT_MAX_INP As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_PUS_OUT As System.Windows.Forms.ComboBox
	Public WithEvents LST_TYPE As System.Windows.Forms.ComboBox
	Public WithEvents CMD_LIST_MATCH As System.Windows.Forms.Button
	Public WithEvents UNIT_LST_QUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_MAXQ As System.Windows.Forms.TextBox
	Public WithEvents DAT_OUTP As System.Windows.Forms.TextBox
	Public WithEvents DAT_MIN_INP As System.Windows.Forms.TextBox
	Public WithEvents LBL_MAX_INP As System.Windows.Forms.Label
	Public WithEvents UNITS_PUS As System.Windows.Forms.Label
	Public WithEvents LBL_MIN_INP As System.Windows.Forms.Label
	Public WithEvents LBL_MAXQ As System.Windows.Forms.Label
	Public WithEvents LBL_OUTP As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MatchStation))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_BASE = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.UNIT_LST_PUS_IN = New System.Windows.Forms.ComboBox()
        Me.CMD_LIST_ALL = New System.Windows.Forms.Button()
        Me.DAT_MAX_INP = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_PUS_OUT = New System.Windows.Forms.ComboBox()
        Me.LST_TYPE = New System.Windows.Forms.ComboBox()
        Me.CMD_LIST_MATCH = New System.Windows.Forms.Button()
        Me.UNIT_LST_QUS = New System.Windows.Forms.ComboBox()
        Me.DAT_MAXQ = New System.Windows.Forms.TextBox()
        Me.DAT_OUTP = New System.Windows.Forms.TextBox()
        Me.DAT_MIN_INP = New System.Windows.Forms.TextBox()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.GRD_STA = New System.Windows.Forms.DataGridView()
        Me.LBL_MAX_INP = New System.Windows.Forms.Label()
        Me.UNITS_PUS = New System.Windows.Forms.Label()
        Me.LBL_MIN_INP = New System.Windows.Forms.Label()
        Me.LBL_MAXQ = New System.Windows.Forms.Label()
        Me.LBL_OUTP = New System.Windows.Forms.Label()
        Me.FRM_CONFIG = New System.Windows.Forms.GroupBox()
        Me.FRM_DATA = New System.Windows.Forms.GroupBox()
        Me.FRM_GRD = New System.Windows.Forms.GroupBox()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.GRD_STA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FRM_CONFIG.SuspendLayout()
        Me.FRM_DATA.SuspendLayout()
        Me.FRM_GRD.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_CLOSE
        '
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(564, 388)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(108, 25)
        Me.CMD_CLOSE.TabIndex = 11
        Me.CMD_CLOSE.Text = "&Close"
        Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        '
        'CMD_PRINT
        '
        Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PRINT.Location = New System.Drawing.Point(425, 388)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(135, 25)
        Me.CMD_PRINT.TabIndex = 10
        Me.CMD_PRINT.Text = "&Print"
        Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print The Current Data & Results")
        Me.CMD_PRINT.UseVisualStyleBackColor = False
        '
        'CMD_CANCEL
        '
        Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 388)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(135, 25)
        Me.CMD_CANCEL.TabIndex = 7
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(147, 388)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(135, 25)
        Me.CMD_OPEN.TabIndex = 8
        Me.CMD_OPEN.Text = "&Open"
        Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
        Me.CMD_OPEN.UseVisualStyleBackColor = False
        '
        'CMD_SAVE
        '
        Me.CMD_SAVE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SAVE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SAVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SAVE.Location = New System.Drawing.Point(286, 388)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(135, 25)
        Me.CMD_SAVE.TabIndex = 9
        Me.CMD_SAVE.Text = "&Save"
        Me.TT.SetToolTip(Me.CMD_SAVE, "Click To Save The Current Data To A File")
        Me.CMD_SAVE.UseVisualStyleBackColor = False
        '
        'CMD_BASE
        '
        Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BASE.Location = New System.Drawing.Point(8, 360)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(170, 25)
        Me.CMD_BASE.TabIndex = 3
        Me.CMD_BASE.Text = "&Base Conditions"
        Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
        Me.CMD_BASE.UseVisualStyleBackColor = False
        '
        'CMD_CLEAR
        '
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(182, 360)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(170, 25)
        Me.CMD_CLEAR.TabIndex = 4
        Me.CMD_CLEAR.Text = "Clea&r"
        Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
        Me.CMD_CLEAR.UseVisualStyleBackColor = False
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(356, 360)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(170, 25)
        Me.CMD_HELP.TabIndex = 5
        Me.CMD_HELP.Text = "&Help"
        Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
        Me.CMD_HELP.UseVisualStyleBackColor = False
        '
        'CMD_NOTE
        '
        Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NOTE.Location = New System.Drawing.Point(530, 360)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(171, 25)
        Me.CMD_NOTE.TabIndex = 6
        Me.CMD_NOTE.Text = "No&tes"
        Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
        Me.CMD_NOTE.UseVisualStyleBackColor = False
        '
        'UNIT_LST_PUS_IN
        '
        Me.UNIT_LST_PUS_IN.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS_IN.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS_IN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS_IN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS_IN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS_IN.Location = New System.Drawing.Point(244, 44)
        Me.UNIT_LST_PUS_IN.Name = "UNIT_LST_PUS_IN"
        Me.UNIT_LST_PUS_IN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS_IN.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS_IN.Sorted = True
        Me.UNIT_LST_PUS_IN.TabIndex = 5
        Me.TT.SetToolTip(Me.UNIT_LST_PUS_IN, "Dimensional Units - Select A Unit From The List")
        '
        'CMD_LIST_ALL
        '
        Me.CMD_LIST_ALL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_LIST_ALL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_LIST_ALL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_LIST_ALL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_LIST_ALL.Location = New System.Drawing.Point(348, 20)
        Me.CMD_LIST_ALL.Name = "CMD_LIST_ALL"
        Me.CMD_LIST_ALL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_LIST_ALL.Size = New System.Drawing.Size(328, 25)
        Me.CMD_LIST_ALL.TabIndex = 1
        Me.CMD_LIST_ALL.Text = "List &All Stations"
        Me.TT.SetToolTip(Me.CMD_LIST_ALL, "Click To Display All Stations Associated With The Selected Type")
        Me.CMD_LIST_ALL.UseVisualStyleBackColor = False
        '
        'DAT_MAX_INP
        '
        Me.DAT_MAX_INP.AcceptsReturn = True
        Me.DAT_MAX_INP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_MAX_INP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAX_INP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAX_INP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAX_INP.Location = New System.Drawing.Point(160, 68)
        Me.DAT_MAX_INP.MaxLength = 0
        Me.DAT_MAX_INP.Multiline = True
        Me.DAT_MAX_INP.Name = "DAT_MAX_INP"
        Me.DAT_MAX_INP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAX_INP.Size = New System.Drawing.Size(81, 22)
        Me.DAT_MAX_INP.TabIndex = 7
        Me.TT.SetToolTip(Me.DAT_MAX_INP, "Type A Value")
        '
        'UNIT_LST_PUS_OUT
        '
        Me.UNIT_LST_PUS_OUT.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS_OUT.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS_OUT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS_OUT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS_OUT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS_OUT.Location = New System.Drawing.Point(580, 20)
        Me.UNIT_LST_PUS_OUT.Name = "UNIT_LST_PUS_OUT"
        Me.UNIT_LST_PUS_OUT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS_OUT.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS_OUT.Sorted = True
        Me.UNIT_LST_PUS_OUT.TabIndex = 11
        Me.TT.SetToolTip(Me.UNIT_LST_PUS_OUT, "Dimensional Units - Select A Unit From The List")
        '
        'LST_TYPE
        '
        Me.LST_TYPE.BackColor = System.Drawing.SystemColors.Window
        Me.LST_TYPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_TYPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_TYPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_TYPE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_TYPE.Location = New System.Drawing.Point(16, 20)
        Me.LST_TYPE.Name = "LST_TYPE"
        Me.LST_TYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_TYPE.Size = New System.Drawing.Size(661, 22)
        Me.LST_TYPE.TabIndex = 0
        Me.TT.SetToolTip(Me.LST_TYPE, "Select An Item From The List")
        '
        'CMD_LIST_MATCH
        '
        Me.CMD_LIST_MATCH.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_LIST_MATCH.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_LIST_MATCH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_LIST_MATCH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_LIST_MATCH.Location = New System.Drawing.Point(16, 20)
        Me.CMD_LIST_MATCH.Name = "CMD_LIST_MATCH"
        Me.CMD_LIST_MATCH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_LIST_MATCH.Size = New System.Drawing.Size(328, 25)
        Me.CMD_LIST_MATCH.TabIndex = 0
        Me.CMD_LIST_MATCH.Text = "List &Matching Stations"
        Me.TT.SetToolTip(Me.CMD_LIST_MATCH, "Click To Display The Matching Stations")
        Me.CMD_LIST_MATCH.UseVisualStyleBackColor = False
        '
        'UNIT_LST_QUS
        '
        Me.UNIT_LST_QUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_QUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_QUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_QUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_QUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_QUS.Location = New System.Drawing.Point(244, 20)
        Me.UNIT_LST_QUS.Name = "UNIT_LST_QUS"
        Me.UNIT_LST_QUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_QUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_QUS.Sorted = True
        Me.UNIT_LST_QUS.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_QUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_MAXQ
        '
        Me.DAT_MAXQ.AcceptsReturn = True
        Me.DAT_MAXQ.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_MAXQ.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MAXQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MAXQ.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MAXQ.Location = New System.Drawing.Point(160, 20)
        Me.DAT_MAXQ.MaxLength = 0
        Me.DAT_MAXQ.Multiline = True
        Me.DAT_MAXQ.Name = "DAT_MAXQ"
        Me.DAT_MAXQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MAXQ.Size = New System.Drawing.Size(81, 22)
        Me.DAT_MAXQ.TabIndex = 1
        Me.DAT_MAXQ.Text = " "
        Me.TT.SetToolTip(Me.DAT_MAXQ, "Type A Value")
        '
        'DAT_OUTP
        '
        Me.DAT_OUTP.AcceptsReturn = True
        Me.DAT_OUTP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_OUTP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_OUTP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_OUTP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_OUTP.Location = New System.Drawing.Point(496, 20)
        Me.DAT_OUTP.MaxLength = 0
        Me.DAT_OUTP.Multiline = True
        Me.DAT_OUTP.Name = "DAT_OUTP"
        Me.DAT_OUTP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_OUTP.Size = New System.Drawing.Size(81, 22)
        Me.DAT_OUTP.TabIndex = 10
        Me.TT.SetToolTip(Me.DAT_OUTP, "Type A Value")
        '
        'DAT_MIN_INP
        '
        Me.DAT_MIN_INP.AcceptsReturn = True
        Me.DAT_MIN_INP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_MIN_INP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_MIN_INP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_MIN_INP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_MIN_INP.Location = New System.Drawing.Point(160, 44)
        Me.DAT_MIN_INP.MaxLength = 0
        Me.DAT_MIN_INP.Multiline = True
        Me.DAT_MIN_INP.Name = "DAT_MIN_INP"
        Me.DAT_MIN_INP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_MIN_INP.Size = New System.Drawing.Size(81, 22)
        Me.DAT_MIN_INP.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_MIN_INP, "Type A Value")
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(676, 388)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 12
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'GRD_STA
        '
        Me.GRD_STA.AllowUserToAddRows = False
        Me.GRD_STA.AllowUserToDeleteRows = False
        Me.GRD_STA.AllowUserToResizeRows = False
        Me.GRD_STA.BackgroundColor = System.Drawing.SystemColors.Window
        Me.GRD_STA.ColumnHeadersHeight = 22
        Me.GRD_STA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GRD_STA.Location = New System.Drawing.Point(16, 56)
        Me.GRD_STA.MultiSelect = False
        Me.GRD_STA.Name = "GRD_STA"
        Me.GRD_STA.ReadOnly = True
        Me.GRD_STA.RowHeadersVisible = False
        Me.GRD_STA.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.GRD_STA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GRD_STA.Size = New System.Drawing.Size(661, 113)
        Me.GRD_STA.StandardTab = True
        Me.GRD_STA.TabIndex = 2
        '
        'LBL_MAX_INP
        '
        Me.LBL_MAX_INP.AutoSize = True
        Me.LBL_MAX_INP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAX_INP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAX_INP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAX_INP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_MAX_INP.Location = New System.Drawing.Point(16, 72)
        Me.LBL_MAX_INP.Name = "LBL_MAX_INP"
        Me.LBL_MAX_INP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAX_INP.Size = New System.Drawing.Size(123, 14)
        Me.LBL_MAX_INP.TabIndex = 6
        Me.LBL_MAX_INP.Text = "Maximum Inlet Pressure:"
        '
        'UNITS_PUS
        '
        Me.UNITS_PUS.AutoSize = True
        Me.UNITS_PUS.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNITS_PUS.Location = New System.Drawing.Point(248, 72)
        Me.UNITS_PUS.Name = "UNITS_PUS"
        Me.UNITS_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_PUS.Size = New System.Drawing.Size(30, 14)
        Me.UNITS_PUS.TabIndex = 8
        Me.UNITS_PUS.Text = "units"
        '
        'LBL_MIN_INP
        '
        Me.LBL_MIN_INP.AutoSize = True
        Me.LBL_MIN_INP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MIN_INP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MIN_INP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MIN_INP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_MIN_INP.Location = New System.Drawing.Point(16, 48)
        Me.LBL_MIN_INP.Name = "LBL_MIN_INP"
        Me.LBL_MIN_INP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MIN_INP.Size = New System.Drawing.Size(119, 14)
        Me.LBL_MIN_INP.TabIndex = 3
        Me.LBL_MIN_INP.Text = "Minimum Inlet Pressure:"
        '
        'LBL_MAXQ
        '
        Me.LBL_MAXQ.AutoSize = True
        Me.LBL_MAXQ.BackColor = System.Drawing.Color.Transparent
        Me.LBL_MAXQ.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_MAXQ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_MAXQ.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_MAXQ.Location = New System.Drawing.Point(16, 24)
        Me.LBL_MAXQ.Name = "LBL_MAXQ"
        Me.LBL_MAXQ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_MAXQ.Size = New System.Drawing.Size(106, 14)
        Me.LBL_MAXQ.TabIndex = 0
        Me.LBL_MAXQ.Text = "Maximum Flow Rate:"
        '
        'LBL_OUTP
        '
        Me.LBL_OUTP.AutoSize = True
        Me.LBL_OUTP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_OUTP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_OUTP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_OUTP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_OUTP.Location = New System.Drawing.Point(392, 24)
        Me.LBL_OUTP.Name = "LBL_OUTP"
        Me.LBL_OUTP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_OUTP.Size = New System.Drawing.Size(85, 14)
        Me.LBL_OUTP.TabIndex = 9
        Me.LBL_OUTP.Text = "Outlet Pressure:"
        '
        'FRM_CONFIG
        '
        Me.FRM_CONFIG.Controls.Add(Me.LST_TYPE)
        Me.FRM_CONFIG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_CONFIG.Location = New System.Drawing.Point(8, 4)
        Me.FRM_CONFIG.Name = "FRM_CONFIG"
        Me.FRM_CONFIG.Size = New System.Drawing.Size(693, 57)
        Me.FRM_CONFIG.TabIndex = 0
        Me.FRM_CONFIG.TabStop = False
        Me.FRM_CONFIG.Text = "Station Configuration..."
        '
        'FRM_DATA
        '
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_PUS_IN)
        Me.FRM_DATA.Controls.Add(Me.DAT_MAX_INP)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_PUS_OUT)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_QUS)
        Me.FRM_DATA.Controls.Add(Me.DAT_MAXQ)
        Me.FRM_DATA.Controls.Add(Me.DAT_OUTP)
        Me.FRM_DATA.Controls.Add(Me.DAT_MIN_INP)
        Me.FRM_DATA.Controls.Add(Me.LBL_MAX_INP)
        Me.FRM_DATA.Controls.Add(Me.UNITS_PUS)
        Me.FRM_DATA.Controls.Add(Me.LBL_MIN_INP)
        Me.FRM_DATA.Controls.Add(Me.LBL_MAXQ)
        Me.FRM_DATA.Controls.Add(Me.LBL_OUTP)
        Me.FRM_DATA.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_DATA.Location = New System.Drawing.Point(8, 64)
        Me.FRM_DATA.Name = "FRM_DATA"
        Me.FRM_DATA.Size = New System.Drawing.Size(693, 105)
        Me.FRM_DATA.TabIndex = 1
        Me.FRM_DATA.TabStop = False
        Me.FRM_DATA.Text = "Target Operating Data..."
        '
        'FRM_GRD
        '
        Me.FRM_GRD.Controls.Add(Me.GRD_STA)
        Me.FRM_GRD.Controls.Add(Me.CMD_LIST_ALL)
        Me.FRM_GRD.Controls.Add(Me.CMD_LIST_MATCH)
        Me.FRM_GRD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_GRD.Location = New System.Drawing.Point(8, 172)
        Me.FRM_GRD.Name = "FRM_GRD"
        Me.FRM_GRD.Size = New System.Drawing.Size(693, 181)
        Me.FRM_GRD.TabIndex = 2
        Me.FRM_GRD.TabStop = False
        Me.FRM_GRD.Text = "Results..."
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
        'MatchStation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(710, 432)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.FRM_GRD)
        Me.Controls.Add(Me.FRM_DATA)
        Me.Controls.Add(Me.FRM_CONFIG)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_BASE)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(22, 72)
        Me.MaximizeBox = False
        Me.Name = "MatchStation"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Station MatchMaker Specifications..."
        CType(Me.GRD_STA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FRM_CONFIG.ResumeLayout(False)
        Me.FRM_DATA.ResumeLayout(False)
        Me.FRM_DATA.PerformLayout()
        Me.FRM_GRD.ResumeLayout(False)
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

	End Sub
    Friend WithEvents GRD_STA As System.Windows.Forms.DataGridView
    Friend WithEvents FRM_CONFIG As System.Windows.Forms.GroupBox
    Friend WithEvents FRM_DATA As System.Windows.Forms.GroupBox
    Friend WithEvents FRM_GRD As System.Windows.Forms.GroupBox
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
#End Region
End Class
