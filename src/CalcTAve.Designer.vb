<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcTave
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
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
    Public WithEvents DAT_T2 As System.Windows.Forms.TextBox
    Public WithEvents DAT_T1 As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_TUS As System.Windows.Forms.ComboBox
    Public WithEvents LBL_T2 As System.Windows.Forms.Label
    Public WithEvents LBL_T1 As System.Windows.Forms.Label
    Public WithEvents UNITS_T As System.Windows.Forms.Label
    Public WithEvents FRM_1 As System.Windows.Forms.GroupBox
    Public WithEvents DAT_TAVE2 As System.Windows.Forms.TextBox
    Public WithEvents DAT_TAVE1 As System.Windows.Forms.TextBox
    Public WithEvents LBL_TAVE2 As System.Windows.Forms.Label
    Public WithEvents LBL_TAVE1 As System.Windows.Forms.Label
    Public WithEvents FRM_2 As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcTave))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button
        Me.CMD_CLEAR = New System.Windows.Forms.Button
        Me.CMD_CANCEL = New System.Windows.Forms.Button
        Me.CMD_NOTE = New System.Windows.Forms.Button
        Me.CMD_OPEN = New System.Windows.Forms.Button
        Me.CMD_CLOSE = New System.Windows.Forms.Button
        Me.CMD_SAVE = New System.Windows.Forms.Button
        Me.CMD_PRINT = New System.Windows.Forms.Button
        Me.CMD_CALC = New System.Windows.Forms.Button
        Me.DAT_T2 = New System.Windows.Forms.TextBox
        Me.DAT_T1 = New System.Windows.Forms.TextBox
        Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox
        Me.DAT_TAVE2 = New System.Windows.Forms.TextBox
        Me.DAT_TAVE1 = New System.Windows.Forms.TextBox
        Me.FRM_1 = New System.Windows.Forms.GroupBox
        Me.LBL_T2 = New System.Windows.Forms.Label
        Me.LBL_T1 = New System.Windows.Forms.Label
        Me.UNITS_T = New System.Windows.Forms.Label
        Me.FRM_2 = New System.Windows.Forms.GroupBox
        Me.LBL_TAVE2 = New System.Windows.Forms.Label
        Me.LBL_TAVE1 = New System.Windows.Forms.Label
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem
        Me.CMD_CON_MEN = New System.Windows.Forms.Button
        Me.FRM_1.SuspendLayout()
        Me.FRM_2.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(286, 152)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(135, 25)
        Me.CMD_HELP.TabIndex = 5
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
        Me.CMD_CLEAR.Location = New System.Drawing.Point(147, 152)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(135, 25)
        Me.CMD_CLEAR.TabIndex = 4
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 180)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(107, 25)
        Me.CMD_CANCEL.TabIndex = 7
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'CMD_NOTE
        '
        Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NOTE.Location = New System.Drawing.Point(425, 152)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(136, 25)
        Me.CMD_NOTE.TabIndex = 6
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
        Me.CMD_OPEN.Location = New System.Drawing.Point(119, 180)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(107, 25)
        Me.CMD_OPEN.TabIndex = 8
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(452, 180)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(80, 25)
        Me.CMD_CLOSE.TabIndex = 11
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(230, 180)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(107, 25)
        Me.CMD_SAVE.TabIndex = 9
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(341, 180)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(107, 25)
        Me.CMD_PRINT.TabIndex = 10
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
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 152)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(135, 25)
        Me.CMD_CALC.TabIndex = 3
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        '
        'DAT_T2
        '
        Me.DAT_T2.AcceptsReturn = True
        Me.DAT_T2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_T2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T2.Location = New System.Drawing.Point(388, 20)
        Me.DAT_T2.MaxLength = 0
        Me.DAT_T2.Multiline = True
        Me.DAT_T2.Name = "DAT_T2"
        Me.DAT_T2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T2.Size = New System.Drawing.Size(61, 22)
        Me.DAT_T2.TabIndex = 4
        Me.DAT_T2.Text = " "
        Me.TT.SetToolTip(Me.DAT_T2, "Type A Value")
        '
        'DAT_T1
        '
        Me.DAT_T1.AcceptsReturn = True
        Me.DAT_T1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_T1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T1.Location = New System.Drawing.Point(108, 20)
        Me.DAT_T1.MaxLength = 0
        Me.DAT_T1.Multiline = True
        Me.DAT_T1.Name = "DAT_T1"
        Me.DAT_T1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T1.Size = New System.Drawing.Size(61, 22)
        Me.DAT_T1.TabIndex = 1
        Me.TT.SetToolTip(Me.DAT_T1, "Type A Value")
        '
        'UNIT_LST_TUS
        '
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(172, 20)
        Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
        Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_TUS.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_TAVE2
        '
        Me.DAT_TAVE2.AcceptsReturn = True
        Me.DAT_TAVE2.BackColor = System.Drawing.Color.Yellow
        Me.DAT_TAVE2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TAVE2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TAVE2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TAVE2.Location = New System.Drawing.Point(196, 44)
        Me.DAT_TAVE2.MaxLength = 0
        Me.DAT_TAVE2.Multiline = True
        Me.DAT_TAVE2.Name = "DAT_TAVE2"
        Me.DAT_TAVE2.ReadOnly = True
        Me.DAT_TAVE2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TAVE2.Size = New System.Drawing.Size(253, 22)
        Me.DAT_TAVE2.TabIndex = 3
        Me.DAT_TAVE2.TabStop = False
        Me.TT.SetToolTip(Me.DAT_TAVE2, "Calculated Value")
        '
        'DAT_TAVE1
        '
        Me.DAT_TAVE1.AcceptsReturn = True
        Me.DAT_TAVE1.BackColor = System.Drawing.Color.Yellow
        Me.DAT_TAVE1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TAVE1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TAVE1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TAVE1.Location = New System.Drawing.Point(196, 20)
        Me.DAT_TAVE1.MaxLength = 0
        Me.DAT_TAVE1.Multiline = True
        Me.DAT_TAVE1.Name = "DAT_TAVE1"
        Me.DAT_TAVE1.ReadOnly = True
        Me.DAT_TAVE1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TAVE1.Size = New System.Drawing.Size(253, 22)
        Me.DAT_TAVE1.TabIndex = 1
        Me.DAT_TAVE1.TabStop = False
        Me.TT.SetToolTip(Me.DAT_TAVE1, "Calculated Value")
        '
        'FRM_1
        '
        Me.FRM_1.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_1.Controls.Add(Me.DAT_T2)
        Me.FRM_1.Controls.Add(Me.DAT_T1)
        Me.FRM_1.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_1.Controls.Add(Me.LBL_T2)
        Me.FRM_1.Controls.Add(Me.LBL_T1)
        Me.FRM_1.Controls.Add(Me.UNITS_T)
        Me.FRM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_1.Location = New System.Drawing.Point(8, 4)
        Me.FRM_1.Name = "FRM_1"
        Me.FRM_1.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_1.Size = New System.Drawing.Size(553, 57)
        Me.FRM_1.TabIndex = 0
        Me.FRM_1.TabStop = False
        Me.FRM_1.Tag = "2"
        Me.FRM_1.Text = "Data Values..."
        '
        'LBL_T2
        '
        Me.LBL_T2.AutoSize = True
        Me.LBL_T2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_T2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_T2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_T2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_T2.Location = New System.Drawing.Point(296, 24)
        Me.LBL_T2.Name = "LBL_T2"
        Me.LBL_T2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_T2.Size = New System.Drawing.Size(79, 14)
        Me.LBL_T2.TabIndex = 3
        Me.LBL_T2.Text = "Temperature 2:"
        '
        'LBL_T1
        '
        Me.LBL_T1.AutoSize = True
        Me.LBL_T1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_T1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_T1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_T1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_T1.Location = New System.Drawing.Point(16, 24)
        Me.LBL_T1.Name = "LBL_T1"
        Me.LBL_T1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_T1.Size = New System.Drawing.Size(79, 14)
        Me.LBL_T1.TabIndex = 0
        Me.LBL_T1.Text = "Temperature 1:"
        '
        'UNITS_T
        '
        Me.UNITS_T.AutoSize = True
        Me.UNITS_T.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_T.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_T.Location = New System.Drawing.Point(456, 24)
        Me.UNITS_T.Name = "UNITS_T"
        Me.UNITS_T.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_T.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_T.TabIndex = 5
        Me.UNITS_T.Text = "UNITS"
        '
        'FRM_2
        '
        Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_2.Controls.Add(Me.DAT_TAVE2)
        Me.FRM_2.Controls.Add(Me.DAT_TAVE1)
        Me.FRM_2.Controls.Add(Me.LBL_TAVE2)
        Me.FRM_2.Controls.Add(Me.LBL_TAVE1)
        Me.FRM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_2.Location = New System.Drawing.Point(8, 64)
        Me.FRM_2.Name = "FRM_2"
        Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_2.Size = New System.Drawing.Size(553, 81)
        Me.FRM_2.TabIndex = 1
        Me.FRM_2.TabStop = False
        Me.FRM_2.Tag = "4"
        Me.FRM_2.Text = "Calculated Values..."
        '
        'LBL_TAVE2
        '
        Me.LBL_TAVE2.AutoSize = True
        Me.LBL_TAVE2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TAVE2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TAVE2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TAVE2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TAVE2.Location = New System.Drawing.Point(16, 48)
        Me.LBL_TAVE2.Name = "LBL_TAVE2"
        Me.LBL_TAVE2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TAVE2.Size = New System.Drawing.Size(159, 14)
        Me.LBL_TAVE2.TabIndex = 2
        Me.LBL_TAVE2.Text = "Average Common Temperature:"
        '
        'LBL_TAVE1
        '
        Me.LBL_TAVE1.AutoSize = True
        Me.LBL_TAVE1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TAVE1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TAVE1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TAVE1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TAVE1.Location = New System.Drawing.Point(16, 24)
        Me.LBL_TAVE1.Name = "LBL_TAVE1"
        Me.LBL_TAVE1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TAVE1.Size = New System.Drawing.Size(160, 14)
        Me.LBL_TAVE1.TabIndex = 0
        Me.LBL_TAVE1.Text = "Average Absolute Temperature:"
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
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(536, 180)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 14
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'CalcTAve
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(569, 223)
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
        Me.Controls.Add(Me.FRM_1)
        Me.Controls.Add(Me.FRM_2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(6, 99)
        Me.MaximizeBox = False
        Me.Name = "CalcTave"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Average Temperature..."
        Me.FRM_1.ResumeLayout(False)
        Me.FRM_1.PerformLayout()
        Me.FRM_2.ResumeLayout(False)
        Me.FRM_2.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
End Class
