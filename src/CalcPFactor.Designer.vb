<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class CalcPFactor
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
        Me.MdiParent = My.Forms.LantaNia
        My.Forms.LantaNia.Show()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents DAT_FPM As System.Windows.Forms.TextBox
	Public WithEvents LBL_CALC2 As System.Windows.Forms.Label
	Public WithEvents FRM_3 As System.Windows.Forms.GroupBox
	Public WithEvents CMD_NOTE As System.Windows.Forms.Button
	Public WithEvents CK_PB As System.Windows.Forms.CheckBox
	Public WithEvents UNIT_LST_VUS2 As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_PUS2 As System.Windows.Forms.ComboBox
	Public WithEvents DAT_VB As System.Windows.Forms.TextBox
	Public WithEvents DAT_PB As System.Windows.Forms.TextBox
	Public WithEvents CALC_LBL_VB As System.Windows.Forms.Label
	Public WithEvents LBL_PB As System.Windows.Forms.Label
	Public WithEvents FRM_2 As System.Windows.Forms.GroupBox
	Public WithEvents CMD_OPEN As System.Windows.Forms.Button
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
	Public WithEvents CMD_SAVE As System.Windows.Forms.Button
	Public WithEvents CMD_PRINT As System.Windows.Forms.Button
	Public WithEvents CMD_CALC As System.Windows.Forms.Button
	Public WithEvents UNIT_LST_VUS1 As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_ZUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_Z As System.Windows.Forms.TextBox
	Public WithEvents DAT_V As System.Windows.Forms.TextBox
	Public WithEvents DAT_P1 As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_PUS1 As System.Windows.Forms.ComboBox
	Public WithEvents LBL_Z As System.Windows.Forms.Label
	Public WithEvents LBL_P1 As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_V As System.Windows.Forms.Label
	Public WithEvents FRM_1 As System.Windows.Forms.GroupBox
    Public WithEvents CMD_CON_MEN As Button
    Friend WithEvents CON_MEN As ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As ToolStripMenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcPFactor))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_BASE = New System.Windows.Forms.Button()
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.DAT_FPM = New System.Windows.Forms.TextBox()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.CK_PB = New System.Windows.Forms.CheckBox()
        Me.UNIT_LST_VUS2 = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_PUS2 = New System.Windows.Forms.ComboBox()
        Me.DAT_VB = New System.Windows.Forms.TextBox()
        Me.DAT_PB = New System.Windows.Forms.TextBox()
        Me.CALC_LBL_VB = New System.Windows.Forms.Label()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.UNIT_LST_VUS1 = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
        Me.DAT_Z = New System.Windows.Forms.TextBox()
        Me.DAT_V = New System.Windows.Forms.TextBox()
        Me.DAT_P1 = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_PUS1 = New System.Windows.Forms.ComboBox()
        Me.CALC_LBL_V = New System.Windows.Forms.Label()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.FRM_3 = New System.Windows.Forms.GroupBox()
        Me.LBL_CALC2 = New System.Windows.Forms.Label()
        Me.FRM_2 = New System.Windows.Forms.GroupBox()
        Me.LBL_PB = New System.Windows.Forms.Label()
        Me.FRM_1 = New System.Windows.Forms.GroupBox()
        Me.LBL_Z = New System.Windows.Forms.Label()
        Me.LBL_P1 = New System.Windows.Forms.Label()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRM_3.SuspendLayout()
        Me.FRM_2.SuspendLayout()
        Me.FRM_1.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_BASE
        '
        Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BASE.Location = New System.Drawing.Point(131, 232)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(119, 25)
        Me.CMD_BASE.TabIndex = 12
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
        Me.CMD_HELP.Location = New System.Drawing.Point(377, 232)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(119, 25)
        Me.CMD_HELP.TabIndex = 14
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
        Me.CMD_CLEAR.Location = New System.Drawing.Point(254, 232)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(119, 25)
        Me.CMD_CLEAR.TabIndex = 13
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 260)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(119, 25)
        Me.CMD_CANCEL.TabIndex = 16
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'DAT_FPM
        '
        Me.DAT_FPM.AcceptsReturn = True
        Me.DAT_FPM.BackColor = System.Drawing.Color.Yellow
        Me.DAT_FPM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_FPM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_FPM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_FPM.Location = New System.Drawing.Point(249, 20)
        Me.DAT_FPM.MaxLength = 0
        Me.DAT_FPM.Multiline = True
        Me.DAT_FPM.Name = "DAT_FPM"
        Me.DAT_FPM.ReadOnly = True
        Me.DAT_FPM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_FPM.Size = New System.Drawing.Size(81, 22)
        Me.DAT_FPM.TabIndex = 3
        Me.DAT_FPM.TabStop = False
        Me.TT.SetToolTip(Me.DAT_FPM, "Calculated Value")
        '
        'CMD_NOTE
        '
        Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NOTE.Location = New System.Drawing.Point(500, 232)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(121, 25)
        Me.CMD_NOTE.TabIndex = 15
        Me.CMD_NOTE.Text = "No&tes"
        Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
        Me.CMD_NOTE.UseVisualStyleBackColor = False
        '
        'CK_PB
        '
        Me.CK_PB.BackColor = System.Drawing.SystemColors.Control
        Me.CK_PB.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_PB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_PB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_PB.Location = New System.Drawing.Point(16, 20)
        Me.CK_PB.Name = "CK_PB"
        Me.CK_PB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_PB.Size = New System.Drawing.Size(253, 17)
        Me.CK_PB.TabIndex = 0
        Me.CK_PB.Text = "Use Current Base Pressure Value"
        Me.TT.SetToolTip(Me.CK_PB, "Select To Use The Currently Assigned Base Condition Values")
        Me.CK_PB.UseVisualStyleBackColor = False
        '
        'UNIT_LST_VUS2
        '
        Me.UNIT_LST_VUS2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VUS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VUS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VUS2.Location = New System.Drawing.Point(508, 40)
        Me.UNIT_LST_VUS2.Name = "UNIT_LST_VUS2"
        Me.UNIT_LST_VUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VUS2.Size = New System.Drawing.Size(90, 22)
        Me.UNIT_LST_VUS2.TabIndex = 6
        Me.TT.SetToolTip(Me.UNIT_LST_VUS2, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_PUS2
        '
        Me.UNIT_LST_PUS2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS2.Location = New System.Drawing.Point(176, 40)
        Me.UNIT_LST_PUS2.Name = "UNIT_LST_PUS2"
        Me.UNIT_LST_PUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS2.Size = New System.Drawing.Size(90, 22)
        Me.UNIT_LST_PUS2.Sorted = True
        Me.UNIT_LST_PUS2.TabIndex = 3
        Me.TT.SetToolTip(Me.UNIT_LST_PUS2, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_VB
        '
        Me.DAT_VB.AcceptsReturn = True
        Me.DAT_VB.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_VB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VB.Location = New System.Drawing.Point(424, 40)
        Me.DAT_VB.MaxLength = 0
        Me.DAT_VB.Multiline = True
        Me.DAT_VB.Name = "DAT_VB"
        Me.DAT_VB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VB.Size = New System.Drawing.Size(81, 22)
        Me.DAT_VB.TabIndex = 5
        Me.TT.SetToolTip(Me.DAT_VB, "Type A Value")
        '
        'DAT_PB
        '
        Me.DAT_PB.AcceptsReturn = True
        Me.DAT_PB.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PB.Location = New System.Drawing.Point(92, 40)
        Me.DAT_PB.MaxLength = 0
        Me.DAT_PB.Multiline = True
        Me.DAT_PB.Name = "DAT_PB"
        Me.DAT_PB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PB.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PB.TabIndex = 2
        Me.DAT_PB.Text = " "
        Me.TT.SetToolTip(Me.DAT_PB, "Type A Value")
        '
        'CALC_LBL_VB
        '
        Me.CALC_LBL_VB.AutoSize = True
        Me.CALC_LBL_VB.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_VB.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_VB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_VB.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_VB.Location = New System.Drawing.Point(292, 44)
        Me.CALC_LBL_VB.Name = "CALC_LBL_VB"
        Me.CALC_LBL_VB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_VB.Size = New System.Drawing.Size(45, 14)
        Me.CALC_LBL_VB.TabIndex = 4
        Me.CALC_LBL_VB.Tag = "6"
        Me.CALC_LBL_VB.Text = "Volume:"
        Me.TT.SetToolTip(Me.CALC_LBL_VB, "Click To Indicate As Calculated Item")
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(131, 260)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(119, 25)
        Me.CMD_OPEN.TabIndex = 17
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(500, 260)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(92, 25)
        Me.CMD_CLOSE.TabIndex = 20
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(254, 260)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(119, 25)
        Me.CMD_SAVE.TabIndex = 18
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(377, 260)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(119, 25)
        Me.CMD_PRINT.TabIndex = 19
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
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 232)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(119, 25)
        Me.CMD_CALC.TabIndex = 11
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        '
        'UNIT_LST_VUS1
        '
        Me.UNIT_LST_VUS1.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VUS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VUS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VUS1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VUS1.Location = New System.Drawing.Point(176, 44)
        Me.UNIT_LST_VUS1.Name = "UNIT_LST_VUS1"
        Me.UNIT_LST_VUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VUS1.Size = New System.Drawing.Size(90, 22)
        Me.UNIT_LST_VUS1.TabIndex = 5
        Me.TT.SetToolTip(Me.UNIT_LST_VUS1, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_ZUS
        '
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(508, 20)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(90, 22)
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
        Me.DAT_Z.Location = New System.Drawing.Point(424, 20)
        Me.DAT_Z.MaxLength = 0
        Me.DAT_Z.Multiline = True
        Me.DAT_Z.Name = "DAT_Z"
        Me.DAT_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Z.TabIndex = 7
        Me.DAT_Z.Text = " "
        Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
        '
        'DAT_V
        '
        Me.DAT_V.AcceptsReturn = True
        Me.DAT_V.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_V.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_V.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_V.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_V.Location = New System.Drawing.Point(92, 44)
        Me.DAT_V.MaxLength = 0
        Me.DAT_V.Multiline = True
        Me.DAT_V.Name = "DAT_V"
        Me.DAT_V.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_V.Size = New System.Drawing.Size(81, 22)
        Me.DAT_V.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_V, "Type A Value")
        '
        'DAT_P1
        '
        Me.DAT_P1.AcceptsReturn = True
        Me.DAT_P1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_P1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_P1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_P1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_P1.Location = New System.Drawing.Point(92, 20)
        Me.DAT_P1.MaxLength = 0
        Me.DAT_P1.Multiline = True
        Me.DAT_P1.Name = "DAT_P1"
        Me.DAT_P1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_P1.Size = New System.Drawing.Size(81, 22)
        Me.DAT_P1.TabIndex = 1
        Me.TT.SetToolTip(Me.DAT_P1, "Type A Value")
        '
        'UNIT_LST_PUS1
        '
        Me.UNIT_LST_PUS1.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS1.Location = New System.Drawing.Point(176, 20)
        Me.UNIT_LST_PUS1.Name = "UNIT_LST_PUS1"
        Me.UNIT_LST_PUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS1.Size = New System.Drawing.Size(90, 22)
        Me.UNIT_LST_PUS1.Sorted = True
        Me.UNIT_LST_PUS1.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_PUS1, "Dimensional Units - Select A Unit From The List")
        '
        'CALC_LBL_V
        '
        Me.CALC_LBL_V.AutoSize = True
        Me.CALC_LBL_V.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_V.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_V.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_V.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_V.Location = New System.Drawing.Point(16, 48)
        Me.CALC_LBL_V.Name = "CALC_LBL_V"
        Me.CALC_LBL_V.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_V.Size = New System.Drawing.Size(45, 14)
        Me.CALC_LBL_V.TabIndex = 3
        Me.CALC_LBL_V.Tag = "1"
        Me.CALC_LBL_V.Text = "Volume:"
        Me.TT.SetToolTip(Me.CALC_LBL_V, "Click To Indicate As Calculated Item")
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(596, 260)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 21
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'FRM_3
        '
        Me.FRM_3.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_3.Controls.Add(Me.DAT_FPM)
        Me.FRM_3.Controls.Add(Me.LBL_CALC2)
        Me.FRM_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_3.Location = New System.Drawing.Point(8, 168)
        Me.FRM_3.Name = "FRM_3"
        Me.FRM_3.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_3.Size = New System.Drawing.Size(613, 57)
        Me.FRM_3.TabIndex = 2
        Me.FRM_3.TabStop = False
        Me.FRM_3.Tag = "4"
        Me.FRM_3.Text = "Calculated Values..."
        '
        'LBL_CALC2
        '
        Me.LBL_CALC2.AutoSize = True
        Me.LBL_CALC2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC2.Location = New System.Drawing.Point(16, 24)
        Me.LBL_CALC2.Name = "LBL_CALC2"
        Me.LBL_CALC2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC2.Size = New System.Drawing.Size(185, 14)
        Me.LBL_CALC2.TabIndex = 2
        Me.LBL_CALC2.Text = "Fixed Pressure Measurement Factor:"
        '
        'FRM_2
        '
        Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_2.Controls.Add(Me.CK_PB)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_VUS2)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_PUS2)
        Me.FRM_2.Controls.Add(Me.DAT_VB)
        Me.FRM_2.Controls.Add(Me.DAT_PB)
        Me.FRM_2.Controls.Add(Me.CALC_LBL_VB)
        Me.FRM_2.Controls.Add(Me.LBL_PB)
        Me.FRM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_2.Location = New System.Drawing.Point(8, 88)
        Me.FRM_2.Name = "FRM_2"
        Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_2.Size = New System.Drawing.Size(613, 77)
        Me.FRM_2.TabIndex = 1
        Me.FRM_2.TabStop = False
        Me.FRM_2.Tag = "0"
        Me.FRM_2.Text = "Base Conditions..."
        '
        'LBL_PB
        '
        Me.LBL_PB.AutoSize = True
        Me.LBL_PB.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PB.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.FRM_1.Controls.Add(Me.UNIT_LST_VUS1)
        Me.FRM_1.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_1.Controls.Add(Me.DAT_Z)
        Me.FRM_1.Controls.Add(Me.DAT_V)
        Me.FRM_1.Controls.Add(Me.DAT_P1)
        Me.FRM_1.Controls.Add(Me.UNIT_LST_PUS1)
        Me.FRM_1.Controls.Add(Me.LBL_Z)
        Me.FRM_1.Controls.Add(Me.LBL_P1)
        Me.FRM_1.Controls.Add(Me.CALC_LBL_V)
        Me.FRM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_1.Location = New System.Drawing.Point(8, 4)
        Me.FRM_1.Name = "FRM_1"
        Me.FRM_1.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_1.Size = New System.Drawing.Size(613, 81)
        Me.FRM_1.TabIndex = 0
        Me.FRM_1.TabStop = False
        Me.FRM_1.Tag = "2"
        Me.FRM_1.Text = "Meter Conditions..."
        '
        'LBL_Z
        '
        Me.LBL_Z.AutoSize = True
        Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z.Location = New System.Drawing.Point(292, 24)
        Me.LBL_Z.Name = "LBL_Z"
        Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
        Me.LBL_Z.TabIndex = 6
        Me.LBL_Z.Text = "Elevation:"
        '
        'LBL_P1
        '
        Me.LBL_P1.AutoSize = True
        Me.LBL_P1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_P1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_P1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_P1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_P1.Location = New System.Drawing.Point(16, 24)
        Me.LBL_P1.Name = "LBL_P1"
        Me.LBL_P1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_P1.Size = New System.Drawing.Size(54, 14)
        Me.LBL_P1.TabIndex = 0
        Me.LBL_P1.Text = "Pressure:"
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
        'CalcPFactor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(629, 304)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_BASE)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.FRM_3)
        Me.Controls.Add(Me.CMD_NOTE)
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
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(6, 99)
        Me.MaximizeBox = False
        Me.Name = "CalcPFactor"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Fixed Pressure Measurement Factor..."
        Me.FRM_3.ResumeLayout(False)
        Me.FRM_3.PerformLayout()
        Me.FRM_2.ResumeLayout(False)
        Me.FRM_2.PerformLayout()
        Me.FRM_1.ResumeLayout(False)
        Me.FRM_1.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
