<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetBaseCond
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
	Public TT As System.Windows.Forms.ToolTip
	Public WithEvents CMD_HELP As System.Windows.Forms.Button
	Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
	Public WithEvents CK_APPLY As System.Windows.Forms.CheckBox
	Public WithEvents LST_ZF As System.Windows.Forms.ComboBox
	Public WithEvents LST_PATM As System.Windows.Forms.ComboBox
	Public WithEvents LBL_ZF As System.Windows.Forms.Label
	Public WithEvents LBL_PATM As System.Windows.Forms.Label
	Public WithEvents FRM_3 As System.Windows.Forms.GroupBox
	Public WithEvents CMD_OPEN As System.Windows.Forms.Button
	Public WithEvents CMD_SAVE As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents CMD_APPLY As System.Windows.Forms.Button
	Public WithEvents CK_REAL As System.Windows.Forms.CheckBox
	Public WithEvents UNIT_LST_HVUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_HV As System.Windows.Forms.TextBox
	Public WithEvents DAT_SHR As System.Windows.Forms.TextBox
	Public WithEvents LST_FILE As System.Windows.Forms.ComboBox
	Public WithEvents DAT_VIS As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST_VUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_SG As System.Windows.Forms.TextBox
	Public WithEvents LBL_HV As System.Windows.Forms.Label
	Public WithEvents LBL_SHR As System.Windows.Forms.Label
	Public WithEvents LBL_FILE As System.Windows.Forms.Label
	Public WithEvents LBL_SG As System.Windows.Forms.Label
	Public WithEvents LBL_VIS As System.Windows.Forms.Label
	Public WithEvents FRM_2 As System.Windows.Forms.GroupBox
	Public WithEvents UNIT_LST_TUS As System.Windows.Forms.ComboBox
	Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
	Public WithEvents DAT_P As System.Windows.Forms.TextBox
	Public WithEvents DAT_T As System.Windows.Forms.TextBox
	Public WithEvents LBL_P As System.Windows.Forms.Label
	Public WithEvents LBL_T As System.Windows.Forms.Label
	Public WithEvents FRM_1 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SetBaseCond))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CK_APPLY = New System.Windows.Forms.CheckBox()
        Me.LST_ZF = New System.Windows.Forms.ComboBox()
        Me.LST_PATM = New System.Windows.Forms.ComboBox()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_APPLY = New System.Windows.Forms.Button()
        Me.CK_REAL = New System.Windows.Forms.CheckBox()
        Me.UNIT_LST_HVUS = New System.Windows.Forms.ComboBox()
        Me.DAT_HV = New System.Windows.Forms.TextBox()
        Me.DAT_SHR = New System.Windows.Forms.TextBox()
        Me.LST_FILE = New System.Windows.Forms.ComboBox()
        Me.DAT_VIS = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_VUS = New System.Windows.Forms.ComboBox()
        Me.DAT_SG = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_TUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
        Me.DAT_P = New System.Windows.Forms.TextBox()
        Me.DAT_T = New System.Windows.Forms.TextBox()
        Me.CMD_GP_INFO = New System.Windows.Forms.Button()
        Me.FRM_3 = New System.Windows.Forms.GroupBox()
        Me.LBL_ZF = New System.Windows.Forms.Label()
        Me.LBL_PATM = New System.Windows.Forms.Label()
        Me.FRM_2 = New System.Windows.Forms.GroupBox()
        Me.LBL_HV = New System.Windows.Forms.Label()
        Me.LBL_SHR = New System.Windows.Forms.Label()
        Me.LBL_FILE = New System.Windows.Forms.Label()
        Me.LBL_SG = New System.Windows.Forms.Label()
        Me.LBL_VIS = New System.Windows.Forms.Label()
        Me.FRM_1 = New System.Windows.Forms.GroupBox()
        Me.LBL_P = New System.Windows.Forms.Label()
        Me.LBL_T = New System.Windows.Forms.Label()
        Me.FRM_3.SuspendLayout()
        Me.FRM_2.SuspendLayout()
        Me.FRM_1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(237, 352)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(224, 25)
        Me.CMD_HELP.TabIndex = 16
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
        Me.CMD_CLEAR.Location = New System.Drawing.Point(8, 352)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(225, 25)
        Me.CMD_CLEAR.TabIndex = 15
        Me.CMD_CLEAR.Text = "Clea&r"
        Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
        Me.CMD_CLEAR.UseVisualStyleBackColor = False
        '
        'CK_APPLY
        '
        Me.CK_APPLY.BackColor = System.Drawing.SystemColors.Control
        Me.CK_APPLY.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_APPLY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_APPLY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_APPLY.Location = New System.Drawing.Point(16, 72)
        Me.CK_APPLY.Name = "CK_APPLY"
        Me.CK_APPLY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_APPLY.Size = New System.Drawing.Size(421, 18)
        Me.CK_APPLY.TabIndex = 4
        Me.CK_APPLY.Text = "Apply Conditions To All Calculations"
        Me.TT.SetToolTip(Me.CK_APPLY, "Select To Apply Conditions To All Calculations")
        Me.CK_APPLY.UseVisualStyleBackColor = False
        '
        'LST_ZF
        '
        Me.LST_ZF.BackColor = System.Drawing.SystemColors.Window
        Me.LST_ZF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_ZF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_ZF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_ZF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_ZF.Location = New System.Drawing.Point(196, 44)
        Me.LST_ZF.Name = "LST_ZF"
        Me.LST_ZF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_ZF.Size = New System.Drawing.Size(241, 22)
        Me.LST_ZF.TabIndex = 3
        Me.TT.SetToolTip(Me.LST_ZF, "Select An Item From The List")
        '
        'LST_PATM
        '
        Me.LST_PATM.BackColor = System.Drawing.SystemColors.Window
        Me.LST_PATM.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_PATM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_PATM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_PATM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_PATM.Location = New System.Drawing.Point(196, 20)
        Me.LST_PATM.Name = "LST_PATM"
        Me.LST_PATM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_PATM.Size = New System.Drawing.Size(241, 22)
        Me.LST_PATM.TabIndex = 1
        Me.TT.SetToolTip(Me.LST_PATM, "Select An Item From The List")
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(122, 380)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(110, 25)
        Me.CMD_OPEN.TabIndex = 18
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(236, 380)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(110, 25)
        Me.CMD_SAVE.TabIndex = 19
        Me.CMD_SAVE.Text = "&Save"
        Me.TT.SetToolTip(Me.CMD_SAVE, "Click To Save The Current Settings To A File")
        Me.CMD_SAVE.UseVisualStyleBackColor = False
        '
        'CMD_CANCEL
        '
        Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 380)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(110, 25)
        Me.CMD_CANCEL.TabIndex = 17
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'CMD_APPLY
        '
        Me.CMD_APPLY.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_APPLY.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_APPLY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_APPLY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_APPLY.Location = New System.Drawing.Point(350, 380)
        Me.CMD_APPLY.Name = "CMD_APPLY"
        Me.CMD_APPLY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_APPLY.Size = New System.Drawing.Size(111, 25)
        Me.CMD_APPLY.TabIndex = 20
        Me.CMD_APPLY.Text = "&Apply"
        Me.TT.SetToolTip(Me.CMD_APPLY, "Click To Exit & Save Changes")
        Me.CMD_APPLY.UseVisualStyleBackColor = False
        '
        'CK_REAL
        '
        Me.CK_REAL.BackColor = System.Drawing.SystemColors.Control
        Me.CK_REAL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_REAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_REAL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_REAL.Location = New System.Drawing.Point(236, 44)
        Me.CK_REAL.Name = "CK_REAL"
        Me.CK_REAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_REAL.Size = New System.Drawing.Size(193, 21)
        Me.CK_REAL.TabIndex = 5
        Me.CK_REAL.Text = "Real Gas Value"
        Me.TT.SetToolTip(Me.CK_REAL, "Select To Indicate Specific Gravity As A Real Gas Value")
        Me.CK_REAL.UseVisualStyleBackColor = False
        '
        'UNIT_LST_HVUS
        '
        Me.UNIT_LST_HVUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_HVUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_HVUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_HVUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_HVUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_HVUS.Location = New System.Drawing.Point(236, 116)
        Me.UNIT_LST_HVUS.Name = "UNIT_LST_HVUS"
        Me.UNIT_LST_HVUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_HVUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_HVUS.TabIndex = 13
        Me.TT.SetToolTip(Me.UNIT_LST_HVUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_HV
        '
        Me.DAT_HV.AcceptsReturn = True
        Me.DAT_HV.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_HV.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_HV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_HV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_HV.Location = New System.Drawing.Point(160, 116)
        Me.DAT_HV.MaxLength = 0
        Me.DAT_HV.Multiline = True
        Me.DAT_HV.Name = "DAT_HV"
        Me.DAT_HV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_HV.Size = New System.Drawing.Size(73, 22)
        Me.DAT_HV.TabIndex = 12
        Me.TT.SetToolTip(Me.DAT_HV, "Type A Value")
        '
        'DAT_SHR
        '
        Me.DAT_SHR.AcceptsReturn = True
        Me.DAT_SHR.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_SHR.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SHR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SHR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SHR.Location = New System.Drawing.Point(160, 92)
        Me.DAT_SHR.MaxLength = 0
        Me.DAT_SHR.Multiline = True
        Me.DAT_SHR.Name = "DAT_SHR"
        Me.DAT_SHR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SHR.Size = New System.Drawing.Size(73, 22)
        Me.DAT_SHR.TabIndex = 10
        Me.TT.SetToolTip(Me.DAT_SHR, "Type A Value")
        '
        'LST_FILE
        '
        Me.LST_FILE.BackColor = System.Drawing.SystemColors.Window
        Me.LST_FILE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_FILE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_FILE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_FILE.Location = New System.Drawing.Point(160, 20)
        Me.LST_FILE.Name = "LST_FILE"
        Me.LST_FILE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_FILE.Size = New System.Drawing.Size(273, 22)
        Me.LST_FILE.TabIndex = 1
        Me.LST_FILE.Text = "LST"
        Me.TT.SetToolTip(Me.LST_FILE, "Select A File From The List")
        '
        'DAT_VIS
        '
        Me.DAT_VIS.AcceptsReturn = True
        Me.DAT_VIS.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_VIS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VIS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VIS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VIS.Location = New System.Drawing.Point(160, 68)
        Me.DAT_VIS.MaxLength = 0
        Me.DAT_VIS.Multiline = True
        Me.DAT_VIS.Name = "DAT_VIS"
        Me.DAT_VIS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VIS.Size = New System.Drawing.Size(73, 22)
        Me.DAT_VIS.TabIndex = 7
        Me.TT.SetToolTip(Me.DAT_VIS, "Type A Value")
        '
        'UNIT_LST_VUS
        '
        Me.UNIT_LST_VUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VUS.Location = New System.Drawing.Point(236, 68)
        Me.UNIT_LST_VUS.Name = "UNIT_LST_VUS"
        Me.UNIT_LST_VUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_VUS.TabIndex = 8
        Me.TT.SetToolTip(Me.UNIT_LST_VUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_SG
        '
        Me.DAT_SG.AcceptsReturn = True
        Me.DAT_SG.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_SG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SG.Location = New System.Drawing.Point(160, 44)
        Me.DAT_SG.MaxLength = 0
        Me.DAT_SG.Multiline = True
        Me.DAT_SG.Name = "DAT_SG"
        Me.DAT_SG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SG.Size = New System.Drawing.Size(73, 22)
        Me.DAT_SG.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_SG, "Type A Value")
        '
        'UNIT_LST_TUS
        '
        Me.UNIT_LST_TUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS.Location = New System.Drawing.Point(236, 44)
        Me.UNIT_LST_TUS.Name = "UNIT_LST_TUS"
        Me.UNIT_LST_TUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_TUS.TabIndex = 5
        Me.TT.SetToolTip(Me.UNIT_LST_TUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(236, 20)
        Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
        Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_PUS.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_P
        '
        Me.DAT_P.AcceptsReturn = True
        Me.DAT_P.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_P.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_P.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_P.Location = New System.Drawing.Point(160, 20)
        Me.DAT_P.MaxLength = 0
        Me.DAT_P.Multiline = True
        Me.DAT_P.Name = "DAT_P"
        Me.DAT_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_P.Size = New System.Drawing.Size(73, 22)
        Me.DAT_P.TabIndex = 1
        Me.TT.SetToolTip(Me.DAT_P, "Type A Value")
        '
        'DAT_T
        '
        Me.DAT_T.AcceptsReturn = True
        Me.DAT_T.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_T.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T.Location = New System.Drawing.Point(160, 44)
        Me.DAT_T.MaxLength = 0
        Me.DAT_T.Multiline = True
        Me.DAT_T.Name = "DAT_T"
        Me.DAT_T.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T.Size = New System.Drawing.Size(73, 22)
        Me.DAT_T.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_T, "Type A Value")
        '
        'CMD_GP_INFO
        '
        Me.CMD_GP_INFO.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_GP_INFO.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_GP_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_GP_INFO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_GP_INFO.Location = New System.Drawing.Point(434, 20)
        Me.CMD_GP_INFO.Name = "CMD_GP_INFO"
        Me.CMD_GP_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_GP_INFO.Size = New System.Drawing.Size(13, 20)
        Me.CMD_GP_INFO.TabIndex = 2
        Me.CMD_GP_INFO.Text = "i"
        Me.TT.SetToolTip(Me.CMD_GP_INFO, "Click To Display The Device Data")
        Me.CMD_GP_INFO.UseVisualStyleBackColor = False
        '
        'FRM_3
        '
        Me.FRM_3.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_3.Controls.Add(Me.CK_APPLY)
        Me.FRM_3.Controls.Add(Me.LST_ZF)
        Me.FRM_3.Controls.Add(Me.LST_PATM)
        Me.FRM_3.Controls.Add(Me.LBL_ZF)
        Me.FRM_3.Controls.Add(Me.LBL_PATM)
        Me.FRM_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_3.Location = New System.Drawing.Point(8, 244)
        Me.FRM_3.Name = "FRM_3"
        Me.FRM_3.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_3.Size = New System.Drawing.Size(453, 101)
        Me.FRM_3.TabIndex = 2
        Me.FRM_3.TabStop = False
        Me.FRM_3.Tag = "2"
        Me.FRM_3.Text = "Other..."
        '
        'LBL_ZF
        '
        Me.LBL_ZF.AutoSize = True
        Me.LBL_ZF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_ZF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ZF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ZF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ZF.Location = New System.Drawing.Point(16, 48)
        Me.LBL_ZF.Name = "LBL_ZF"
        Me.LBL_ZF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ZF.Size = New System.Drawing.Size(154, 14)
        Me.LBL_ZF.TabIndex = 2
        Me.LBL_ZF.Text = "Compressibility Factor Method:"
        '
        'LBL_PATM
        '
        Me.LBL_PATM.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PATM.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PATM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PATM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PATM.Location = New System.Drawing.Point(16, 24)
        Me.LBL_PATM.Name = "LBL_PATM"
        Me.LBL_PATM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PATM.Size = New System.Drawing.Size(168, 14)
        Me.LBL_PATM.TabIndex = 0
        Me.LBL_PATM.Text = "Atmospheric Pressure Method:"
        '
        'FRM_2
        '
        Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_2.Controls.Add(Me.CMD_GP_INFO)
        Me.FRM_2.Controls.Add(Me.CK_REAL)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_HVUS)
        Me.FRM_2.Controls.Add(Me.DAT_HV)
        Me.FRM_2.Controls.Add(Me.DAT_SHR)
        Me.FRM_2.Controls.Add(Me.LST_FILE)
        Me.FRM_2.Controls.Add(Me.DAT_VIS)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_VUS)
        Me.FRM_2.Controls.Add(Me.DAT_SG)
        Me.FRM_2.Controls.Add(Me.LBL_HV)
        Me.FRM_2.Controls.Add(Me.LBL_SHR)
        Me.FRM_2.Controls.Add(Me.LBL_FILE)
        Me.FRM_2.Controls.Add(Me.LBL_SG)
        Me.FRM_2.Controls.Add(Me.LBL_VIS)
        Me.FRM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_2.Location = New System.Drawing.Point(8, 88)
        Me.FRM_2.Name = "FRM_2"
        Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_2.Size = New System.Drawing.Size(453, 153)
        Me.FRM_2.TabIndex = 1
        Me.FRM_2.TabStop = False
        Me.FRM_2.Tag = "1"
        Me.FRM_2.Text = "Gas Properties..."
        '
        'LBL_HV
        '
        Me.LBL_HV.AutoSize = True
        Me.LBL_HV.BackColor = System.Drawing.Color.Transparent
        Me.LBL_HV.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_HV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_HV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_HV.Location = New System.Drawing.Point(16, 120)
        Me.LBL_HV.Name = "LBL_HV"
        Me.LBL_HV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_HV.Size = New System.Drawing.Size(76, 14)
        Me.LBL_HV.TabIndex = 11
        Me.LBL_HV.Text = "Heating Value:"
        '
        'LBL_SHR
        '
        Me.LBL_SHR.AutoSize = True
        Me.LBL_SHR.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SHR.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SHR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SHR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SHR.Location = New System.Drawing.Point(16, 96)
        Me.LBL_SHR.Name = "LBL_SHR"
        Me.LBL_SHR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SHR.Size = New System.Drawing.Size(101, 14)
        Me.LBL_SHR.TabIndex = 9
        Me.LBL_SHR.Text = "Specific Heat Ratio:"
        '
        'LBL_FILE
        '
        Me.LBL_FILE.AutoSize = True
        Me.LBL_FILE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_FILE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_FILE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_FILE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_FILE.Location = New System.Drawing.Point(16, 25)
        Me.LBL_FILE.Name = "LBL_FILE"
        Me.LBL_FILE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_FILE.Size = New System.Drawing.Size(123, 14)
        Me.LBL_FILE.TabIndex = 0
        Me.LBL_FILE.Text = "Use Gas Properties File:"
        '
        'LBL_SG
        '
        Me.LBL_SG.AutoSize = True
        Me.LBL_SG.BackColor = System.Drawing.Color.Transparent
        Me.LBL_SG.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_SG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_SG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_SG.Location = New System.Drawing.Point(16, 48)
        Me.LBL_SG.Name = "LBL_SG"
        Me.LBL_SG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_SG.Size = New System.Drawing.Size(87, 14)
        Me.LBL_SG.TabIndex = 3
        Me.LBL_SG.Text = "Specific Gravity:"
        '
        'LBL_VIS
        '
        Me.LBL_VIS.AutoSize = True
        Me.LBL_VIS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VIS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VIS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VIS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VIS.Location = New System.Drawing.Point(16, 72)
        Me.LBL_VIS.Name = "LBL_VIS"
        Me.LBL_VIS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VIS.Size = New System.Drawing.Size(55, 14)
        Me.LBL_VIS.TabIndex = 6
        Me.LBL_VIS.Text = "Viscosity:"
        '
        'FRM_1
        '
        Me.FRM_1.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_1.Controls.Add(Me.UNIT_LST_TUS)
        Me.FRM_1.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_1.Controls.Add(Me.DAT_P)
        Me.FRM_1.Controls.Add(Me.DAT_T)
        Me.FRM_1.Controls.Add(Me.LBL_P)
        Me.FRM_1.Controls.Add(Me.LBL_T)
        Me.FRM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_1.Location = New System.Drawing.Point(8, 4)
        Me.FRM_1.Name = "FRM_1"
        Me.FRM_1.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_1.Size = New System.Drawing.Size(453, 81)
        Me.FRM_1.TabIndex = 0
        Me.FRM_1.TabStop = False
        Me.FRM_1.Tag = "0"
        Me.FRM_1.Text = "Base Conditions..."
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
        Me.LBL_P.Text = "Pressure:"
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
        Me.LBL_T.Text = "Temperature:"
        '
        'SetBaseCond
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(470, 424)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.FRM_3)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_APPLY)
        Me.Controls.Add(Me.FRM_2)
        Me.Controls.Add(Me.FRM_1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(72, 99)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SetBaseCond"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tag = ""
        Me.Text = "Base Conditions..."
        Me.FRM_3.ResumeLayout(False)
        Me.FRM_3.PerformLayout()
        Me.FRM_2.ResumeLayout(False)
        Me.FRM_2.PerformLayout()
        Me.FRM_1.ResumeLayout(False)
        Me.FRM_1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents CMD_GP_INFO As System.Windows.Forms.Button
#End Region
End Class
