<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcQCompare
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.MdiParent = LantaNia
        LantaNia.Show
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
    Public WithEvents DAT_CALC2 As System.Windows.Forms.TextBox
    Public WithEvents DAT_CALC1 As System.Windows.Forms.TextBox
    Public WithEvents LBL_CALC2 As System.Windows.Forms.Label
    Public WithEvents LBL_CALC1 As System.Windows.Forms.Label
    Public WithEvents FRM_3 As System.Windows.Forms.GroupBox
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents CMD_BASE As System.Windows.Forms.Button
    Public WithEvents CK_BASE2 As System.Windows.Forms.CheckBox
    Public WithEvents UNIT_LST_TUS2 As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_VOLUS2 As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_PUS2 As System.Windows.Forms.ComboBox
    Public WithEvents DAT_TB2 As System.Windows.Forms.TextBox
    Public WithEvents DAT_VB2 As System.Windows.Forms.TextBox
    Public WithEvents DAT_PB2 As System.Windows.Forms.TextBox
    Public WithEvents LBL_VB2 As System.Windows.Forms.Label
    Public WithEvents LBL_TB2 As System.Windows.Forms.Label
    Public WithEvents LBL_PB2 As System.Windows.Forms.Label
    Public WithEvents FRM_2 As System.Windows.Forms.GroupBox
    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
    Public WithEvents CK_BASE1 As System.Windows.Forms.CheckBox
    Public WithEvents UNIT_LST_VOLUS1 As System.Windows.Forms.ComboBox
    Public WithEvents DAT_TB1 As System.Windows.Forms.TextBox
    Public WithEvents DAT_VB1 As System.Windows.Forms.TextBox
    Public WithEvents DAT_PB1 As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_PUS1 As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_TUS1 As System.Windows.Forms.ComboBox
    Public WithEvents LBL_PB1 As System.Windows.Forms.Label
    Public WithEvents LBL_TB1 As System.Windows.Forms.Label
    Public WithEvents LBL_VB1 As System.Windows.Forms.Label
    Public WithEvents FRM_1 As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcQCompare))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button
        Me.CMD_CLEAR = New System.Windows.Forms.Button
        Me.CMD_CANCEL = New System.Windows.Forms.Button
        Me.DAT_CALC2 = New System.Windows.Forms.TextBox
        Me.DAT_CALC1 = New System.Windows.Forms.TextBox
        Me.CMD_NOTE = New System.Windows.Forms.Button
        Me.CMD_BASE = New System.Windows.Forms.Button
        Me.CK_BASE2 = New System.Windows.Forms.CheckBox
        Me.UNIT_LST_TUS2 = New System.Windows.Forms.ComboBox
        Me.UNIT_LST_VOLUS2 = New System.Windows.Forms.ComboBox
        Me.UNIT_LST_PUS2 = New System.Windows.Forms.ComboBox
        Me.DAT_TB2 = New System.Windows.Forms.TextBox
        Me.DAT_VB2 = New System.Windows.Forms.TextBox
        Me.DAT_PB2 = New System.Windows.Forms.TextBox
        Me.CMD_OPEN = New System.Windows.Forms.Button
        Me.CMD_CLOSE = New System.Windows.Forms.Button
        Me.CMD_SAVE = New System.Windows.Forms.Button
        Me.CMD_PRINT = New System.Windows.Forms.Button
        Me.CMD_CALC = New System.Windows.Forms.Button
        Me.CK_BASE1 = New System.Windows.Forms.CheckBox
        Me.UNIT_LST_VOLUS1 = New System.Windows.Forms.ComboBox
        Me.DAT_TB1 = New System.Windows.Forms.TextBox
        Me.DAT_VB1 = New System.Windows.Forms.TextBox
        Me.DAT_PB1 = New System.Windows.Forms.TextBox
        Me.UNIT_LST_PUS1 = New System.Windows.Forms.ComboBox
        Me.UNIT_LST_TUS1 = New System.Windows.Forms.ComboBox
        Me.CMD_CON_MEN = New System.Windows.Forms.Button
        Me.FRM_3 = New System.Windows.Forms.GroupBox
        Me.LBL_CALC2 = New System.Windows.Forms.Label
        Me.LBL_CALC1 = New System.Windows.Forms.Label
        Me.FRM_2 = New System.Windows.Forms.GroupBox
        Me.LBL_VB2 = New System.Windows.Forms.Label
        Me.LBL_TB2 = New System.Windows.Forms.Label
        Me.LBL_PB2 = New System.Windows.Forms.Label
        Me.FRM_1 = New System.Windows.Forms.GroupBox
        Me.LBL_PB1 = New System.Windows.Forms.Label
        Me.LBL_TB1 = New System.Windows.Forms.Label
        Me.LBL_VB1 = New System.Windows.Forms.Label
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem
        Me.FRM_3.SuspendLayout()
        Me.FRM_2.SuspendLayout()
        Me.FRM_1.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(389, 300)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(123, 25)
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
        Me.CMD_CLEAR.Location = New System.Drawing.Point(262, 300)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(123, 25)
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 328)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(123, 25)
        Me.CMD_CANCEL.TabIndex = 18
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'DAT_CALC2
        '
        Me.DAT_CALC2.AcceptsReturn = True
        Me.DAT_CALC2.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CALC2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CALC2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CALC2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CALC2.Location = New System.Drawing.Point(320, 44)
        Me.DAT_CALC2.MaxLength = 0
        Me.DAT_CALC2.Multiline = True
        Me.DAT_CALC2.Name = "DAT_CALC2"
        Me.DAT_CALC2.ReadOnly = True
        Me.DAT_CALC2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CALC2.Size = New System.Drawing.Size(197, 22)
        Me.DAT_CALC2.TabIndex = 3
        Me.DAT_CALC2.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CALC2, "Calculated Value")
        '
        'DAT_CALC1
        '
        Me.DAT_CALC1.AcceptsReturn = True
        Me.DAT_CALC1.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CALC1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CALC1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CALC1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CALC1.Location = New System.Drawing.Point(320, 20)
        Me.DAT_CALC1.MaxLength = 0
        Me.DAT_CALC1.Multiline = True
        Me.DAT_CALC1.Name = "DAT_CALC1"
        Me.DAT_CALC1.ReadOnly = True
        Me.DAT_CALC1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CALC1.Size = New System.Drawing.Size(197, 22)
        Me.DAT_CALC1.TabIndex = 1
        Me.DAT_CALC1.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CALC1, "Calculated Value")
        '
        'CMD_NOTE
        '
        Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NOTE.Location = New System.Drawing.Point(516, 300)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(121, 25)
        Me.CMD_NOTE.TabIndex = 17
        Me.CMD_NOTE.Text = "No&tes"
        Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
        Me.CMD_NOTE.UseVisualStyleBackColor = False
        '
        'CMD_BASE
        '
        Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BASE.Location = New System.Drawing.Point(135, 300)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(123, 25)
        Me.CMD_BASE.TabIndex = 14
        Me.CMD_BASE.Text = "&Base Conditions"
        Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
        Me.CMD_BASE.UseVisualStyleBackColor = False
        '
        'CK_BASE2
        '
        Me.CK_BASE2.BackColor = System.Drawing.SystemColors.Control
        Me.CK_BASE2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_BASE2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_BASE2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_BASE2.Location = New System.Drawing.Point(16, 20)
        Me.CK_BASE2.Name = "CK_BASE2"
        Me.CK_BASE2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_BASE2.Size = New System.Drawing.Size(369, 17)
        Me.CK_BASE2.TabIndex = 0
        Me.CK_BASE2.Text = "Use Current Base Pressure && Temperature Values"
        Me.TT.SetToolTip(Me.CK_BASE2, "Select To Use The Current Base Conditions Values")
        Me.CK_BASE2.UseVisualStyleBackColor = False
        '
        'UNIT_LST_TUS2
        '
        Me.UNIT_LST_TUS2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS2.Location = New System.Drawing.Point(230, 64)
        Me.UNIT_LST_TUS2.Name = "UNIT_LST_TUS2"
        Me.UNIT_LST_TUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS2.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_TUS2.TabIndex = 6
        Me.TT.SetToolTip(Me.UNIT_LST_TUS2, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_VOLUS2
        '
        Me.UNIT_LST_VOLUS2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VOLUS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VOLUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VOLUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VOLUS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VOLUS2.Location = New System.Drawing.Point(520, 40)
        Me.UNIT_LST_VOLUS2.Name = "UNIT_LST_VOLUS2"
        Me.UNIT_LST_VOLUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VOLUS2.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_VOLUS2.TabIndex = 9
        Me.TT.SetToolTip(Me.UNIT_LST_VOLUS2, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_PUS2
        '
        Me.UNIT_LST_PUS2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS2.Location = New System.Drawing.Point(230, 40)
        Me.UNIT_LST_PUS2.Name = "UNIT_LST_PUS2"
        Me.UNIT_LST_PUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS2.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_PUS2.Sorted = True
        Me.UNIT_LST_PUS2.TabIndex = 3
        Me.TT.SetToolTip(Me.UNIT_LST_PUS2, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_TB2
        '
        Me.DAT_TB2.AcceptsReturn = True
        Me.DAT_TB2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TB2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TB2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TB2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TB2.Location = New System.Drawing.Point(146, 64)
        Me.DAT_TB2.MaxLength = 0
        Me.DAT_TB2.Multiline = True
        Me.DAT_TB2.Name = "DAT_TB2"
        Me.DAT_TB2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TB2.Size = New System.Drawing.Size(81, 22)
        Me.DAT_TB2.TabIndex = 5
        Me.TT.SetToolTip(Me.DAT_TB2, "Type A Value")
        '
        'DAT_VB2
        '
        Me.DAT_VB2.AcceptsReturn = True
        Me.DAT_VB2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_VB2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VB2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VB2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VB2.Location = New System.Drawing.Point(436, 40)
        Me.DAT_VB2.MaxLength = 0
        Me.DAT_VB2.Multiline = True
        Me.DAT_VB2.Name = "DAT_VB2"
        Me.DAT_VB2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VB2.Size = New System.Drawing.Size(81, 22)
        Me.DAT_VB2.TabIndex = 8
        Me.TT.SetToolTip(Me.DAT_VB2, "Type A Value")
        '
        'DAT_PB2
        '
        Me.DAT_PB2.AcceptsReturn = True
        Me.DAT_PB2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PB2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PB2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PB2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PB2.Location = New System.Drawing.Point(146, 40)
        Me.DAT_PB2.MaxLength = 0
        Me.DAT_PB2.Multiline = True
        Me.DAT_PB2.Name = "DAT_PB2"
        Me.DAT_PB2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PB2.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PB2.TabIndex = 2
        Me.DAT_PB2.Text = " "
        Me.TT.SetToolTip(Me.DAT_PB2, "Type A Value")
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(135, 328)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(123, 25)
        Me.CMD_OPEN.TabIndex = 19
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(516, 328)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(92, 25)
        Me.CMD_CLOSE.TabIndex = 22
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(262, 328)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(123, 25)
        Me.CMD_SAVE.TabIndex = 20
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(389, 328)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(123, 25)
        Me.CMD_PRINT.TabIndex = 21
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
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 300)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(123, 25)
        Me.CMD_CALC.TabIndex = 13
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        '
        'CK_BASE1
        '
        Me.CK_BASE1.BackColor = System.Drawing.SystemColors.Control
        Me.CK_BASE1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_BASE1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_BASE1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_BASE1.Location = New System.Drawing.Point(16, 20)
        Me.CK_BASE1.Name = "CK_BASE1"
        Me.CK_BASE1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_BASE1.Size = New System.Drawing.Size(365, 17)
        Me.CK_BASE1.TabIndex = 0
        Me.CK_BASE1.Text = "Use Current Base Pressure && Temperature Values"
        Me.TT.SetToolTip(Me.CK_BASE1, "Select To Use The Current Base Conditions Values")
        Me.CK_BASE1.UseVisualStyleBackColor = False
        '
        'UNIT_LST_VOLUS1
        '
        Me.UNIT_LST_VOLUS1.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VOLUS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VOLUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VOLUS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VOLUS1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VOLUS1.Location = New System.Drawing.Point(520, 40)
        Me.UNIT_LST_VOLUS1.Name = "UNIT_LST_VOLUS1"
        Me.UNIT_LST_VOLUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VOLUS1.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_VOLUS1.TabIndex = 9
        Me.TT.SetToolTip(Me.UNIT_LST_VOLUS1, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_TB1
        '
        Me.DAT_TB1.AcceptsReturn = True
        Me.DAT_TB1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TB1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TB1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TB1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TB1.Location = New System.Drawing.Point(146, 64)
        Me.DAT_TB1.MaxLength = 0
        Me.DAT_TB1.Multiline = True
        Me.DAT_TB1.Name = "DAT_TB1"
        Me.DAT_TB1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TB1.Size = New System.Drawing.Size(81, 22)
        Me.DAT_TB1.TabIndex = 5
        Me.DAT_TB1.Text = " "
        Me.TT.SetToolTip(Me.DAT_TB1, "Type A Value")
        '
        'DAT_VB1
        '
        Me.DAT_VB1.AcceptsReturn = True
        Me.DAT_VB1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_VB1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VB1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VB1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VB1.Location = New System.Drawing.Point(436, 40)
        Me.DAT_VB1.MaxLength = 0
        Me.DAT_VB1.Multiline = True
        Me.DAT_VB1.Name = "DAT_VB1"
        Me.DAT_VB1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VB1.Size = New System.Drawing.Size(81, 22)
        Me.DAT_VB1.TabIndex = 8
        Me.TT.SetToolTip(Me.DAT_VB1, "Type A Value")
        '
        'DAT_PB1
        '
        Me.DAT_PB1.AcceptsReturn = True
        Me.DAT_PB1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PB1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PB1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PB1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PB1.Location = New System.Drawing.Point(146, 40)
        Me.DAT_PB1.MaxLength = 0
        Me.DAT_PB1.Multiline = True
        Me.DAT_PB1.Name = "DAT_PB1"
        Me.DAT_PB1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PB1.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PB1.TabIndex = 2
        Me.TT.SetToolTip(Me.DAT_PB1, "Type A Value")
        '
        'UNIT_LST_PUS1
        '
        Me.UNIT_LST_PUS1.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS1.Location = New System.Drawing.Point(230, 40)
        Me.UNIT_LST_PUS1.Name = "UNIT_LST_PUS1"
        Me.UNIT_LST_PUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS1.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_PUS1.Sorted = True
        Me.UNIT_LST_PUS1.TabIndex = 3
        Me.TT.SetToolTip(Me.UNIT_LST_PUS1, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_TUS1
        '
        Me.UNIT_LST_TUS1.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS1.Location = New System.Drawing.Point(230, 64)
        Me.UNIT_LST_TUS1.Name = "UNIT_LST_TUS1"
        Me.UNIT_LST_TUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS1.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_TUS1.TabIndex = 6
        Me.TT.SetToolTip(Me.UNIT_LST_TUS1, "Dimensional Units - Select A Unit From The List")
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(612, 328)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 23
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'FRM_3
        '
        Me.FRM_3.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_3.Controls.Add(Me.DAT_CALC2)
        Me.FRM_3.Controls.Add(Me.DAT_CALC1)
        Me.FRM_3.Controls.Add(Me.LBL_CALC2)
        Me.FRM_3.Controls.Add(Me.LBL_CALC1)
        Me.FRM_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_3.Location = New System.Drawing.Point(8, 212)
        Me.FRM_3.Name = "FRM_3"
        Me.FRM_3.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_3.Size = New System.Drawing.Size(629, 81)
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
        Me.LBL_CALC2.Location = New System.Drawing.Point(16, 48)
        Me.LBL_CALC2.Name = "LBL_CALC2"
        Me.LBL_CALC2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC2.Size = New System.Drawing.Size(257, 14)
        Me.LBL_CALC2.TabIndex = 2
        Me.LBL_CALC2.Text = "Percentage Difference (First Compared To Second):"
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
        Me.LBL_CALC1.Size = New System.Drawing.Size(238, 14)
        Me.LBL_CALC1.TabIndex = 0
        Me.LBL_CALC1.Text = "Second Volume At First (Purchased) Conditions:"
        '
        'FRM_2
        '
        Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_2.Controls.Add(Me.CK_BASE2)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_TUS2)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_VOLUS2)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_PUS2)
        Me.FRM_2.Controls.Add(Me.DAT_TB2)
        Me.FRM_2.Controls.Add(Me.DAT_VB2)
        Me.FRM_2.Controls.Add(Me.DAT_PB2)
        Me.FRM_2.Controls.Add(Me.LBL_VB2)
        Me.FRM_2.Controls.Add(Me.LBL_TB2)
        Me.FRM_2.Controls.Add(Me.LBL_PB2)
        Me.FRM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_2.Location = New System.Drawing.Point(8, 108)
        Me.FRM_2.Name = "FRM_2"
        Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_2.Size = New System.Drawing.Size(629, 101)
        Me.FRM_2.TabIndex = 1
        Me.FRM_2.TabStop = False
        Me.FRM_2.Tag = "0"
        Me.FRM_2.Text = "Second (Sold) Volume Conditions..."
        '
        'LBL_VB2
        '
        Me.LBL_VB2.AutoSize = True
        Me.LBL_VB2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VB2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VB2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VB2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_VB2.Location = New System.Drawing.Point(333, 44)
        Me.LBL_VB2.Name = "LBL_VB2"
        Me.LBL_VB2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VB2.Size = New System.Drawing.Size(91, 14)
        Me.LBL_VB2.TabIndex = 7
        Me.LBL_VB2.Text = "Volume At Pb, Tb:"
        '
        'LBL_TB2
        '
        Me.LBL_TB2.AutoSize = True
        Me.LBL_TB2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TB2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TB2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TB2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_TB2.Location = New System.Drawing.Point(16, 68)
        Me.LBL_TB2.Name = "LBL_TB2"
        Me.LBL_TB2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TB2.Size = New System.Drawing.Size(121, 14)
        Me.LBL_TB2.TabIndex = 4
        Me.LBL_TB2.Text = "Base Temperature (Tb):"
        '
        'LBL_PB2
        '
        Me.LBL_PB2.AutoSize = True
        Me.LBL_PB2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PB2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PB2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PB2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_PB2.Location = New System.Drawing.Point(16, 44)
        Me.LBL_PB2.Name = "LBL_PB2"
        Me.LBL_PB2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PB2.Size = New System.Drawing.Size(105, 14)
        Me.LBL_PB2.TabIndex = 1
        Me.LBL_PB2.Text = "Base Pressure (Pb):"
        '
        'FRM_1
        '
        Me.FRM_1.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_1.Controls.Add(Me.CK_BASE1)
        Me.FRM_1.Controls.Add(Me.UNIT_LST_VOLUS1)
        Me.FRM_1.Controls.Add(Me.DAT_TB1)
        Me.FRM_1.Controls.Add(Me.DAT_VB1)
        Me.FRM_1.Controls.Add(Me.DAT_PB1)
        Me.FRM_1.Controls.Add(Me.UNIT_LST_PUS1)
        Me.FRM_1.Controls.Add(Me.UNIT_LST_TUS1)
        Me.FRM_1.Controls.Add(Me.LBL_PB1)
        Me.FRM_1.Controls.Add(Me.LBL_TB1)
        Me.FRM_1.Controls.Add(Me.LBL_VB1)
        Me.FRM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_1.Location = New System.Drawing.Point(8, 4)
        Me.FRM_1.Name = "FRM_1"
        Me.FRM_1.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_1.Size = New System.Drawing.Size(629, 101)
        Me.FRM_1.TabIndex = 0
        Me.FRM_1.TabStop = False
        Me.FRM_1.Tag = "2"
        Me.FRM_1.Text = "First (Purchased) Volume Conditions..."
        '
        'LBL_PB1
        '
        Me.LBL_PB1.AutoSize = True
        Me.LBL_PB1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_PB1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PB1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PB1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_PB1.Location = New System.Drawing.Point(16, 44)
        Me.LBL_PB1.Name = "LBL_PB1"
        Me.LBL_PB1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PB1.Size = New System.Drawing.Size(105, 14)
        Me.LBL_PB1.TabIndex = 1
        Me.LBL_PB1.Text = "Base Pressure (Pb):"
        '
        'LBL_TB1
        '
        Me.LBL_TB1.AutoSize = True
        Me.LBL_TB1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TB1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TB1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TB1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_TB1.Location = New System.Drawing.Point(16, 68)
        Me.LBL_TB1.Name = "LBL_TB1"
        Me.LBL_TB1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TB1.Size = New System.Drawing.Size(121, 14)
        Me.LBL_TB1.TabIndex = 4
        Me.LBL_TB1.Text = "Base Temperature (Tb):"
        '
        'LBL_VB1
        '
        Me.LBL_VB1.AutoSize = True
        Me.LBL_VB1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VB1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VB1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VB1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_VB1.Location = New System.Drawing.Point(333, 44)
        Me.LBL_VB1.Name = "LBL_VB1"
        Me.LBL_VB1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VB1.Size = New System.Drawing.Size(91, 14)
        Me.LBL_VB1.TabIndex = 7
        Me.LBL_VB1.Text = "Volume At Pb, Tb:"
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
        'CalcQCompare
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(645, 372)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.FRM_3)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.CMD_BASE)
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
        Me.Name = "CalcQCompare"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Volume Comparision..."
        Me.FRM_3.ResumeLayout(False)
        Me.FRM_3.PerformLayout()
        Me.FRM_2.ResumeLayout(False)
        Me.FRM_2.PerformLayout()
        Me.FRM_1.ResumeLayout(False)
        Me.FRM_1.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
