<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MatchDev
#Region "Windows Form Designer generated code "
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
	Public WithEvents CMD_SAVE As System.Windows.Forms.Button
	Public WithEvents CMD_OPEN As System.Windows.Forms.Button
	Public WithEvents CMD_NOTE As System.Windows.Forms.Button
	Public WithEvents CMD_HELP As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
	Public WithEvents CMD_BASE As System.Windows.Forms.Button
	Public WithEvents CMD_PRINT As System.Windows.Forms.Button
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MatchDev))
		Me.TT = New System.Windows.Forms.ToolTip(Me.components)
		Me.CMD_SAVE = New System.Windows.Forms.Button()
		Me.CMD_OPEN = New System.Windows.Forms.Button()
		Me.CMD_NOTE = New System.Windows.Forms.Button()
		Me.CMD_HELP = New System.Windows.Forms.Button()
		Me.CMD_CANCEL = New System.Windows.Forms.Button()
		Me.CMD_CLEAR = New System.Windows.Forms.Button()
		Me.CMD_BASE = New System.Windows.Forms.Button()
		Me.CMD_PRINT = New System.Windows.Forms.Button()
		Me.CMD_CLOSE = New System.Windows.Forms.Button()
		Me.DAT_PMIN = New System.Windows.Forms.TextBox()
		Me.UNIT_LST_QUS = New System.Windows.Forms.ComboBox()
		Me.DAT_PSET = New System.Windows.Forms.TextBox()
		Me.DAT_Q = New System.Windows.Forms.TextBox()
		Me.UNIT_LST_PUS1 = New System.Windows.Forms.ComboBox()
		Me.CMD_MATCH = New System.Windows.Forms.Button()
		Me.LST_MAKE = New System.Windows.Forms.ComboBox()
		Me.UNIT_LST_PUS2 = New System.Windows.Forms.ComboBox()
		Me.DAT_PMAX = New System.Windows.Forms.TextBox()
		Me.CMD_ALL = New System.Windows.Forms.Button()
		Me.UNIT_LST_VELUS = New System.Windows.Forms.ComboBox()
		Me.DAT_VEL = New System.Windows.Forms.TextBox()
		Me.LST_TYPE = New System.Windows.Forms.ComboBox()
		Me.DAT_Z = New System.Windows.Forms.TextBox()
		Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
		Me.DAT_QLO = New System.Windows.Forms.TextBox()
		Me.DAT_QHI = New System.Windows.Forms.TextBox()
		Me.CMD_CON_MEN = New System.Windows.Forms.Button()
		Me.LBL_PSET = New System.Windows.Forms.Label()
		Me.LBL_Q = New System.Windows.Forms.Label()
		Me.LBL_PMIN = New System.Windows.Forms.Label()
		Me.LBL_MAKE = New System.Windows.Forms.Label()
		Me.LBL_VEL = New System.Windows.Forms.Label()
		Me.LBL_TYPE = New System.Windows.Forms.Label()
		Me.UNITS_P = New System.Windows.Forms.Label()
		Me.LBL_PMAX = New System.Windows.Forms.Label()
		Me.LBL_Z = New System.Windows.Forms.Label()
		Me.GRD = New System.Windows.Forms.DataGridView()
		Me.FRM_INFO = New System.Windows.Forms.GroupBox()
		Me.FRM_DATA = New System.Windows.Forms.GroupBox()
		Me.UNITS_QHI = New System.Windows.Forms.Label()
		Me.LBL_QHI = New System.Windows.Forms.Label()
		Me.UNITS_QLO = New System.Windows.Forms.Label()
		Me.LBL_QLO = New System.Windows.Forms.Label()
		Me.FRM_GRD = New System.Windows.Forms.GroupBox()
		Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
		CType(Me.GRD, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.FRM_INFO.SuspendLayout()
		Me.FRM_DATA.SuspendLayout()
		Me.FRM_GRD.SuspendLayout()
		Me.CON_MEN.SuspendLayout()
		Me.SuspendLayout()
		'
		'CMD_SAVE
		'
		Me.CMD_SAVE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_SAVE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_SAVE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_SAVE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_SAVE.Location = New System.Drawing.Point(286, 444)
		Me.CMD_SAVE.Name = "CMD_SAVE"
		Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_SAVE.Size = New System.Drawing.Size(135, 25)
		Me.CMD_SAVE.TabIndex = 9
		Me.CMD_SAVE.Text = "&Save"
		Me.TT.SetToolTip(Me.CMD_SAVE, "Click To Save The Current Data To A File")
		Me.CMD_SAVE.UseVisualStyleBackColor = False
		'
		'CMD_OPEN
		'
		Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_OPEN.Location = New System.Drawing.Point(147, 444)
		Me.CMD_OPEN.Name = "CMD_OPEN"
		Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_OPEN.Size = New System.Drawing.Size(135, 25)
		Me.CMD_OPEN.TabIndex = 8
		Me.CMD_OPEN.Text = "&Open"
		Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
		Me.CMD_OPEN.UseVisualStyleBackColor = False
		'
		'CMD_NOTE
		'
		Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_NOTE.Location = New System.Drawing.Point(530, 416)
		Me.CMD_NOTE.Name = "CMD_NOTE"
		Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_NOTE.Size = New System.Drawing.Size(171, 25)
		Me.CMD_NOTE.TabIndex = 6
		Me.CMD_NOTE.Text = "No&tes"
		Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
		Me.CMD_NOTE.UseVisualStyleBackColor = False
		'
		'CMD_HELP
		'
		Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_HELP.Location = New System.Drawing.Point(356, 416)
		Me.CMD_HELP.Name = "CMD_HELP"
		Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_HELP.Size = New System.Drawing.Size(170, 25)
		Me.CMD_HELP.TabIndex = 5
		Me.CMD_HELP.Text = "&Help"
		Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
		Me.CMD_HELP.UseVisualStyleBackColor = False
		'
		'CMD_CANCEL
		'
		Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 444)
		Me.CMD_CANCEL.Name = "CMD_CANCEL"
		Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CANCEL.Size = New System.Drawing.Size(135, 25)
		Me.CMD_CANCEL.TabIndex = 7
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
		Me.CMD_CLEAR.Location = New System.Drawing.Point(182, 416)
		Me.CMD_CLEAR.Name = "CMD_CLEAR"
		Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLEAR.Size = New System.Drawing.Size(170, 25)
		Me.CMD_CLEAR.TabIndex = 4
		Me.CMD_CLEAR.Text = "Clea&r"
		Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
		Me.CMD_CLEAR.UseVisualStyleBackColor = False
		'
		'CMD_BASE
		'
		Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_BASE.Location = New System.Drawing.Point(8, 416)
		Me.CMD_BASE.Name = "CMD_BASE"
		Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_BASE.Size = New System.Drawing.Size(170, 25)
		Me.CMD_BASE.TabIndex = 3
		Me.CMD_BASE.Text = "&Base Conditions"
		Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
		Me.CMD_BASE.UseVisualStyleBackColor = False
		'
		'CMD_PRINT
		'
		Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_PRINT.Location = New System.Drawing.Point(425, 444)
		Me.CMD_PRINT.Name = "CMD_PRINT"
		Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_PRINT.Size = New System.Drawing.Size(135, 25)
		Me.CMD_PRINT.TabIndex = 10
		Me.CMD_PRINT.Text = "&Print"
		Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print The Current Data & Results")
		Me.CMD_PRINT.UseVisualStyleBackColor = False
		'
		'CMD_CLOSE
		'
		Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CLOSE.Location = New System.Drawing.Point(564, 444)
		Me.CMD_CLOSE.Name = "CMD_CLOSE"
		Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CLOSE.Size = New System.Drawing.Size(108, 25)
		Me.CMD_CLOSE.TabIndex = 11
		Me.CMD_CLOSE.Text = "&Close"
		Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
		Me.CMD_CLOSE.UseVisualStyleBackColor = False
		'
		'DAT_PMIN
		'
		Me.DAT_PMIN.AcceptsReturn = True
		Me.DAT_PMIN.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_PMIN.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_PMIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_PMIN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_PMIN.Location = New System.Drawing.Point(504, 44)
		Me.DAT_PMIN.MaxLength = 0
		Me.DAT_PMIN.Multiline = True
		Me.DAT_PMIN.Name = "DAT_PMIN"
		Me.DAT_PMIN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_PMIN.Size = New System.Drawing.Size(81, 22)
		Me.DAT_PMIN.TabIndex = 16
		Me.TT.SetToolTip(Me.DAT_PMIN, "Type A Value")
		'
		'UNIT_LST_QUS
		'
		Me.UNIT_LST_QUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_QUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_QUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_QUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_QUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_QUS.Location = New System.Drawing.Point(256, 20)
		Me.UNIT_LST_QUS.Name = "UNIT_LST_QUS"
		Me.UNIT_LST_QUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_QUS.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_QUS.TabIndex = 2
		Me.TT.SetToolTip(Me.UNIT_LST_QUS, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_PSET
		'
		Me.DAT_PSET.AcceptsReturn = True
		Me.DAT_PSET.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_PSET.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_PSET.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_PSET.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_PSET.Location = New System.Drawing.Point(504, 20)
		Me.DAT_PSET.MaxLength = 0
		Me.DAT_PSET.Multiline = True
		Me.DAT_PSET.Name = "DAT_PSET"
		Me.DAT_PSET.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_PSET.Size = New System.Drawing.Size(81, 22)
		Me.DAT_PSET.TabIndex = 13
		Me.TT.SetToolTip(Me.DAT_PSET, "Type A Value")
		'
		'DAT_Q
		'
		Me.DAT_Q.AcceptsReturn = True
		Me.DAT_Q.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_Q.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_Q.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_Q.Location = New System.Drawing.Point(172, 20)
		Me.DAT_Q.MaxLength = 0
		Me.DAT_Q.Multiline = True
		Me.DAT_Q.Name = "DAT_Q"
		Me.DAT_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_Q.Size = New System.Drawing.Size(81, 22)
		Me.DAT_Q.TabIndex = 1
		Me.DAT_Q.Text = " "
		Me.TT.SetToolTip(Me.DAT_Q, "Type A Value")
		'
		'UNIT_LST_PUS1
		'
		Me.UNIT_LST_PUS1.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_PUS1.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_PUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_PUS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_PUS1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_PUS1.Location = New System.Drawing.Point(588, 44)
		Me.UNIT_LST_PUS1.Name = "UNIT_LST_PUS1"
		Me.UNIT_LST_PUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_PUS1.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_PUS1.Sorted = True
		Me.UNIT_LST_PUS1.TabIndex = 17
		Me.TT.SetToolTip(Me.UNIT_LST_PUS1, "Dimensional Units - Select A Unit From The List")
		'
		'CMD_MATCH
		'
		Me.CMD_MATCH.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_MATCH.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_MATCH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_MATCH.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_MATCH.Location = New System.Drawing.Point(16, 20)
		Me.CMD_MATCH.Name = "CMD_MATCH"
		Me.CMD_MATCH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_MATCH.Size = New System.Drawing.Size(328, 25)
		Me.CMD_MATCH.TabIndex = 0
		Me.CMD_MATCH.Text = "List &Matching Devices"
		Me.TT.SetToolTip(Me.CMD_MATCH, "Click To Display The Matching Devices")
		Me.CMD_MATCH.UseVisualStyleBackColor = False
		'
		'LST_MAKE
		'
		Me.LST_MAKE.BackColor = System.Drawing.SystemColors.Window
		Me.LST_MAKE.Cursor = System.Windows.Forms.Cursors.Default
		Me.LST_MAKE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.LST_MAKE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LST_MAKE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LST_MAKE.Location = New System.Drawing.Point(108, 44)
		Me.LST_MAKE.Name = "LST_MAKE"
		Me.LST_MAKE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LST_MAKE.Size = New System.Drawing.Size(565, 22)
		Me.LST_MAKE.TabIndex = 4
		Me.TT.SetToolTip(Me.LST_MAKE, "Select An Item From The List")
		'
		'UNIT_LST_PUS2
		'
		Me.UNIT_LST_PUS2.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_PUS2.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_PUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_PUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_PUS2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_PUS2.Location = New System.Drawing.Point(588, 20)
		Me.UNIT_LST_PUS2.Name = "UNIT_LST_PUS2"
		Me.UNIT_LST_PUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_PUS2.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_PUS2.Sorted = True
		Me.UNIT_LST_PUS2.TabIndex = 14
		Me.TT.SetToolTip(Me.UNIT_LST_PUS2, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_PMAX
		'
		Me.DAT_PMAX.AcceptsReturn = True
		Me.DAT_PMAX.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_PMAX.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_PMAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_PMAX.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_PMAX.Location = New System.Drawing.Point(504, 68)
		Me.DAT_PMAX.MaxLength = 0
		Me.DAT_PMAX.Multiline = True
		Me.DAT_PMAX.Name = "DAT_PMAX"
		Me.DAT_PMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_PMAX.Size = New System.Drawing.Size(81, 22)
		Me.DAT_PMAX.TabIndex = 19
		Me.TT.SetToolTip(Me.DAT_PMAX, "Type A Value")
		'
		'CMD_ALL
		'
		Me.CMD_ALL.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_ALL.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_ALL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_ALL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_ALL.Location = New System.Drawing.Point(348, 20)
		Me.CMD_ALL.Name = "CMD_ALL"
		Me.CMD_ALL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_ALL.Size = New System.Drawing.Size(328, 25)
		Me.CMD_ALL.TabIndex = 1
		Me.CMD_ALL.Text = "List &All Devices"
		Me.TT.SetToolTip(Me.CMD_ALL, "Click To Display All Devices Associated With The Selected Type & Manufacturer")
		Me.CMD_ALL.UseVisualStyleBackColor = False
		'
		'UNIT_LST_VELUS
		'
		Me.UNIT_LST_VELUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_VELUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_VELUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_VELUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_VELUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_VELUS.Location = New System.Drawing.Point(588, 92)
		Me.UNIT_LST_VELUS.Name = "UNIT_LST_VELUS"
		Me.UNIT_LST_VELUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_VELUS.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_VELUS.Sorted = True
		Me.UNIT_LST_VELUS.TabIndex = 23
		Me.TT.SetToolTip(Me.UNIT_LST_VELUS, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_VEL
		'
		Me.DAT_VEL.AcceptsReturn = True
		Me.DAT_VEL.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_VEL.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_VEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_VEL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_VEL.Location = New System.Drawing.Point(504, 92)
		Me.DAT_VEL.MaxLength = 0
		Me.DAT_VEL.Multiline = True
		Me.DAT_VEL.Name = "DAT_VEL"
		Me.DAT_VEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_VEL.Size = New System.Drawing.Size(81, 22)
		Me.DAT_VEL.TabIndex = 22
		Me.TT.SetToolTip(Me.DAT_VEL, "Type A Value")
		'
		'LST_TYPE
		'
		Me.LST_TYPE.BackColor = System.Drawing.SystemColors.Window
		Me.LST_TYPE.Cursor = System.Windows.Forms.Cursors.Default
		Me.LST_TYPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.LST_TYPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LST_TYPE.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LST_TYPE.Location = New System.Drawing.Point(108, 20)
		Me.LST_TYPE.Name = "LST_TYPE"
		Me.LST_TYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LST_TYPE.Size = New System.Drawing.Size(565, 22)
		Me.LST_TYPE.TabIndex = 2
		Me.TT.SetToolTip(Me.LST_TYPE, "Select An Item From The List")
		'
		'DAT_Z
		'
		Me.DAT_Z.AcceptsReturn = True
		Me.DAT_Z.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_Z.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_Z.Location = New System.Drawing.Point(172, 92)
		Me.DAT_Z.MaxLength = 0
		Me.DAT_Z.Multiline = True
		Me.DAT_Z.Name = "DAT_Z"
		Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_Z.Size = New System.Drawing.Size(81, 22)
		Me.DAT_Z.TabIndex = 10
		Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
		'
		'UNIT_LST_ZUS
		'
		Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(256, 92)
		Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
		Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(89, 22)
		Me.UNIT_LST_ZUS.TabIndex = 11
		Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
		'
		'DAT_QLO
		'
		Me.DAT_QLO.AcceptsReturn = True
		Me.DAT_QLO.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_QLO.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_QLO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_QLO.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_QLO.Location = New System.Drawing.Point(172, 44)
		Me.DAT_QLO.MaxLength = 0
		Me.DAT_QLO.Multiline = True
		Me.DAT_QLO.Name = "DAT_QLO"
		Me.DAT_QLO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_QLO.Size = New System.Drawing.Size(81, 22)
		Me.DAT_QLO.TabIndex = 4
		Me.TT.SetToolTip(Me.DAT_QLO, "Type A Value")
		'
		'DAT_QHI
		'
		Me.DAT_QHI.AcceptsReturn = True
		Me.DAT_QHI.BackColor = System.Drawing.SystemColors.Window
		Me.DAT_QHI.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT_QHI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DAT_QHI.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT_QHI.Location = New System.Drawing.Point(172, 68)
		Me.DAT_QHI.MaxLength = 0
		Me.DAT_QHI.Multiline = True
		Me.DAT_QHI.Name = "DAT_QHI"
		Me.DAT_QHI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT_QHI.Size = New System.Drawing.Size(81, 22)
		Me.DAT_QHI.TabIndex = 7
		Me.TT.SetToolTip(Me.DAT_QHI, "Type A Value")
		'
		'CMD_CON_MEN
		'
		Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
		Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CON_MEN.Location = New System.Drawing.Point(676, 444)
		Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
		Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
		Me.CMD_CON_MEN.TabIndex = 12
		Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
		Me.CMD_CON_MEN.UseVisualStyleBackColor = False
		'
		'LBL_PSET
		'
		Me.LBL_PSET.AutoSize = True
		Me.LBL_PSET.BackColor = System.Drawing.Color.Transparent
		Me.LBL_PSET.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_PSET.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_PSET.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_PSET.Location = New System.Drawing.Point(376, 24)
		Me.LBL_PSET.Name = "LBL_PSET"
		Me.LBL_PSET.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_PSET.Size = New System.Drawing.Size(73, 14)
		Me.LBL_PSET.TabIndex = 12
		Me.LBL_PSET.Text = "Set Pressure:"
		'
		'LBL_Q
		'
		Me.LBL_Q.AutoSize = True
		Me.LBL_Q.BackColor = System.Drawing.Color.Transparent
		Me.LBL_Q.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_Q.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_Q.Location = New System.Drawing.Point(16, 24)
		Me.LBL_Q.Name = "LBL_Q"
		Me.LBL_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_Q.Size = New System.Drawing.Size(59, 14)
		Me.LBL_Q.TabIndex = 0
		Me.LBL_Q.Text = "Flow Rate:"
		'
		'LBL_PMIN
		'
		Me.LBL_PMIN.AutoSize = True
		Me.LBL_PMIN.BackColor = System.Drawing.Color.Transparent
		Me.LBL_PMIN.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_PMIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_PMIN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_PMIN.Location = New System.Drawing.Point(376, 48)
		Me.LBL_PMIN.Name = "LBL_PMIN"
		Me.LBL_PMIN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_PMIN.Size = New System.Drawing.Size(119, 14)
		Me.LBL_PMIN.TabIndex = 15
		Me.LBL_PMIN.Text = "Minimum Inlet Pressure:"
		'
		'LBL_MAKE
		'
		Me.LBL_MAKE.AutoSize = True
		Me.LBL_MAKE.BackColor = System.Drawing.Color.Transparent
		Me.LBL_MAKE.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_MAKE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_MAKE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_MAKE.Location = New System.Drawing.Point(16, 48)
		Me.LBL_MAKE.Name = "LBL_MAKE"
		Me.LBL_MAKE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_MAKE.Size = New System.Drawing.Size(75, 14)
		Me.LBL_MAKE.TabIndex = 3
		Me.LBL_MAKE.Text = "Manufacturer:"
		'
		'LBL_VEL
		'
		Me.LBL_VEL.AutoSize = True
		Me.LBL_VEL.BackColor = System.Drawing.Color.Transparent
		Me.LBL_VEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_VEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_VEL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_VEL.Location = New System.Drawing.Point(376, 96)
		Me.LBL_VEL.Name = "LBL_VEL"
		Me.LBL_VEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_VEL.Size = New System.Drawing.Size(126, 14)
		Me.LBL_VEL.TabIndex = 21
		Me.LBL_VEL.Text = "Maximum Outlet Velocity:"
		'
		'LBL_TYPE
		'
		Me.LBL_TYPE.AutoSize = True
		Me.LBL_TYPE.BackColor = System.Drawing.Color.Transparent
		Me.LBL_TYPE.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_TYPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_TYPE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_TYPE.Location = New System.Drawing.Point(16, 24)
		Me.LBL_TYPE.Name = "LBL_TYPE"
		Me.LBL_TYPE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_TYPE.Size = New System.Drawing.Size(69, 14)
		Me.LBL_TYPE.TabIndex = 1
		Me.LBL_TYPE.Text = "Device Type:"
		'
		'UNITS_P
		'
		Me.UNITS_P.AutoSize = True
		Me.UNITS_P.BackColor = System.Drawing.Color.Transparent
		Me.UNITS_P.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNITS_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNITS_P.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNITS_P.Location = New System.Drawing.Point(592, 72)
		Me.UNITS_P.Name = "UNITS_P"
		Me.UNITS_P.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNITS_P.Size = New System.Drawing.Size(36, 14)
		Me.UNITS_P.TabIndex = 20
		Me.UNITS_P.Text = "UNITS"
		'
		'LBL_PMAX
		'
		Me.LBL_PMAX.AutoSize = True
		Me.LBL_PMAX.BackColor = System.Drawing.Color.Transparent
		Me.LBL_PMAX.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_PMAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_PMAX.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_PMAX.Location = New System.Drawing.Point(376, 72)
		Me.LBL_PMAX.Name = "LBL_PMAX"
		Me.LBL_PMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_PMAX.Size = New System.Drawing.Size(123, 14)
		Me.LBL_PMAX.TabIndex = 18
		Me.LBL_PMAX.Text = "Maximum Inlet Pressure:"
		'
		'LBL_Z
		'
		Me.LBL_Z.AutoSize = True
		Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
		Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL_Z.Location = New System.Drawing.Point(16, 96)
		Me.LBL_Z.Name = "LBL_Z"
		Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
		Me.LBL_Z.TabIndex = 9
		Me.LBL_Z.Text = "Elevation:"
		'
		'GRD
		'
		Me.GRD.AllowUserToAddRows = False
		Me.GRD.AllowUserToDeleteRows = False
		Me.GRD.AllowUserToResizeRows = False
		Me.GRD.BackgroundColor = System.Drawing.SystemColors.Window
		Me.GRD.ColumnHeadersHeight = 22
		Me.GRD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
		Me.GRD.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
		Me.GRD.Location = New System.Drawing.Point(16, 56)
		Me.GRD.MultiSelect = False
		Me.GRD.Name = "GRD"
		Me.GRD.ReadOnly = True
		Me.GRD.RowHeadersVisible = False
		Me.GRD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
		Me.GRD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.GRD.Size = New System.Drawing.Size(661, 121)
		Me.GRD.StandardTab = True
		Me.GRD.TabIndex = 2
		'
		'FRM_INFO
		'
		Me.FRM_INFO.Controls.Add(Me.LST_TYPE)
		Me.FRM_INFO.Controls.Add(Me.LST_MAKE)
		Me.FRM_INFO.Controls.Add(Me.LBL_TYPE)
		Me.FRM_INFO.Controls.Add(Me.LBL_MAKE)
		Me.FRM_INFO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_INFO.Location = New System.Drawing.Point(8, 4)
		Me.FRM_INFO.Name = "FRM_INFO"
		Me.FRM_INFO.Size = New System.Drawing.Size(693, 81)
		Me.FRM_INFO.TabIndex = 0
		Me.FRM_INFO.TabStop = False
		Me.FRM_INFO.Text = "Device Data..."
		'
		'FRM_DATA
		'
		Me.FRM_DATA.Controls.Add(Me.UNITS_QHI)
		Me.FRM_DATA.Controls.Add(Me.DAT_QHI)
		Me.FRM_DATA.Controls.Add(Me.LBL_QHI)
		Me.FRM_DATA.Controls.Add(Me.UNITS_QLO)
		Me.FRM_DATA.Controls.Add(Me.DAT_QLO)
		Me.FRM_DATA.Controls.Add(Me.LBL_QLO)
		Me.FRM_DATA.Controls.Add(Me.UNIT_LST_ZUS)
		Me.FRM_DATA.Controls.Add(Me.DAT_Z)
		Me.FRM_DATA.Controls.Add(Me.DAT_VEL)
		Me.FRM_DATA.Controls.Add(Me.UNIT_LST_VELUS)
		Me.FRM_DATA.Controls.Add(Me.DAT_PMAX)
		Me.FRM_DATA.Controls.Add(Me.UNIT_LST_PUS2)
		Me.FRM_DATA.Controls.Add(Me.UNIT_LST_PUS1)
		Me.FRM_DATA.Controls.Add(Me.DAT_Q)
		Me.FRM_DATA.Controls.Add(Me.DAT_PSET)
		Me.FRM_DATA.Controls.Add(Me.UNIT_LST_QUS)
		Me.FRM_DATA.Controls.Add(Me.DAT_PMIN)
		Me.FRM_DATA.Controls.Add(Me.LBL_Z)
		Me.FRM_DATA.Controls.Add(Me.LBL_PMAX)
		Me.FRM_DATA.Controls.Add(Me.UNITS_P)
		Me.FRM_DATA.Controls.Add(Me.LBL_VEL)
		Me.FRM_DATA.Controls.Add(Me.LBL_PMIN)
		Me.FRM_DATA.Controls.Add(Me.LBL_Q)
		Me.FRM_DATA.Controls.Add(Me.LBL_PSET)
		Me.FRM_DATA.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_DATA.Location = New System.Drawing.Point(8, 88)
		Me.FRM_DATA.Name = "FRM_DATA"
		Me.FRM_DATA.Size = New System.Drawing.Size(693, 129)
		Me.FRM_DATA.TabIndex = 1
		Me.FRM_DATA.TabStop = False
		Me.FRM_DATA.Text = "Target Operating Data..."
		'
		'UNITS_QHI
		'
		Me.UNITS_QHI.AutoSize = True
		Me.UNITS_QHI.BackColor = System.Drawing.Color.Transparent
		Me.UNITS_QHI.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNITS_QHI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNITS_QHI.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITS_QHI.Location = New System.Drawing.Point(260, 72)
		Me.UNITS_QHI.Name = "UNITS_QHI"
		Me.UNITS_QHI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNITS_QHI.Size = New System.Drawing.Size(84, 14)
		Me.UNITS_QHI.TabIndex = 8
		Me.UNITS_QHI.Text = "% Of Flow Rate"
		'
		'LBL_QHI
		'
		Me.LBL_QHI.AutoSize = True
		Me.LBL_QHI.BackColor = System.Drawing.Color.Transparent
		Me.LBL_QHI.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_QHI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_QHI.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_QHI.Location = New System.Drawing.Point(16, 72)
		Me.LBL_QHI.Name = "LBL_QHI"
		Me.LBL_QHI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_QHI.Size = New System.Drawing.Size(95, 14)
		Me.LBL_QHI.TabIndex = 6
		Me.LBL_QHI.Text = "Upper Match Limit:"
		'
		'UNITS_QLO
		'
		Me.UNITS_QLO.AutoSize = True
		Me.UNITS_QLO.BackColor = System.Drawing.Color.Transparent
		Me.UNITS_QLO.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNITS_QLO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.UNITS_QLO.ForeColor = System.Drawing.SystemColors.ControlText
		Me.UNITS_QLO.Location = New System.Drawing.Point(260, 48)
		Me.UNITS_QLO.Name = "UNITS_QLO"
		Me.UNITS_QLO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNITS_QLO.Size = New System.Drawing.Size(84, 14)
		Me.UNITS_QLO.TabIndex = 5
		Me.UNITS_QLO.Text = "% Of Flow Rate"
		'
		'LBL_QLO
		'
		Me.LBL_QLO.AutoSize = True
		Me.LBL_QLO.BackColor = System.Drawing.Color.Transparent
		Me.LBL_QLO.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL_QLO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LBL_QLO.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LBL_QLO.Location = New System.Drawing.Point(16, 48)
		Me.LBL_QLO.Name = "LBL_QLO"
		Me.LBL_QLO.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL_QLO.Size = New System.Drawing.Size(98, 14)
		Me.LBL_QLO.TabIndex = 3
		Me.LBL_QLO.Text = "Lower Match Limit:"
		'
		'FRM_GRD
		'
		Me.FRM_GRD.Controls.Add(Me.GRD)
		Me.FRM_GRD.Controls.Add(Me.CMD_ALL)
		Me.FRM_GRD.Controls.Add(Me.CMD_MATCH)
		Me.FRM_GRD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FRM_GRD.Location = New System.Drawing.Point(8, 220)
		Me.FRM_GRD.Name = "FRM_GRD"
		Me.FRM_GRD.Size = New System.Drawing.Size(693, 191)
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
		'MatchDev
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(710, 484)
		Me.Controls.Add(Me.CMD_CON_MEN)
		Me.Controls.Add(Me.FRM_GRD)
		Me.Controls.Add(Me.FRM_DATA)
		Me.Controls.Add(Me.FRM_INFO)
		Me.Controls.Add(Me.CMD_SAVE)
		Me.Controls.Add(Me.CMD_OPEN)
		Me.Controls.Add(Me.CMD_NOTE)
		Me.Controls.Add(Me.CMD_HELP)
		Me.Controls.Add(Me.CMD_CANCEL)
		Me.Controls.Add(Me.CMD_CLEAR)
		Me.Controls.Add(Me.CMD_BASE)
		Me.Controls.Add(Me.CMD_PRINT)
		Me.Controls.Add(Me.CMD_CLOSE)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.Color.Black
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(22, 72)
		Me.MaximizeBox = False
		Me.Name = "MatchDev"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Text = "Device MatchMaker Specifications..."
		CType(Me.GRD, System.ComponentModel.ISupportInitialize).EndInit()
		Me.FRM_INFO.ResumeLayout(False)
		Me.FRM_INFO.PerformLayout()
		Me.FRM_DATA.ResumeLayout(False)
		Me.FRM_DATA.PerformLayout()
		Me.FRM_GRD.ResumeLayout(False)
		Me.CON_MEN.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents LBL_PSET As System.Windows.Forms.Label
	Public WithEvents LBL_Q As System.Windows.Forms.Label
	Public WithEvents LBL_PMIN As System.Windows.Forms.Label
	Public WithEvents LBL_MAKE As System.Windows.Forms.Label
	Public WithEvents LBL_VEL As System.Windows.Forms.Label
	Public WithEvents LBL_TYPE As System.Windows.Forms.Label
	Public WithEvents UNITS_P As System.Windows.Forms.Label
	Public WithEvents LBL_PMAX As System.Windows.Forms.Label
	Public WithEvents LBL_Z As System.Windows.Forms.Label
	Public WithEvents DAT_PMIN As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_QUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_PSET As System.Windows.Forms.TextBox
	Public WithEvents DAT_Q As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_PUS1 As System.Windows.Forms.ComboBox
	Public WithEvents CMD_MATCH As System.Windows.Forms.Button
	Public WithEvents LST_MAKE As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_PUS2 As System.Windows.Forms.ComboBox
	Public WithEvents DAT_PMAX As System.Windows.Forms.TextBox
	Public WithEvents CMD_ALL As System.Windows.Forms.Button
	Public WithEvents UNIT_LST_VELUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_VEL As System.Windows.Forms.TextBox
	Public WithEvents LST_TYPE As System.Windows.Forms.ComboBox
	Public WithEvents DAT_Z As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_ZUS As System.Windows.Forms.ComboBox
	Friend WithEvents GRD As System.Windows.Forms.DataGridView
	Friend WithEvents FRM_INFO As System.Windows.Forms.GroupBox
	Friend WithEvents FRM_DATA As System.Windows.Forms.GroupBox
	Public WithEvents DAT_QLO As System.Windows.Forms.TextBox
	Public WithEvents LBL_QLO As System.Windows.Forms.Label
	Public WithEvents UNITS_QHI As System.Windows.Forms.Label
	Public WithEvents DAT_QHI As System.Windows.Forms.TextBox
	Public WithEvents LBL_QHI As System.Windows.Forms.Label
	Public WithEvents UNITS_QLO As System.Windows.Forms.Label
	Friend WithEvents FRM_GRD As System.Windows.Forms.GroupBox
	Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
	Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
