<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcFlowLimit
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = My.Forms.LantaNia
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
	Public WithEvents LST_METHOD As System.Windows.Forms.ComboBox
	Public WithEvents FRM_1 As System.Windows.Forms.GroupBox
	Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents CMD_NOTE As System.Windows.Forms.Button
	Public WithEvents CMD_OPEN As System.Windows.Forms.Button
	Public WithEvents CMD_BASE As System.Windows.Forms.Button
	Public WithEvents DAT_CALC3 As System.Windows.Forms.TextBox
	Public WithEvents DAT_CALC1 As System.Windows.Forms.TextBox
	Public WithEvents DAT_CALC2 As System.Windows.Forms.TextBox
	Public WithEvents UNITS_CALC3 As System.Windows.Forms.Label
	Public WithEvents LBL_CALC3 As System.Windows.Forms.Label
	Public WithEvents UNITS_CALC1 As System.Windows.Forms.Label
	Public WithEvents UNITS_CALC2 As System.Windows.Forms.Label
	Public WithEvents LBL_CALC1 As System.Windows.Forms.Label
	Public WithEvents LBL_CALC2 As System.Windows.Forms.Label
	Public WithEvents FRM_3 As System.Windows.Forms.GroupBox
	Public WithEvents DAT_ZB As System.Windows.Forms.TextBox
	Public WithEvents DAT_ZF As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_QUS As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_ORF As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_TUS As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_ZUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_TF As System.Windows.Forms.TextBox
	Public WithEvents DAT_Z As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_DUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_SP As System.Windows.Forms.TextBox
	Public WithEvents DAT_Q As System.Windows.Forms.TextBox
	Public WithEvents LBL_ZB As System.Windows.Forms.Label
	Public WithEvents LBL_ZF As System.Windows.Forms.Label
	Public WithEvents LBL_TF As System.Windows.Forms.Label
	Public WithEvents LBL_Z As System.Windows.Forms.Label
	Public WithEvents LBL_SP As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_Q As System.Windows.Forms.Label
	Public WithEvents CALC_LBL_ORF As System.Windows.Forms.Label
	Public WithEvents FRM_2 As System.Windows.Forms.GroupBox
	Public WithEvents CMD_CALC As System.Windows.Forms.Button
	Public WithEvents CMD_PRINT As System.Windows.Forms.Button
	Public WithEvents CMD_SAVE As System.Windows.Forms.Button
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcFlowLimit))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button
        Me.LST_METHOD = New System.Windows.Forms.ComboBox
        Me.CMD_CLEAR = New System.Windows.Forms.Button
        Me.CMD_CANCEL = New System.Windows.Forms.Button
        Me.CMD_NOTE = New System.Windows.Forms.Button
        Me.CMD_OPEN = New System.Windows.Forms.Button
        Me.CMD_BASE = New System.Windows.Forms.Button
        Me.DAT_CALC3 = New System.Windows.Forms.TextBox
        Me.DAT_CALC1 = New System.Windows.Forms.TextBox
        Me.DAT_CALC2 = New System.Windows.Forms.TextBox
        Me.DAT_ZB = New System.Windows.Forms.TextBox
        Me.DAT_ZF = New System.Windows.Forms.TextBox
        Me.UNIT_LST_QUS = New System.Windows.Forms.ComboBox
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox
        Me.DAT_ORF = New System.Windows.Forms.TextBox
        Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox
        Me.DAT_TF = New System.Windows.Forms.TextBox
        Me.DAT_Z = New System.Windows.Forms.TextBox
        Me.UNIT_LST_DUS = New System.Windows.Forms.ComboBox
        Me.DAT_SP = New System.Windows.Forms.TextBox
        Me.DAT_Q = New System.Windows.Forms.TextBox
        Me.CALC_LBL_Q = New System.Windows.Forms.Label
        Me.CALC_LBL_ORF = New System.Windows.Forms.Label
        Me.CMD_CALC = New System.Windows.Forms.Button
        Me.CMD_PRINT = New System.Windows.Forms.Button
        Me.CMD_SAVE = New System.Windows.Forms.Button
        Me.CMD_CLOSE = New System.Windows.Forms.Button
        Me.CMD_CON_MEN = New System.Windows.Forms.Button
        Me.FRM_1 = New System.Windows.Forms.GroupBox
        Me.FRM_3 = New System.Windows.Forms.GroupBox
        Me.UNITS_CALC3 = New System.Windows.Forms.Label
        Me.LBL_CALC3 = New System.Windows.Forms.Label
        Me.UNITS_CALC1 = New System.Windows.Forms.Label
        Me.UNITS_CALC2 = New System.Windows.Forms.Label
        Me.LBL_CALC1 = New System.Windows.Forms.Label
        Me.LBL_CALC2 = New System.Windows.Forms.Label
        Me.FRM_2 = New System.Windows.Forms.GroupBox
        Me.LBL_ZB = New System.Windows.Forms.Label
        Me.LBL_ZF = New System.Windows.Forms.Label
        Me.LBL_TF = New System.Windows.Forms.Label
        Me.LBL_Z = New System.Windows.Forms.Label
        Me.LBL_SP = New System.Windows.Forms.Label
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem
        Me.FRM_1.SuspendLayout()
        Me.FRM_3.SuspendLayout()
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
        Me.CMD_HELP.Location = New System.Drawing.Point(380, 284)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(120, 25)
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
        Me.LST_METHOD.Location = New System.Drawing.Point(20, 20)
        Me.LST_METHOD.Name = "LST_METHOD"
        Me.LST_METHOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_METHOD.Size = New System.Drawing.Size(581, 22)
        Me.LST_METHOD.TabIndex = 0
        Me.TT.SetToolTip(Me.LST_METHOD, "Select An Item From The List")
        '
        'CMD_CLEAR
        '
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(256, 284)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(120, 25)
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 312)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(120, 25)
        Me.CMD_CANCEL.TabIndex = 18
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
        Me.CMD_NOTE.Location = New System.Drawing.Point(504, 284)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(121, 25)
        Me.CMD_NOTE.TabIndex = 17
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
        Me.CMD_OPEN.Location = New System.Drawing.Point(132, 312)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(120, 25)
        Me.CMD_OPEN.TabIndex = 19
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
        Me.CMD_BASE.Location = New System.Drawing.Point(132, 284)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(120, 25)
        Me.CMD_BASE.TabIndex = 14
        Me.CMD_BASE.Text = "&Base Conditions"
        Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
        Me.CMD_BASE.UseVisualStyleBackColor = False
        '
        'DAT_CALC3
        '
        Me.DAT_CALC3.AcceptsReturn = True
        Me.DAT_CALC3.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CALC3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CALC3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CALC3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CALC3.Location = New System.Drawing.Point(272, 44)
        Me.DAT_CALC3.MaxLength = 0
        Me.DAT_CALC3.Multiline = True
        Me.DAT_CALC3.Name = "DAT_CALC3"
        Me.DAT_CALC3.ReadOnly = True
        Me.DAT_CALC3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CALC3.Size = New System.Drawing.Size(81, 22)
        Me.DAT_CALC3.TabIndex = 7
        Me.DAT_CALC3.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CALC3, "Calculated Value")
        '
        'DAT_CALC1
        '
        Me.DAT_CALC1.AcceptsReturn = True
        Me.DAT_CALC1.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CALC1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CALC1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CALC1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CALC1.Location = New System.Drawing.Point(131, 20)
        Me.DAT_CALC1.MaxLength = 0
        Me.DAT_CALC1.Multiline = True
        Me.DAT_CALC1.Name = "DAT_CALC1"
        Me.DAT_CALC1.ReadOnly = True
        Me.DAT_CALC1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CALC1.Size = New System.Drawing.Size(81, 22)
        Me.DAT_CALC1.TabIndex = 1
        Me.DAT_CALC1.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CALC1, "Calculated Value")
        '
        'DAT_CALC2
        '
        Me.DAT_CALC2.AcceptsReturn = True
        Me.DAT_CALC2.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CALC2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CALC2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CALC2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CALC2.Location = New System.Drawing.Point(424, 20)
        Me.DAT_CALC2.MaxLength = 0
        Me.DAT_CALC2.Multiline = True
        Me.DAT_CALC2.Name = "DAT_CALC2"
        Me.DAT_CALC2.ReadOnly = True
        Me.DAT_CALC2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CALC2.Size = New System.Drawing.Size(81, 22)
        Me.DAT_CALC2.TabIndex = 4
        Me.DAT_CALC2.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CALC2, "Calculated Value")
        '
        'DAT_ZB
        '
        Me.DAT_ZB.AcceptsReturn = True
        Me.DAT_ZB.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_ZB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ZB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ZB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ZB.Location = New System.Drawing.Point(508, 44)
        Me.DAT_ZB.MaxLength = 0
        Me.DAT_ZB.Multiline = True
        Me.DAT_ZB.Name = "DAT_ZB"
        Me.DAT_ZB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ZB.Size = New System.Drawing.Size(93, 22)
        Me.DAT_ZB.TabIndex = 17
        Me.TT.SetToolTip(Me.DAT_ZB, "Type A Value")
        '
        'DAT_ZF
        '
        Me.DAT_ZF.AcceptsReturn = True
        Me.DAT_ZF.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_ZF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ZF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ZF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ZF.Location = New System.Drawing.Point(508, 68)
        Me.DAT_ZF.MaxLength = 0
        Me.DAT_ZF.Multiline = True
        Me.DAT_ZF.Name = "DAT_ZF"
        Me.DAT_ZF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ZF.Size = New System.Drawing.Size(93, 22)
        Me.DAT_ZF.TabIndex = 19
        Me.TT.SetToolTip(Me.DAT_ZF, "Type A Value")
        '
        'UNIT_LST_QUS
        '
        Me.UNIT_LST_QUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_QUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_QUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_QUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_QUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_QUS.Location = New System.Drawing.Point(215, 44)
        Me.UNIT_LST_QUS.Name = "UNIT_LST_QUS"
        Me.UNIT_LST_QUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_QUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_QUS.TabIndex = 6
        Me.TT.SetToolTip(Me.UNIT_LST_QUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(215, 68)
        Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
        Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_PUS.Sorted = True
        Me.UNIT_LST_PUS.TabIndex = 9
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_ORF
        '
        Me.DAT_ORF.AcceptsReturn = True
        Me.DAT_ORF.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_ORF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_ORF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_ORF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_ORF.Location = New System.Drawing.Point(131, 20)
        Me.DAT_ORF.MaxLength = 0
        Me.DAT_ORF.Multiline = True
        Me.DAT_ORF.Name = "DAT_ORF"
        Me.DAT_ORF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_ORF.Size = New System.Drawing.Size(81, 22)
        Me.DAT_ORF.TabIndex = 2
        Me.TT.SetToolTip(Me.DAT_ORF, "Type A Value")
        '
        'UNIT_LST_TUS
        '
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(215, 92)
        Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
        Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_TUS.TabIndex = 12
        Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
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
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_ZUS.TabIndex = 15
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_TF
        '
        Me.DAT_TF.AcceptsReturn = True
        Me.DAT_TF.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TF.Location = New System.Drawing.Point(131, 92)
        Me.DAT_TF.MaxLength = 0
        Me.DAT_TF.Multiline = True
        Me.DAT_TF.Name = "DAT_TF"
        Me.DAT_TF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TF.Size = New System.Drawing.Size(81, 22)
        Me.DAT_TF.TabIndex = 11
        Me.TT.SetToolTip(Me.DAT_TF, "Type A Value")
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
        Me.DAT_Z.TabIndex = 14
        Me.TT.SetToolTip(Me.DAT_Z, "Type A Value")
        '
        'UNIT_LST_DUS
        '
        Me.UNIT_LST_DUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DUS.Location = New System.Drawing.Point(215, 20)
        Me.UNIT_LST_DUS.Name = "UNIT_LST_DUS"
        Me.UNIT_LST_DUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_DUS.TabIndex = 3
        Me.TT.SetToolTip(Me.UNIT_LST_DUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_SP
        '
        Me.DAT_SP.AcceptsReturn = True
        Me.DAT_SP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_SP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SP.Location = New System.Drawing.Point(131, 68)
        Me.DAT_SP.MaxLength = 0
        Me.DAT_SP.Multiline = True
        Me.DAT_SP.Name = "DAT_SP"
        Me.DAT_SP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SP.Size = New System.Drawing.Size(81, 22)
        Me.DAT_SP.TabIndex = 8
        Me.TT.SetToolTip(Me.DAT_SP, "Type A Value")
        '
        'DAT_Q
        '
        Me.DAT_Q.AcceptsReturn = True
        Me.DAT_Q.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Q.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Q.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Q.Location = New System.Drawing.Point(131, 44)
        Me.DAT_Q.MaxLength = 0
        Me.DAT_Q.Multiline = True
        Me.DAT_Q.Name = "DAT_Q"
        Me.DAT_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Q.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Q.TabIndex = 5
        Me.DAT_Q.Text = " "
        Me.TT.SetToolTip(Me.DAT_Q, "Type A Value")
        '
        'CALC_LBL_Q
        '
        Me.CALC_LBL_Q.AutoSize = True
        Me.CALC_LBL_Q.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_Q.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_Q.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_Q.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_Q.Location = New System.Drawing.Point(16, 48)
        Me.CALC_LBL_Q.Name = "CALC_LBL_Q"
        Me.CALC_LBL_Q.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_Q.Size = New System.Drawing.Size(59, 14)
        Me.CALC_LBL_Q.TabIndex = 4
        Me.CALC_LBL_Q.Tag = "1"
        Me.CALC_LBL_Q.Text = "Flow Rate:"
        Me.TT.SetToolTip(Me.CALC_LBL_Q, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_ORF
        '
        Me.CALC_LBL_ORF.AutoSize = True
        Me.CALC_LBL_ORF.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_ORF.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_ORF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_ORF.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_ORF.Location = New System.Drawing.Point(16, 24)
        Me.CALC_LBL_ORF.Name = "CALC_LBL_ORF"
        Me.CALC_LBL_ORF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_ORF.Size = New System.Drawing.Size(66, 14)
        Me.CALC_LBL_ORF.TabIndex = 1
        Me.CALC_LBL_ORF.Tag = "0"
        Me.CALC_LBL_ORF.Text = "Orifice Size:"
        Me.TT.SetToolTip(Me.CALC_LBL_ORF, "Click To Indicate As Calculated Item")
        '
        'CMD_CALC
        '
        Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 284)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(120, 25)
        Me.CMD_CALC.TabIndex = 13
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(380, 312)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(120, 25)
        Me.CMD_PRINT.TabIndex = 21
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(256, 312)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(120, 25)
        Me.CMD_SAVE.TabIndex = 20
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(504, 312)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(92, 25)
        Me.CMD_CLOSE.TabIndex = 22
        Me.CMD_CLOSE.Text = "&Close"
        Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(600, 312)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 23
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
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
        Me.FRM_1.Size = New System.Drawing.Size(617, 57)
        Me.FRM_1.TabIndex = 0
        Me.FRM_1.TabStop = False
        Me.FRM_1.Tag = "1"
        Me.FRM_1.Text = "Device Type..."
        '
        'FRM_3
        '
        Me.FRM_3.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_3.Controls.Add(Me.DAT_CALC3)
        Me.FRM_3.Controls.Add(Me.DAT_CALC1)
        Me.FRM_3.Controls.Add(Me.DAT_CALC2)
        Me.FRM_3.Controls.Add(Me.UNITS_CALC3)
        Me.FRM_3.Controls.Add(Me.LBL_CALC3)
        Me.FRM_3.Controls.Add(Me.UNITS_CALC1)
        Me.FRM_3.Controls.Add(Me.UNITS_CALC2)
        Me.FRM_3.Controls.Add(Me.LBL_CALC1)
        Me.FRM_3.Controls.Add(Me.LBL_CALC2)
        Me.FRM_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_3.Location = New System.Drawing.Point(8, 196)
        Me.FRM_3.Name = "FRM_3"
        Me.FRM_3.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_3.Size = New System.Drawing.Size(617, 81)
        Me.FRM_3.TabIndex = 2
        Me.FRM_3.TabStop = False
        Me.FRM_3.Tag = "4"
        Me.FRM_3.Text = "Calculated Values..."
        '
        'UNITS_CALC3
        '
        Me.UNITS_CALC3.AutoSize = True
        Me.UNITS_CALC3.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_CALC3.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_CALC3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_CALC3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_CALC3.Location = New System.Drawing.Point(360, 48)
        Me.UNITS_CALC3.Name = "UNITS_CALC3"
        Me.UNITS_CALC3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_CALC3.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_CALC3.TabIndex = 8
        Me.UNITS_CALC3.Text = "Units"
        '
        'LBL_CALC3
        '
        Me.LBL_CALC3.AutoSize = True
        Me.LBL_CALC3.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC3.Location = New System.Drawing.Point(16, 48)
        Me.LBL_CALC3.Name = "LBL_CALC3"
        Me.LBL_CALC3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC3.Size = New System.Drawing.Size(217, 14)
        Me.LBL_CALC3.TabIndex = 6
        Me.LBL_CALC3.Text = "Maximum Allowable Orifice Plate Thickness:"
        '
        'UNITS_CALC1
        '
        Me.UNITS_CALC1.AutoSize = True
        Me.UNITS_CALC1.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_CALC1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_CALC1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_CALC1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_CALC1.Location = New System.Drawing.Point(219, 24)
        Me.UNITS_CALC1.Name = "UNITS_CALC1"
        Me.UNITS_CALC1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_CALC1.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_CALC1.TabIndex = 2
        Me.UNITS_CALC1.Text = "Units"
        '
        'UNITS_CALC2
        '
        Me.UNITS_CALC2.AutoSize = True
        Me.UNITS_CALC2.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_CALC2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_CALC2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_CALC2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_CALC2.Location = New System.Drawing.Point(512, 24)
        Me.UNITS_CALC2.Name = "UNITS_CALC2"
        Me.UNITS_CALC2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_CALC2.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_CALC2.TabIndex = 5
        Me.UNITS_CALC2.Text = "Units"
        '
        'LBL_CALC1
        '
        Me.LBL_CALC1.AutoSize = True
        Me.LBL_CALC1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC1.Location = New System.Drawing.Point(16, 24)
        Me.LBL_CALC1.Name = "LBL_CALC1"
        Me.LBL_CALC1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC1.Size = New System.Drawing.Size(93, 14)
        Me.LBL_CALC1.TabIndex = 0
        Me.LBL_CALC1.Text = "Actual Flow Rate:"
        '
        'LBL_CALC2
        '
        Me.LBL_CALC2.AutoSize = True
        Me.LBL_CALC2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC2.Location = New System.Drawing.Point(320, 24)
        Me.LBL_CALC2.Name = "LBL_CALC2"
        Me.LBL_CALC2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC2.Size = New System.Drawing.Size(80, 14)
        Me.LBL_CALC2.TabIndex = 3
        Me.LBL_CALC2.Text = "Pressure Drop:"
        '
        'FRM_2
        '
        Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_2.Controls.Add(Me.DAT_ZB)
        Me.FRM_2.Controls.Add(Me.DAT_ZF)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_QUS)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_2.Controls.Add(Me.DAT_ORF)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_2.Controls.Add(Me.DAT_TF)
        Me.FRM_2.Controls.Add(Me.DAT_Z)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_DUS)
        Me.FRM_2.Controls.Add(Me.DAT_SP)
        Me.FRM_2.Controls.Add(Me.DAT_Q)
        Me.FRM_2.Controls.Add(Me.LBL_ZB)
        Me.FRM_2.Controls.Add(Me.LBL_ZF)
        Me.FRM_2.Controls.Add(Me.LBL_TF)
        Me.FRM_2.Controls.Add(Me.LBL_Z)
        Me.FRM_2.Controls.Add(Me.LBL_SP)
        Me.FRM_2.Controls.Add(Me.CALC_LBL_Q)
        Me.FRM_2.Controls.Add(Me.CALC_LBL_ORF)
        Me.FRM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_2.Location = New System.Drawing.Point(8, 64)
        Me.FRM_2.Name = "FRM_2"
        Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_2.Size = New System.Drawing.Size(617, 129)
        Me.FRM_2.TabIndex = 1
        Me.FRM_2.TabStop = False
        Me.FRM_2.Tag = "0"
        Me.FRM_2.Text = "Device Data && Flow Conditions..."
        '
        'LBL_ZB
        '
        Me.LBL_ZB.AutoSize = True
        Me.LBL_ZB.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ZB.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ZB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ZB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ZB.Location = New System.Drawing.Point(320, 48)
        Me.LBL_ZB.Name = "LBL_ZB"
        Me.LBL_ZB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ZB.Size = New System.Drawing.Size(152, 14)
        Me.LBL_ZB.TabIndex = 16
        Me.LBL_ZB.Text = "Compressibility Factor (Base):"
        '
        'LBL_ZF
        '
        Me.LBL_ZF.AutoSize = True
        Me.LBL_ZF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ZF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ZF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ZF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ZF.Location = New System.Drawing.Point(320, 72)
        Me.LBL_ZF.Name = "LBL_ZF"
        Me.LBL_ZF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ZF.Size = New System.Drawing.Size(165, 14)
        Me.LBL_ZF.TabIndex = 18
        Me.LBL_ZF.Text = "Compressibility Factor (Flowing):"
        '
        'LBL_TF
        '
        Me.LBL_TF.AutoSize = True
        Me.LBL_TF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TF.Location = New System.Drawing.Point(16, 96)
        Me.LBL_TF.Name = "LBL_TF"
        Me.LBL_TF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TF.Size = New System.Drawing.Size(111, 14)
        Me.LBL_TF.TabIndex = 10
        Me.LBL_TF.Text = "Flowing Temperature:"
        '
        'LBL_Z
        '
        Me.LBL_Z.AutoSize = True
        Me.LBL_Z.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z.Location = New System.Drawing.Point(320, 24)
        Me.LBL_Z.Name = "LBL_Z"
        Me.LBL_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z.Size = New System.Drawing.Size(53, 14)
        Me.LBL_Z.TabIndex = 13
        Me.LBL_Z.Text = "Elevation:"
        '
        'LBL_SP
        '
        Me.LBL_SP.AutoSize = True
        Me.LBL_SP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SP.Location = New System.Drawing.Point(16, 72)
        Me.LBL_SP.Name = "LBL_SP"
        Me.LBL_SP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SP.Size = New System.Drawing.Size(84, 14)
        Me.LBL_SP.TabIndex = 7
        Me.LBL_SP.Text = "Static Pressure:"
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
        'CalcFlowLimit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(633, 355)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.FRM_1)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.CMD_BASE)
        Me.Controls.Add(Me.FRM_3)
        Me.Controls.Add(Me.FRM_2)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(22, 72)
        Me.MaximizeBox = False
        Me.Name = "CalcFlowLimit"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Flow Limiting Device Values..."
        Me.FRM_1.ResumeLayout(False)
        Me.FRM_3.ResumeLayout(False)
        Me.FRM_3.PerformLayout()
        Me.FRM_2.ResumeLayout(False)
        Me.FRM_2.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
