<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class CalcInterchange
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		'This form is an MDI child.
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
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents DAT_CALC As System.Windows.Forms.TextBox
    Public WithEvents FRM_CALC As System.Windows.Forms.GroupBox
    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
    Public WithEvents LST_PRP_A As System.Windows.Forms.ComboBox
    Public WithEvents DAT_HV_A As System.Windows.Forms.TextBox
    Public WithEvents DAT_SG_A As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_HVUS_A As System.Windows.Forms.ComboBox
    Public WithEvents LBL_PRP_A As System.Windows.Forms.Label
    Public WithEvents LBL_HV_A As System.Windows.Forms.Label
    Public WithEvents LBL_SG_A As System.Windows.Forms.Label
    Public WithEvents FRM_A As System.Windows.Forms.GroupBox
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcInterchange))
        Me.TT = New System.Windows.Forms.ToolTip(components)
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.DAT_CALC = New System.Windows.Forms.TextBox()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.LST_PRP_A = New System.Windows.Forms.ComboBox()
        Me.DAT_HV_A = New System.Windows.Forms.TextBox()
        Me.DAT_SG_A = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_HVUS_A = New System.Windows.Forms.ComboBox()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.DAT_HV_S = New System.Windows.Forms.TextBox()
        Me.DAT_SG_S = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_HVUS_S = New System.Windows.Forms.ComboBox()
        Me.LST_PRP_S = New System.Windows.Forms.ComboBox()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.FRM_CALC = New System.Windows.Forms.GroupBox()
        Me.LBL_WOBIDX = New System.Windows.Forms.Label()
        Me.FRM_A = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LBL_PRP_A = New System.Windows.Forms.Label()
        Me.LBL_HV_A = New System.Windows.Forms.Label()
        Me.LBL_SG_A = New System.Windows.Forms.Label()
        Me.FRM_S = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LBL_PRP_S = New System.Windows.Forms.Label()
        Me.LBL_HV_S = New System.Windows.Forms.Label()
        Me.LBL_SG_S = New System.Windows.Forms.Label()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRM_CALC.SuspendLayout()
        Me.FRM_A.SuspendLayout()
        Me.FRM_S.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(274, 360)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(129, 25)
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 388)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(102, 25)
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
        Me.CMD_NOTE.Location = New System.Drawing.Point(407, 360)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(128, 25)
        Me.CMD_NOTE.TabIndex = 6
        Me.CMD_NOTE.Text = "No&tes"
        Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
        Me.CMD_NOTE.UseVisualStyleBackColor = False
        '
        'DAT_CALC
        '
        Me.DAT_CALC.AcceptsReturn = True
        Me.DAT_CALC.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CALC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CALC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CALC.Location = New System.Drawing.Point(16, 20)
        Me.DAT_CALC.MaxLength = 0
        Me.DAT_CALC.Multiline = True
        Me.DAT_CALC.Name = "DAT_CALC"
        Me.DAT_CALC.ReadOnly = True
        Me.DAT_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CALC.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DAT_CALC.Size = New System.Drawing.Size(495, 102)
        Me.DAT_CALC.TabIndex = 0
        Me.DAT_CALC.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CALC, "Calculated Values")
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(114, 388)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(102, 25)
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(432, 388)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(74, 25)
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(220, 388)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(102, 25)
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(326, 388)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(102, 25)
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
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 360)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(129, 25)
        Me.CMD_CALC.TabIndex = 3
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        '
        'LST_PRP_A
        '
        Me.LST_PRP_A.BackColor = System.Drawing.SystemColors.Window
        Me.LST_PRP_A.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_PRP_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_PRP_A.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_PRP_A.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_PRP_A.Location = New System.Drawing.Point(136, 20)
        Me.LST_PRP_A.Name = "LST_PRP_A"
        Me.LST_PRP_A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_PRP_A.Size = New System.Drawing.Size(375, 22)
        Me.LST_PRP_A.TabIndex = 1
        Me.TT.SetToolTip(Me.LST_PRP_A, "Select A File From The List")
        '
        'DAT_HV_A
        '
        Me.DAT_HV_A.AcceptsReturn = True
        Me.DAT_HV_A.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_HV_A.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_HV_A.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_HV_A.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_HV_A.Location = New System.Drawing.Point(136, 68)
        Me.DAT_HV_A.MaxLength = 0
        Me.DAT_HV_A.Multiline = True
        Me.DAT_HV_A.Name = "DAT_HV_A"
        Me.DAT_HV_A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_HV_A.Size = New System.Drawing.Size(81, 22)
        Me.DAT_HV_A.TabIndex = 5
        Me.DAT_HV_A.Text = " "
        Me.TT.SetToolTip(Me.DAT_HV_A, "Type A Value")
        '
        'DAT_SG_A
        '
        Me.DAT_SG_A.AcceptsReturn = True
        Me.DAT_SG_A.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_SG_A.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SG_A.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SG_A.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SG_A.Location = New System.Drawing.Point(136, 44)
        Me.DAT_SG_A.MaxLength = 0
        Me.DAT_SG_A.Multiline = True
        Me.DAT_SG_A.Name = "DAT_SG_A"
        Me.DAT_SG_A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SG_A.Size = New System.Drawing.Size(81, 22)
        Me.DAT_SG_A.TabIndex = 3
        Me.TT.SetToolTip(Me.DAT_SG_A, "Type A Value")
        '
        'UNIT_LST_HVUS_A
        '
        Me.UNIT_LST_HVUS_A.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_HVUS_A.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_HVUS_A.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_HVUS_A.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_HVUS_A.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_HVUS_A.Location = New System.Drawing.Point(220, 68)
        Me.UNIT_LST_HVUS_A.Name = "UNIT_LST_HVUS_A"
        Me.UNIT_LST_HVUS_A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_HVUS_A.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_HVUS_A.TabIndex = 6
        Me.TT.SetToolTip(Me.UNIT_LST_HVUS_A, "Dimensional Units - Select A Unit From The List")
        '
        'CMD_CLEAR
        '
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(141, 360)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(129, 25)
        Me.CMD_CLEAR.TabIndex = 4
        Me.CMD_CLEAR.Text = "Clea&r"
        Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
        Me.CMD_CLEAR.UseVisualStyleBackColor = False
        '
        'DAT_HV_S
        '
        Me.DAT_HV_S.AcceptsReturn = True
        Me.DAT_HV_S.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_HV_S.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_HV_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_HV_S.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_HV_S.Location = New System.Drawing.Point(136, 68)
        Me.DAT_HV_S.MaxLength = 0
        Me.DAT_HV_S.Multiline = True
        Me.DAT_HV_S.Name = "DAT_HV_S"
        Me.DAT_HV_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_HV_S.Size = New System.Drawing.Size(81, 22)
        Me.DAT_HV_S.TabIndex = 5
        Me.DAT_HV_S.Text = " "
        Me.TT.SetToolTip(Me.DAT_HV_S, "Type A Value")
        '
        'DAT_SG_S
        '
        Me.DAT_SG_S.AcceptsReturn = True
        Me.DAT_SG_S.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_SG_S.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SG_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SG_S.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SG_S.Location = New System.Drawing.Point(136, 44)
        Me.DAT_SG_S.MaxLength = 0
        Me.DAT_SG_S.Multiline = True
        Me.DAT_SG_S.Name = "DAT_SG_S"
        Me.DAT_SG_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SG_S.Size = New System.Drawing.Size(81, 22)
        Me.DAT_SG_S.TabIndex = 3
        Me.TT.SetToolTip(Me.DAT_SG_S, "Type A Value")
        '
        'UNIT_LST_HVUS_S
        '
        Me.UNIT_LST_HVUS_S.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_HVUS_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_HVUS_S.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_HVUS_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_HVUS_S.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_HVUS_S.Location = New System.Drawing.Point(220, 68)
        Me.UNIT_LST_HVUS_S.Name = "UNIT_LST_HVUS_S"
        Me.UNIT_LST_HVUS_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_HVUS_S.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_HVUS_S.TabIndex = 6
        Me.TT.SetToolTip(Me.UNIT_LST_HVUS_S, "Dimensional Units - Select A Unit From The List")
        '
        'LST_PRP_S
        '
        Me.LST_PRP_S.BackColor = System.Drawing.SystemColors.Window
        Me.LST_PRP_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_PRP_S.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_PRP_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_PRP_S.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_PRP_S.Location = New System.Drawing.Point(136, 20)
        Me.LST_PRP_S.Name = "LST_PRP_S"
        Me.LST_PRP_S.Size = New System.Drawing.Size(375, 22)
        Me.LST_PRP_S.TabIndex = 1
        Me.TT.SetToolTip(Me.LST_PRP_S, "Select A File From The List")
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(509, 388)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 13
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'FRM_CALC
        '
        Me.FRM_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_CALC.Controls.Add(Me.DAT_CALC)
        Me.FRM_CALC.Controls.Add(Me.LBL_WOBIDX)
        Me.FRM_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_CALC.Location = New System.Drawing.Point(8, 220)
        Me.FRM_CALC.Name = "FRM_CALC"
        Me.FRM_CALC.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_CALC.Size = New System.Drawing.Size(527, 133)
        Me.FRM_CALC.TabIndex = 2
        Me.FRM_CALC.TabStop = False
        Me.FRM_CALC.Tag = "0"
        Me.FRM_CALC.Text = "Calculated Values..."
        '
        'LBL_WOBIDX
        '
        Me.LBL_WOBIDX.AutoSize = True
        Me.LBL_WOBIDX.BackColor = System.Drawing.Color.Transparent
        Me.LBL_WOBIDX.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_WOBIDX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_WOBIDX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_WOBIDX.Location = New System.Drawing.Point(16, 24)
        Me.LBL_WOBIDX.Name = "LBL_WOBIDX"
        Me.LBL_WOBIDX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_WOBIDX.Size = New System.Drawing.Size(0, 14)
        Me.LBL_WOBIDX.TabIndex = 16
        '
        'FRM_A
        '
        Me.FRM_A.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_A.Controls.Add(Me.Label1)
        Me.FRM_A.Controls.Add(Me.LST_PRP_A)
        Me.FRM_A.Controls.Add(Me.DAT_HV_A)
        Me.FRM_A.Controls.Add(Me.DAT_SG_A)
        Me.FRM_A.Controls.Add(Me.UNIT_LST_HVUS_A)
        Me.FRM_A.Controls.Add(Me.LBL_PRP_A)
        Me.FRM_A.Controls.Add(Me.LBL_HV_A)
        Me.FRM_A.Controls.Add(Me.LBL_SG_A)
        Me.FRM_A.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_A.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_A.Location = New System.Drawing.Point(8, 4)
        Me.FRM_A.Name = "FRM_A"
        Me.FRM_A.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_A.Size = New System.Drawing.Size(527, 105)
        Me.FRM_A.TabIndex = 0
        Me.FRM_A.TabStop = False
        Me.FRM_A.Tag = "2"
        Me.FRM_A.Text = "Adjustment Gas..."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(0, 14)
        Me.Label1.TabIndex = 7
        '
        'LBL_PRP_A
        '
        Me.LBL_PRP_A.AutoSize = True
        Me.LBL_PRP_A.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PRP_A.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PRP_A.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PRP_A.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PRP_A.Location = New System.Drawing.Point(16, 24)
        Me.LBL_PRP_A.Name = "LBL_PRP_A"
        Me.LBL_PRP_A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PRP_A.Size = New System.Drawing.Size(101, 14)
        Me.LBL_PRP_A.TabIndex = 0
        Me.LBL_PRP_A.Text = "Gas Properties File:"
        '
        'LBL_HV_A
        '
        Me.LBL_HV_A.AutoSize = True
        Me.LBL_HV_A.BackColor = System.Drawing.Color.Transparent
        Me.LBL_HV_A.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_HV_A.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_HV_A.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_HV_A.Location = New System.Drawing.Point(16, 72)
        Me.LBL_HV_A.Name = "LBL_HV_A"
        Me.LBL_HV_A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_HV_A.Size = New System.Drawing.Size(76, 14)
        Me.LBL_HV_A.TabIndex = 4
        Me.LBL_HV_A.Text = "Heating Value:"
        '
        'LBL_SG_A
        '
        Me.LBL_SG_A.AutoSize = True
        Me.LBL_SG_A.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SG_A.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SG_A.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SG_A.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SG_A.Location = New System.Drawing.Point(16, 48)
        Me.LBL_SG_A.Name = "LBL_SG_A"
        Me.LBL_SG_A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SG_A.Size = New System.Drawing.Size(87, 14)
        Me.LBL_SG_A.TabIndex = 2
        Me.LBL_SG_A.Text = "Specific Gravity:"
        '
        'FRM_S
        '
        Me.FRM_S.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_S.Controls.Add(Me.Label2)
        Me.FRM_S.Controls.Add(Me.LST_PRP_S)
        Me.FRM_S.Controls.Add(Me.DAT_HV_S)
        Me.FRM_S.Controls.Add(Me.DAT_SG_S)
        Me.FRM_S.Controls.Add(Me.UNIT_LST_HVUS_S)
        Me.FRM_S.Controls.Add(Me.LBL_PRP_S)
        Me.FRM_S.Controls.Add(Me.LBL_HV_S)
        Me.FRM_S.Controls.Add(Me.LBL_SG_S)
        Me.FRM_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_S.Location = New System.Drawing.Point(8, 112)
        Me.FRM_S.Name = "FRM_S"
        Me.FRM_S.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_S.Size = New System.Drawing.Size(527, 105)
        Me.FRM_S.TabIndex = 1
        Me.FRM_S.TabStop = False
        Me.FRM_S.Tag = "2"
        Me.FRM_S.Text = "Substitute Gas..."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(0, 14)
        Me.Label2.TabIndex = 7
        '
        'LBL_PRP_S
        '
        Me.LBL_PRP_S.AutoSize = True
        Me.LBL_PRP_S.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PRP_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PRP_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PRP_S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PRP_S.Location = New System.Drawing.Point(16, 24)
        Me.LBL_PRP_S.Name = "LBL_PRP_S"
        Me.LBL_PRP_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PRP_S.Size = New System.Drawing.Size(101, 14)
        Me.LBL_PRP_S.TabIndex = 0
        Me.LBL_PRP_S.Text = "Gas Properties File:"
        '
        'LBL_HV_S
        '
        Me.LBL_HV_S.AutoSize = True
        Me.LBL_HV_S.BackColor = System.Drawing.Color.Transparent
        Me.LBL_HV_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_HV_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_HV_S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_HV_S.Location = New System.Drawing.Point(16, 72)
        Me.LBL_HV_S.Name = "LBL_HV_S"
        Me.LBL_HV_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_HV_S.Size = New System.Drawing.Size(76, 14)
        Me.LBL_HV_S.TabIndex = 4
        Me.LBL_HV_S.Text = "Heating Value:"
        '
        'LBL_SG_S
        '
        Me.LBL_SG_S.AutoSize = True
        Me.LBL_SG_S.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SG_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SG_S.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SG_S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SG_S.Location = New System.Drawing.Point(16, 48)
        Me.LBL_SG_S.Name = "LBL_SG_S"
        Me.LBL_SG_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SG_S.Size = New System.Drawing.Size(87, 14)
        Me.LBL_SG_S.TabIndex = 2
        Me.LBL_SG_S.Text = "Specific Gravity:"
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
        'CalcInterchange
        '
        Me.AccessibleDescription = ""
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(545, 429)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.FRM_S)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.FRM_CALC)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.FRM_A)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(5, 101)
        Me.MaximizeBox = False
        Me.Name = "CalcInterchange"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Interchangeability..."
        Me.FRM_CALC.ResumeLayout(False)
        Me.FRM_CALC.PerformLayout()
        Me.FRM_A.ResumeLayout(False)
        Me.FRM_A.PerformLayout()
        Me.FRM_S.ResumeLayout(False)
        Me.FRM_S.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents LBL_WOBIDX As System.Windows.Forms.Label
    Public WithEvents FRM_S As System.Windows.Forms.GroupBox
    Public WithEvents LST_PRP_S As System.Windows.Forms.ComboBox
    Public WithEvents DAT_HV_S As System.Windows.Forms.TextBox
    Public WithEvents DAT_SG_S As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_HVUS_S As System.Windows.Forms.ComboBox
    Public WithEvents LBL_PRP_S As System.Windows.Forms.Label
    Public WithEvents LBL_HV_S As System.Windows.Forms.Label
    Public WithEvents LBL_SG_S As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
