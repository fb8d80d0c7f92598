<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcTherm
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
	Public WithEvents CMD_BASE As System.Windows.Forms.Button
	Public WithEvents CMD_HELP As System.Windows.Forms.Button
	Public WithEvents LST_METHOD As System.Windows.Forms.ComboBox
	Public WithEvents FRM_METHOD As System.Windows.Forms.GroupBox
	Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
	Public WithEvents CMD_SAVE As System.Windows.Forms.Button
	Public WithEvents CMD_PRINT As System.Windows.Forms.Button
	Public WithEvents CMD_OPEN As System.Windows.Forms.Button
	Public WithEvents CMD_NOTE As System.Windows.Forms.Button
	Public WithEvents CMD_CALC As System.Windows.Forms.Button
	Public WithEvents UNIT_LST_ZUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_Z As System.Windows.Forms.TextBox
	Public WithEvents DAT_P As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_T As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_TUS As System.Windows.Forms.ComboBox
	Public WithEvents LBL_Z As System.Windows.Forms.Label
	Public WithEvents LBL_T As System.Windows.Forms.Label
	Public WithEvents LBL_P As System.Windows.Forms.Label
	Public WithEvents FRM_DATA As System.Windows.Forms.GroupBox
    Public WithEvents EDIT_DAT As System.Windows.Forms.TextBox
    Public WithEvents FRM_PRP As System.Windows.Forms.GroupBox
	Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
	Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents MENU_CALC_TABLE As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents FRM_CALC As System.Windows.Forms.GroupBox
	Public WithEvents LST_CALCITEM As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_CALC As System.Windows.Forms.ComboBox
	Public WithEvents DAT_CALC As System.Windows.Forms.TextBox
	Public WithEvents LST_PRP As System.Windows.Forms.ComboBox
	Public WithEvents LBL_FILE As System.Windows.Forms.Label
	Friend WithEvents MENU_CALC_DETAIL As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents DAT_TOTAL As System.Windows.Forms.TextBox
	Public WithEvents LBL_TOTAL As System.Windows.Forms.Label
	Public WithEvents GRD As System.Windows.Forms.DataGridView
	Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents CMD_FORCE As System.Windows.Forms.Button

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcTherm))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_BASE = New System.Windows.Forms.Button
        Me.CMD_HELP = New System.Windows.Forms.Button
        Me.LST_METHOD = New System.Windows.Forms.ComboBox
        Me.CMD_CLEAR = New System.Windows.Forms.Button
        Me.CMD_CANCEL = New System.Windows.Forms.Button
        Me.CMD_CLOSE = New System.Windows.Forms.Button
        Me.CMD_SAVE = New System.Windows.Forms.Button
        Me.CMD_PRINT = New System.Windows.Forms.Button
        Me.CMD_OPEN = New System.Windows.Forms.Button
        Me.CMD_NOTE = New System.Windows.Forms.Button
        Me.CMD_CALC = New System.Windows.Forms.Button
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox
        Me.DAT_Z = New System.Windows.Forms.TextBox
        Me.DAT_P = New System.Windows.Forms.TextBox
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox
        Me.DAT_T = New System.Windows.Forms.TextBox
        Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox
        Me.LBL_T = New System.Windows.Forms.Label
        Me.LBL_P = New System.Windows.Forms.Label
        Me.EDIT_DAT = New System.Windows.Forms.TextBox
        Me.GRD = New System.Windows.Forms.DataGridView
        Me.CMD_CON_MEN = New System.Windows.Forms.Button
        Me.UNIT_LST_CALC = New System.Windows.Forms.ComboBox
        Me.DAT_CALC = New System.Windows.Forms.TextBox
        Me.LST_CALCITEM = New System.Windows.Forms.ComboBox
        Me.LST_PRP = New System.Windows.Forms.ComboBox
        Me.DAT_TOTAL = New System.Windows.Forms.TextBox
        Me.FRM_METHOD = New System.Windows.Forms.GroupBox
        Me.FRM_DATA = New System.Windows.Forms.GroupBox
        Me.LBL_Z = New System.Windows.Forms.Label
        Me.FRM_PRP = New System.Windows.Forms.GroupBox
        Me.LBL_TOTAL = New System.Windows.Forms.Label
        Me.LBL_FILE = New System.Windows.Forms.Label
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_CALC_TABLE = New System.Windows.Forms.ToolStripMenuItem
        Me.MENU_CALC_DETAIL = New System.Windows.Forms.ToolStripMenuItem
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem
        Me.FRM_CALC = New System.Windows.Forms.GroupBox
        Me.CMD_FORCE = New System.Windows.Forms.Button
        CType(Me.GRD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FRM_METHOD.SuspendLayout()
        Me.FRM_DATA.SuspendLayout()
        Me.FRM_PRP.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.FRM_CALC.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_BASE
        '
        Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BASE.Location = New System.Drawing.Point(112, 416)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(100, 25)
        Me.CMD_BASE.TabIndex = 5
        Me.CMD_BASE.Text = "&Base Conditions"
        Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
        Me.CMD_BASE.UseVisualStyleBackColor = False
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(320, 416)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(100, 25)
        Me.CMD_HELP.TabIndex = 7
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
        Me.LST_METHOD.Size = New System.Drawing.Size(485, 22)
        Me.LST_METHOD.Sorted = True
        Me.LST_METHOD.TabIndex = 0
        Me.TT.SetToolTip(Me.LST_METHOD, "Select An Item From The List")
        '
        'CMD_CLEAR
        '
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(216, 416)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(100, 25)
        Me.CMD_CLEAR.TabIndex = 6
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 444)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(100, 25)
        Me.CMD_CANCEL.TabIndex = 9
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'CMD_CLOSE
        '
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(424, 444)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(72, 25)
        Me.CMD_CLOSE.TabIndex = 13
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(216, 444)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(100, 25)
        Me.CMD_SAVE.TabIndex = 11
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(320, 444)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(100, 25)
        Me.CMD_PRINT.TabIndex = 12
        Me.CMD_PRINT.Text = "&Print"
        Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print The Current Data & Results")
        Me.CMD_PRINT.UseVisualStyleBackColor = False
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(112, 444)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(100, 25)
        Me.CMD_OPEN.TabIndex = 10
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
        Me.CMD_NOTE.Location = New System.Drawing.Point(424, 416)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(101, 25)
        Me.CMD_NOTE.TabIndex = 8
        Me.CMD_NOTE.Text = "No&tes"
        Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
        Me.CMD_NOTE.UseVisualStyleBackColor = False
        '
        'CMD_CALC
        '
        Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 416)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(100, 25)
        Me.CMD_CALC.TabIndex = 4
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        '
        'UNIT_LST_ZUS
        '
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(412, 20)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_ZUS.Sorted = True
        Me.UNIT_LST_ZUS.TabIndex = 8
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_Z
        '
        Me.DAT_Z.AcceptsReturn = True
        Me.DAT_Z.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z.Location = New System.Drawing.Point(328, 20)
        Me.DAT_Z.MaxLength = 0
        Me.DAT_Z.Multiline = True
        Me.DAT_Z.Name = "DAT_Z"
        Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Z.TabIndex = 7
        Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
        '
        'DAT_P
        '
        Me.DAT_P.AcceptsReturn = True
        Me.DAT_P.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_P.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_P.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_P.Location = New System.Drawing.Point(92, 20)
        Me.DAT_P.MaxLength = 0
        Me.DAT_P.Multiline = True
        Me.DAT_P.Name = "DAT_P"
        Me.DAT_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_P.Size = New System.Drawing.Size(81, 22)
        Me.DAT_P.TabIndex = 1
        Me.TT.SetToolTip(Me.DAT_P, "Type A Value")
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(176, 20)
        Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
        Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS.Sorted = True
        Me.UNIT_LST_PUS.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_T
        '
        Me.DAT_T.AcceptsReturn = True
        Me.DAT_T.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_T.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T.Location = New System.Drawing.Point(92, 44)
        Me.DAT_T.MaxLength = 0
        Me.DAT_T.Multiline = True
        Me.DAT_T.Name = "DAT_T"
        Me.DAT_T.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T.Size = New System.Drawing.Size(81, 22)
        Me.DAT_T.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_T, "Type A Value")
        '
        'UNIT_LST_TUS
        '
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(176, 44)
        Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
        Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_TUS.Sorted = True
        Me.UNIT_LST_TUS.TabIndex = 5
        Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
        '
        'LBL_T
        '
        Me.LBL_T.AutoSize = True
        Me.LBL_T.BackColor = System.Drawing.Color.Transparent
        Me.LBL_T.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_T.Location = New System.Drawing.Point(16, 48)
        Me.LBL_T.Name = "LBL_T"
        Me.LBL_T.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_T.Size = New System.Drawing.Size(70, 14)
        Me.LBL_T.TabIndex = 3
        Me.LBL_T.Tag = "0"
        Me.LBL_T.Text = "Temperature:"
        Me.TT.SetToolTip(Me.LBL_T, "Click To Indicate As Calculated Item")
        '
        'LBL_P
        '
        Me.LBL_P.AutoSize = True
        Me.LBL_P.BackColor = System.Drawing.Color.Transparent
        Me.LBL_P.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_P.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_P.Location = New System.Drawing.Point(16, 24)
        Me.LBL_P.Name = "LBL_P"
        Me.LBL_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_P.Size = New System.Drawing.Size(54, 14)
        Me.LBL_P.TabIndex = 0
        Me.LBL_P.Tag = "1"
        Me.LBL_P.Text = "Pressure:"
        Me.TT.SetToolTip(Me.LBL_P, "Click To Indicate As Calculated Item")
        '
        'EDIT_DAT
        '
        Me.EDIT_DAT.AcceptsReturn = True
        Me.EDIT_DAT.BackColor = System.Drawing.SystemColors.Window
        Me.EDIT_DAT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EDIT_DAT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EDIT_DAT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EDIT_DAT.Location = New System.Drawing.Point(275, 79)
        Me.EDIT_DAT.MaxLength = 0
        Me.EDIT_DAT.Name = "EDIT_DAT"
        Me.EDIT_DAT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EDIT_DAT.Size = New System.Drawing.Size(85, 20)
        Me.EDIT_DAT.TabIndex = 5
        Me.EDIT_DAT.TabStop = False
        Me.TT.SetToolTip(Me.EDIT_DAT, "Type A Value")
        Me.EDIT_DAT.Visible = False
        '
        'GRD
        '
        Me.GRD.AllowUserToAddRows = False
        Me.GRD.AllowUserToDeleteRows = False
        Me.GRD.AllowUserToResizeRows = False
        Me.GRD.BackgroundColor = System.Drawing.SystemColors.Window
        Me.GRD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GRD.ColumnHeadersHeight = 22
        Me.GRD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GRD.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GRD.Location = New System.Drawing.Point(16, 72)
        Me.GRD.Name = "GRD"
        Me.GRD.Size = New System.Drawing.Size(485, 113)
        Me.GRD.TabIndex = 6
        Me.TT.SetToolTip(Me.GRD, "Select A Cell To Edit A Value")
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(500, 444)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 14
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'UNIT_LST_CALC
        '
        Me.UNIT_LST_CALC.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_CALC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_CALC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_CALC.Location = New System.Drawing.Point(412, 20)
        Me.UNIT_LST_CALC.Name = "UNIT_LST_CALC"
        Me.UNIT_LST_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_CALC.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_CALC.Sorted = True
        Me.UNIT_LST_CALC.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_CALC, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_CALC
        '
        Me.DAT_CALC.AcceptsReturn = True
        Me.DAT_CALC.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CALC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CALC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CALC.Location = New System.Drawing.Point(316, 20)
        Me.DAT_CALC.MaxLength = 0
        Me.DAT_CALC.Multiline = True
        Me.DAT_CALC.Name = "DAT_CALC"
        Me.DAT_CALC.ReadOnly = True
        Me.DAT_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CALC.Size = New System.Drawing.Size(93, 22)
        Me.DAT_CALC.TabIndex = 1
        Me.DAT_CALC.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CALC, "Calculated Value")
        '
        'LST_CALCITEM
        '
        Me.LST_CALCITEM.BackColor = System.Drawing.SystemColors.Window
        Me.LST_CALCITEM.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_CALCITEM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_CALCITEM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_CALCITEM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_CALCITEM.Location = New System.Drawing.Point(16, 20)
        Me.LST_CALCITEM.Name = "LST_CALCITEM"
        Me.LST_CALCITEM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_CALCITEM.Size = New System.Drawing.Size(293, 22)
        Me.LST_CALCITEM.Sorted = True
        Me.LST_CALCITEM.TabIndex = 0
        Me.TT.SetToolTip(Me.LST_CALCITEM, "Select An Item From The List")
        '
        'LST_PRP
        '
        Me.LST_PRP.BackColor = System.Drawing.SystemColors.Window
        Me.LST_PRP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_PRP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_PRP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_PRP.Location = New System.Drawing.Point(136, 20)
        Me.LST_PRP.Name = "LST_PRP"
        Me.LST_PRP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_PRP.Size = New System.Drawing.Size(365, 22)
        Me.LST_PRP.TabIndex = 1
        Me.LST_PRP.Text = "LST"
        Me.TT.SetToolTip(Me.LST_PRP, "Select A File From The List")
        '
        'DAT_TOTAL
        '
        Me.DAT_TOTAL.AcceptsReturn = True
        Me.DAT_TOTAL.BackColor = System.Drawing.Color.Yellow
        Me.DAT_TOTAL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TOTAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TOTAL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TOTAL.Location = New System.Drawing.Point(136, 44)
        Me.DAT_TOTAL.MaxLength = 0
        Me.DAT_TOTAL.Multiline = True
        Me.DAT_TOTAL.Name = "DAT_TOTAL"
        Me.DAT_TOTAL.ReadOnly = True
        Me.DAT_TOTAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TOTAL.Size = New System.Drawing.Size(96, 22)
        Me.DAT_TOTAL.TabIndex = 3
        Me.DAT_TOTAL.TabStop = False
        Me.DAT_TOTAL.Text = " "
        Me.TT.SetToolTip(Me.DAT_TOTAL, "Calculated Value")
        '
        'FRM_METHOD
        '
        Me.FRM_METHOD.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_METHOD.Controls.Add(Me.LST_METHOD)
        Me.FRM_METHOD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_METHOD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_METHOD.Location = New System.Drawing.Point(8, 4)
        Me.FRM_METHOD.Name = "FRM_METHOD"
        Me.FRM_METHOD.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_METHOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_METHOD.Size = New System.Drawing.Size(517, 57)
        Me.FRM_METHOD.TabIndex = 0
        Me.FRM_METHOD.TabStop = False
        Me.FRM_METHOD.Text = "Calculation Method..."
        '
        'FRM_DATA
        '
        Me.FRM_DATA.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_DATA.Controls.Add(Me.DAT_Z)
        Me.FRM_DATA.Controls.Add(Me.DAT_P)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_DATA.Controls.Add(Me.DAT_T)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_DATA.Controls.Add(Me.LBL_Z)
        Me.FRM_DATA.Controls.Add(Me.LBL_T)
        Me.FRM_DATA.Controls.Add(Me.LBL_P)
        Me.FRM_DATA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_DATA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_DATA.Location = New System.Drawing.Point(8, 64)
        Me.FRM_DATA.Name = "FRM_DATA"
        Me.FRM_DATA.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_DATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_DATA.Size = New System.Drawing.Size(517, 81)
        Me.FRM_DATA.TabIndex = 1
        Me.FRM_DATA.TabStop = False
        Me.FRM_DATA.Text = "Conditions..."
        '
        'LBL_Z
        '
        Me.LBL_Z.AutoSize = True
        Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z.Location = New System.Drawing.Point(271, 24)
        Me.LBL_Z.Name = "LBL_Z"
        Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
        Me.LBL_Z.TabIndex = 6
        Me.LBL_Z.Text = "Elevation:"
        '
        'FRM_PRP
        '
        Me.FRM_PRP.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_PRP.Controls.Add(Me.CMD_FORCE)
        Me.FRM_PRP.Controls.Add(Me.DAT_TOTAL)
        Me.FRM_PRP.Controls.Add(Me.LBL_TOTAL)
        Me.FRM_PRP.Controls.Add(Me.EDIT_DAT)
        Me.FRM_PRP.Controls.Add(Me.LST_PRP)
        Me.FRM_PRP.Controls.Add(Me.LBL_FILE)
        Me.FRM_PRP.Controls.Add(Me.GRD)
        Me.FRM_PRP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_PRP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_PRP.Location = New System.Drawing.Point(8, 148)
        Me.FRM_PRP.Name = "FRM_PRP"
        Me.FRM_PRP.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_PRP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_PRP.Size = New System.Drawing.Size(517, 201)
        Me.FRM_PRP.TabIndex = 2
        Me.FRM_PRP.TabStop = False
        Me.FRM_PRP.Text = "Gas Composition..."
        '
        'LBL_TOTAL
        '
        Me.LBL_TOTAL.AutoSize = True
        Me.LBL_TOTAL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TOTAL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TOTAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TOTAL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TOTAL.Location = New System.Drawing.Point(16, 48)
        Me.LBL_TOTAL.Name = "LBL_TOTAL"
        Me.LBL_TOTAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TOTAL.Size = New System.Drawing.Size(106, 14)
        Me.LBL_TOTAL.TabIndex = 2
        Me.LBL_TOTAL.Text = "Composition Total %:"
        '
        'LBL_FILE
        '
        Me.LBL_FILE.AutoSize = True
        Me.LBL_FILE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_FILE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_FILE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_FILE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_FILE.Location = New System.Drawing.Point(16, 24)
        Me.LBL_FILE.Name = "LBL_FILE"
        Me.LBL_FILE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_FILE.Size = New System.Drawing.Size(101, 14)
        Me.LBL_FILE.TabIndex = 0
        Me.LBL_FILE.Text = "Gas Properties File:"
        '
        'CON_MEN
        '
        Me.CON_MEN.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_CALC_TABLE, Me.MENU_CALC_DETAIL, Me.MENU_OPEN_DUP})
        Me.CON_MEN.Name = "CON_MEN"
        Me.CON_MEN.Size = New System.Drawing.Size(220, 70)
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
        'MENU_CALC_DETAIL
        '
        Me.MENU_CALC_DETAIL.Name = "MENU_CALC_DETAIL"
        Me.MENU_CALC_DETAIL.Size = New System.Drawing.Size(219, 22)
        Me.MENU_CALC_DETAIL.Text = "See Calculation Details"
        '
        'FRM_CALC
        '
        Me.FRM_CALC.Controls.Add(Me.LST_CALCITEM)
        Me.FRM_CALC.Controls.Add(Me.UNIT_LST_CALC)
        Me.FRM_CALC.Controls.Add(Me.DAT_CALC)
        Me.FRM_CALC.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_CALC.Location = New System.Drawing.Point(8, 352)
        Me.FRM_CALC.Name = "FRM_CALC"
        Me.FRM_CALC.Size = New System.Drawing.Size(517, 57)
        Me.FRM_CALC.TabIndex = 3
        Me.FRM_CALC.TabStop = False
        Me.FRM_CALC.Text = "Calculated Value..."
        '
        'CMD_FORCE
        '
        Me.CMD_FORCE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_FORCE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_FORCE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_FORCE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_FORCE.Location = New System.Drawing.Point(247, 45)
        Me.CMD_FORCE.Name = "CMD_FORCE"
        Me.CMD_FORCE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_FORCE.Size = New System.Drawing.Size(253, 20)
        Me.CMD_FORCE.TabIndex = 4
        Me.CMD_FORCE.Text = "&Force Composition To Total 100%"
        Me.TT.SetToolTip(Me.CMD_FORCE, "Click To Automatically Adjust Composition Values To Total 100%")
        Me.CMD_FORCE.UseVisualStyleBackColor = False
        '
        'CalcTherm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(533, 488)
        Me.Controls.Add(Me.FRM_CALC)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.FRM_PRP)
        Me.Controls.Add(Me.CMD_BASE)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.FRM_METHOD)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Controls.Add(Me.FRM_DATA)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(6, 99)
        Me.MaximizeBox = False
        Me.Name = "CalcTherm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Thermodynamic Properties..."
        CType(Me.GRD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FRM_METHOD.ResumeLayout(False)
        Me.FRM_DATA.ResumeLayout(False)
        Me.FRM_DATA.PerformLayout()
        Me.FRM_PRP.ResumeLayout(False)
        Me.FRM_PRP.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.FRM_CALC.ResumeLayout(False)
        Me.FRM_CALC.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
