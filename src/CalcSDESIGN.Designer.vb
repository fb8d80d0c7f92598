<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcSDesign
    Inherits System.Windows.Forms.Form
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
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents LST_METHOD As System.Windows.Forms.ComboBox
    Public WithEvents FRM_1 As System.Windows.Forms.GroupBox
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents DAT_DF As System.Windows.Forms.TextBox
    Public WithEvents DAT_TEMP As System.Windows.Forms.TextBox
    Public WithEvents DAT_JOINT As System.Windows.Forms.TextBox
    Public WithEvents DAT_EXCEP As System.Windows.Forms.TextBox
    Public WithEvents LST_TEMP As System.Windows.Forms.ComboBox
    Public WithEvents LST_JOINT As System.Windows.Forms.ComboBox
    Public WithEvents LST_LOC As System.Windows.Forms.ComboBox
    Public WithEvents LBL_DF As System.Windows.Forms.Label
    Public WithEvents LBL_VALUE As System.Windows.Forms.Label
    Public WithEvents LBL_TEMP As System.Windows.Forms.Label
    Public WithEvents LBL_JOINT As System.Windows.Forms.Label
    Public WithEvents LBL_EXCEP As System.Windows.Forms.Label
    Public WithEvents LBL_LOC As System.Windows.Forms.Label
    Public WithEvents FRM_3 As System.Windows.Forms.GroupBox
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
    Public WithEvents CMD_PIPE As System.Windows.Forms.Button
    Public WithEvents CMD_INFO As System.Windows.Forms.Button
    Public WithEvents CMD_SMYS As System.Windows.Forms.Button
    Public WithEvents DAT_SMYS As System.Windows.Forms.TextBox
    Public WithEvents DAT_P As System.Windows.Forms.TextBox
    Public WithEvents DAT_THICK As System.Windows.Forms.TextBox
    Public WithEvents DAT_LST_OD As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_DUS As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_SUS As System.Windows.Forms.ComboBox
    Public WithEvents UNITS_THICK As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_P As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_OD As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_SMYS As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_THICK As System.Windows.Forms.Label
    Public WithEvents FRM_2 As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcSDesign))
        Me.TT = New System.Windows.Forms.ToolTip(components)
        Me.CMD_HELP = New System.Windows.Forms.Button
        Me.CMD_CLEAR = New System.Windows.Forms.Button
        Me.LST_METHOD = New System.Windows.Forms.ComboBox
        Me.CMD_CANCEL = New System.Windows.Forms.Button
        Me.CMD_NOTE = New System.Windows.Forms.Button
        Me.CMD_OPEN = New System.Windows.Forms.Button
        Me.DAT_DF = New System.Windows.Forms.TextBox
        Me.DAT_TEMP = New System.Windows.Forms.TextBox
        Me.DAT_JOINT = New System.Windows.Forms.TextBox
        Me.DAT_EXCEP = New System.Windows.Forms.TextBox
        Me.LST_TEMP = New System.Windows.Forms.ComboBox
        Me.LST_JOINT = New System.Windows.Forms.ComboBox
        Me.LST_LOC = New System.Windows.Forms.ComboBox
        Me.CMD_CLOSE = New System.Windows.Forms.Button
        Me.CMD_SAVE = New System.Windows.Forms.Button
        Me.CMD_PRINT = New System.Windows.Forms.Button
        Me.CMD_CALC = New System.Windows.Forms.Button
        Me.CMD_PIPE = New System.Windows.Forms.Button
        Me.CMD_INFO = New System.Windows.Forms.Button
        Me.CMD_SMYS = New System.Windows.Forms.Button
        Me.DAT_SMYS = New System.Windows.Forms.TextBox
        Me.DAT_P = New System.Windows.Forms.TextBox
        Me.DAT_THICK = New System.Windows.Forms.TextBox
        Me.DAT_LST_OD = New System.Windows.Forms.ComboBox
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox
        Me.UNIT_LST_DUS = New System.Windows.Forms.ComboBox
        Me.UNIT_LST_SUS = New System.Windows.Forms.ComboBox
        Me.CALC_LBL_P = New System.Windows.Forms.Label
        Me.CALC_LBL_OD = New System.Windows.Forms.Label
        Me.CALC_LBL_SMYS = New System.Windows.Forms.Label
        Me.CALC_LBL_THICK = New System.Windows.Forms.Label
        Me.CK_LST_EXCEP = New System.Windows.Forms.CheckedListBox
        Me.CMD_CON_MEN = New System.Windows.Forms.Button
        Me.FRM_1 = New System.Windows.Forms.GroupBox
        Me.FRM_3 = New System.Windows.Forms.GroupBox
        Me.LBL_DF = New System.Windows.Forms.Label
        Me.LBL_VALUE = New System.Windows.Forms.Label
        Me.LBL_TEMP = New System.Windows.Forms.Label
        Me.LBL_JOINT = New System.Windows.Forms.Label
        Me.LBL_EXCEP = New System.Windows.Forms.Label
        Me.LBL_LOC = New System.Windows.Forms.Label
        Me.FRM_2 = New System.Windows.Forms.GroupBox
        Me.UNITS_THICK = New System.Windows.Forms.Label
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
        Me.CMD_HELP.Location = New System.Drawing.Point(366, 380)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(175, 25)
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
        Me.CMD_CLEAR.Location = New System.Drawing.Point(187, 380)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(175, 25)
        Me.CMD_CLEAR.TabIndex = 4
        Me.CMD_CLEAR.Text = "Clea&r"
        Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
        Me.CMD_CLEAR.UseVisualStyleBackColor = False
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
        Me.LST_METHOD.Size = New System.Drawing.Size(681, 22)
        Me.LST_METHOD.TabIndex = 0
        Me.TT.SetToolTip(Me.LST_METHOD, "Select An Item From The List")
        '
        'CMD_CANCEL
        '
        Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 408)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(139, 25)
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
        Me.CMD_NOTE.Location = New System.Drawing.Point(545, 380)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(176, 25)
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
        Me.CMD_OPEN.Location = New System.Drawing.Point(151, 408)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(139, 25)
        Me.CMD_OPEN.TabIndex = 8
        Me.CMD_OPEN.Text = "&Open"
        Me.TT.SetToolTip(Me.CMD_OPEN, "Click To Open A Saved File")
        Me.CMD_OPEN.UseVisualStyleBackColor = False
        '
        'DAT_DF
        '
        Me.DAT_DF.AcceptsReturn = True
        Me.DAT_DF.BackColor = System.Drawing.Color.Yellow
        Me.DAT_DF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DF.Location = New System.Drawing.Point(608, 188)
        Me.DAT_DF.MaxLength = 0
        Me.DAT_DF.Multiline = True
        Me.DAT_DF.Name = "DAT_DF"
        Me.DAT_DF.ReadOnly = True
        Me.DAT_DF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DF.Size = New System.Drawing.Size(89, 22)
        Me.DAT_DF.TabIndex = 13
        Me.DAT_DF.TabStop = False
        Me.DAT_DF.Text = " "
        Me.TT.SetToolTip(Me.DAT_DF, "Calculated Value")
        '
        'DAT_TEMP
        '
        Me.DAT_TEMP.AcceptsReturn = True
        Me.DAT_TEMP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_TEMP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TEMP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TEMP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TEMP.Location = New System.Drawing.Point(608, 164)
        Me.DAT_TEMP.MaxLength = 0
        Me.DAT_TEMP.Multiline = True
        Me.DAT_TEMP.Name = "DAT_TEMP"
        Me.DAT_TEMP.ReadOnly = True
        Me.DAT_TEMP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TEMP.Size = New System.Drawing.Size(89, 22)
        Me.DAT_TEMP.TabIndex = 11
        Me.DAT_TEMP.TabStop = False
        Me.DAT_TEMP.Text = " "
        Me.TT.SetToolTip(Me.DAT_TEMP, "Calculated Value")
        '
        'DAT_JOINT
        '
        Me.DAT_JOINT.AcceptsReturn = True
        Me.DAT_JOINT.BackColor = System.Drawing.Color.Yellow
        Me.DAT_JOINT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_JOINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_JOINT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_JOINT.Location = New System.Drawing.Point(608, 140)
        Me.DAT_JOINT.MaxLength = 0
        Me.DAT_JOINT.Multiline = True
        Me.DAT_JOINT.Name = "DAT_JOINT"
        Me.DAT_JOINT.ReadOnly = True
        Me.DAT_JOINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_JOINT.Size = New System.Drawing.Size(89, 22)
        Me.DAT_JOINT.TabIndex = 8
        Me.DAT_JOINT.TabStop = False
        Me.DAT_JOINT.Text = " "
        Me.TT.SetToolTip(Me.DAT_JOINT, "Calculated Value")
        '
        'DAT_EXCEP
        '
        Me.DAT_EXCEP.AcceptsReturn = True
        Me.DAT_EXCEP.BackColor = System.Drawing.Color.Yellow
        Me.DAT_EXCEP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_EXCEP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_EXCEP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_EXCEP.Location = New System.Drawing.Point(608, 44)
        Me.DAT_EXCEP.MaxLength = 0
        Me.DAT_EXCEP.Multiline = True
        Me.DAT_EXCEP.Name = "DAT_EXCEP"
        Me.DAT_EXCEP.ReadOnly = True
        Me.DAT_EXCEP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_EXCEP.Size = New System.Drawing.Size(89, 22)
        Me.DAT_EXCEP.TabIndex = 5
        Me.DAT_EXCEP.TabStop = False
        Me.DAT_EXCEP.Text = " "
        Me.TT.SetToolTip(Me.DAT_EXCEP, "Calculated Value")
        '
        'LST_TEMP
        '
        Me.LST_TEMP.BackColor = System.Drawing.SystemColors.Window
        Me.LST_TEMP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_TEMP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_TEMP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_TEMP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_TEMP.Location = New System.Drawing.Point(160, 164)
        Me.LST_TEMP.Name = "LST_TEMP"
        Me.LST_TEMP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_TEMP.Size = New System.Drawing.Size(441, 22)
        Me.LST_TEMP.TabIndex = 10
        Me.TT.SetToolTip(Me.LST_TEMP, "Select An Item From The List")
        '
        'LST_JOINT
        '
        Me.LST_JOINT.BackColor = System.Drawing.SystemColors.Window
        Me.LST_JOINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_JOINT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_JOINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_JOINT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_JOINT.Location = New System.Drawing.Point(160, 140)
        Me.LST_JOINT.Name = "LST_JOINT"
        Me.LST_JOINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_JOINT.Size = New System.Drawing.Size(441, 22)
        Me.LST_JOINT.TabIndex = 7
        Me.TT.SetToolTip(Me.LST_JOINT, "Select An Item From The List")
        '
        'LST_LOC
        '
        Me.LST_LOC.BackColor = System.Drawing.SystemColors.Window
        Me.LST_LOC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_LOC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_LOC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_LOC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_LOC.Location = New System.Drawing.Point(160, 20)
        Me.LST_LOC.Name = "LST_LOC"
        Me.LST_LOC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_LOC.Size = New System.Drawing.Size(441, 22)
        Me.LST_LOC.TabIndex = 2
        Me.TT.SetToolTip(Me.LST_LOC, "Select An Item From The List")
        '
        'CMD_CLOSE
        '
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(580, 408)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(112, 25)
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(294, 408)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(139, 25)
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(437, 408)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(139, 25)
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
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 380)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(175, 25)
        Me.CMD_CALC.TabIndex = 3
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        '
        'CMD_PIPE
        '
        Me.CMD_PIPE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PIPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PIPE.Location = New System.Drawing.Point(125, 20)
        Me.CMD_PIPE.Name = "CMD_PIPE"
        Me.CMD_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PIPE.Size = New System.Drawing.Size(13, 20)
        Me.CMD_PIPE.TabIndex = 1
        Me.CMD_PIPE.Text = "?"
        Me.TT.SetToolTip(Me.CMD_PIPE, "Click To Display A Selection Screen")
        Me.CMD_PIPE.UseVisualStyleBackColor = False
        '
        'CMD_INFO
        '
        Me.CMD_INFO.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_INFO.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_INFO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_INFO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_INFO.Location = New System.Drawing.Point(411, 20)
        Me.CMD_INFO.Name = "CMD_INFO"
        Me.CMD_INFO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_INFO.Size = New System.Drawing.Size(13, 20)
        Me.CMD_INFO.TabIndex = 4
        Me.CMD_INFO.Text = "i"
        Me.TT.SetToolTip(Me.CMD_INFO, "Click To Display The Device Data")
        Me.CMD_INFO.UseVisualStyleBackColor = False
        '
        'CMD_SMYS
        '
        Me.CMD_SMYS.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SMYS.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SMYS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SMYS.Location = New System.Drawing.Point(493, 20)
        Me.CMD_SMYS.Name = "CMD_SMYS"
        Me.CMD_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SMYS.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SMYS.TabIndex = 9
        Me.CMD_SMYS.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SMYS, "Click To Display A Selection Screen")
        Me.CMD_SMYS.UseVisualStyleBackColor = False
        '
        'DAT_SMYS
        '
        Me.DAT_SMYS.AcceptsReturn = True
        Me.DAT_SMYS.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_SMYS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_SMYS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_SMYS.Location = New System.Drawing.Point(508, 20)
        Me.DAT_SMYS.MaxLength = 0
        Me.DAT_SMYS.Multiline = True
        Me.DAT_SMYS.Name = "DAT_SMYS"
        Me.DAT_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_SMYS.Size = New System.Drawing.Size(93, 22)
        Me.DAT_SMYS.TabIndex = 10
        Me.DAT_SMYS.Text = " "
        Me.TT.SetToolTip(Me.DAT_SMYS, "Type A Value Or Click '?' To Display A Selection Screen")
        '
        'DAT_P
        '
        Me.DAT_P.AcceptsReturn = True
        Me.DAT_P.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_P.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_P.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_P.Location = New System.Drawing.Point(508, 43)
        Me.DAT_P.MaxLength = 0
        Me.DAT_P.Multiline = True
        Me.DAT_P.Name = "DAT_P"
        Me.DAT_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_P.Size = New System.Drawing.Size(93, 22)
        Me.DAT_P.TabIndex = 13
        Me.DAT_P.Text = " "
        Me.TT.SetToolTip(Me.DAT_P, "Type A Value")
        '
        'DAT_THICK
        '
        Me.DAT_THICK.AcceptsReturn = True
        Me.DAT_THICK.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_THICK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_THICK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_THICK.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_THICK.Location = New System.Drawing.Point(140, 43)
        Me.DAT_THICK.MaxLength = 0
        Me.DAT_THICK.Multiline = True
        Me.DAT_THICK.Name = "DAT_THICK"
        Me.DAT_THICK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_THICK.Size = New System.Drawing.Size(174, 22)
        Me.DAT_THICK.TabIndex = 6
        Me.TT.SetToolTip(Me.DAT_THICK, "Type A Value")
        '
        'DAT_LST_OD
        '
        Me.DAT_LST_OD.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_OD.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_OD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_OD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_OD.Location = New System.Drawing.Point(140, 20)
        Me.DAT_LST_OD.Name = "DAT_LST_OD"
        Me.DAT_LST_OD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_OD.Size = New System.Drawing.Size(174, 22)
        Me.DAT_LST_OD.TabIndex = 2
        Me.DAT_LST_OD.Text = "Combo1"
        Me.TT.SetToolTip(Me.DAT_LST_OD, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection " & _
                "Screen")
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(604, 43)
        Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
        Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS.Size = New System.Drawing.Size(94, 22)
        Me.UNIT_LST_PUS.Sorted = True
        Me.UNIT_LST_PUS.TabIndex = 14
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_DUS
        '
        Me.UNIT_LST_DUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DUS.Location = New System.Drawing.Point(316, 20)
        Me.UNIT_LST_DUS.Name = "UNIT_LST_DUS"
        Me.UNIT_LST_DUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DUS.Size = New System.Drawing.Size(94, 22)
        Me.UNIT_LST_DUS.TabIndex = 3
        Me.TT.SetToolTip(Me.UNIT_LST_DUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_SUS
        '
        Me.UNIT_LST_SUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_SUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_SUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_SUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_SUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_SUS.Location = New System.Drawing.Point(604, 20)
        Me.UNIT_LST_SUS.Name = "UNIT_LST_SUS"
        Me.UNIT_LST_SUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_SUS.Size = New System.Drawing.Size(94, 22)
        Me.UNIT_LST_SUS.TabIndex = 11
        Me.TT.SetToolTip(Me.UNIT_LST_SUS, "Dimensional Units - Select A Unit From The List")
        '
        'CALC_LBL_P
        '
        Me.CALC_LBL_P.AutoSize = True
        Me.CALC_LBL_P.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_P.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_P.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_P.Location = New System.Drawing.Point(448, 48)
        Me.CALC_LBL_P.Name = "CALC_LBL_P"
        Me.CALC_LBL_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_P.Size = New System.Drawing.Size(54, 14)
        Me.CALC_LBL_P.TabIndex = 12
        Me.CALC_LBL_P.Tag = "3"
        Me.CALC_LBL_P.Text = "Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_P, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_OD
        '
        Me.CALC_LBL_OD.AutoSize = True
        Me.CALC_LBL_OD.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_OD.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_OD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_OD.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_OD.Location = New System.Drawing.Point(16, 24)
        Me.CALC_LBL_OD.Name = "CALC_LBL_OD"
        Me.CALC_LBL_OD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_OD.Size = New System.Drawing.Size(92, 14)
        Me.CALC_LBL_OD.TabIndex = 0
        Me.CALC_LBL_OD.Tag = "0"
        Me.CALC_LBL_OD.Text = "Outside Diameter:"
        Me.TT.SetToolTip(Me.CALC_LBL_OD, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_SMYS
        '
        Me.CALC_LBL_SMYS.AutoSize = True
        Me.CALC_LBL_SMYS.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_SMYS.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_SMYS.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_SMYS.Location = New System.Drawing.Point(448, 24)
        Me.CALC_LBL_SMYS.Name = "CALC_LBL_SMYS"
        Me.CALC_LBL_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_SMYS.Size = New System.Drawing.Size(40, 14)
        Me.CALC_LBL_SMYS.TabIndex = 8
        Me.CALC_LBL_SMYS.Tag = "2"
        Me.CALC_LBL_SMYS.Text = "SMYS:"
        Me.TT.SetToolTip(Me.CALC_LBL_SMYS, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_THICK
        '
        Me.CALC_LBL_THICK.AutoSize = True
        Me.CALC_LBL_THICK.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_THICK.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_THICK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_THICK.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_THICK.Location = New System.Drawing.Point(16, 48)
        Me.CALC_LBL_THICK.Name = "CALC_LBL_THICK"
        Me.CALC_LBL_THICK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_THICK.Size = New System.Drawing.Size(82, 14)
        Me.CALC_LBL_THICK.TabIndex = 5
        Me.CALC_LBL_THICK.Tag = "1"
        Me.CALC_LBL_THICK.Text = "Wall Thickness:"
        Me.TT.SetToolTip(Me.CALC_LBL_THICK, "Click To Indicate As Calculated Item")
        '
        'CK_LST_EXCEP
        '
        Me.CK_LST_EXCEP.CheckOnClick = True
        Me.CK_LST_EXCEP.FormattingEnabled = True
        Me.CK_LST_EXCEP.Location = New System.Drawing.Point(160, 44)
        Me.CK_LST_EXCEP.Name = "CK_LST_EXCEP"
        Me.CK_LST_EXCEP.Size = New System.Drawing.Size(441, 94)
        Me.CK_LST_EXCEP.TabIndex = 3
        Me.TT.SetToolTip(Me.CK_LST_EXCEP, "Select Items From The List")
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(696, 408)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 12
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
        Me.FRM_1.Size = New System.Drawing.Size(713, 57)
        Me.FRM_1.TabIndex = 0
        Me.FRM_1.TabStop = False
        Me.FRM_1.Tag = "0"
        Me.FRM_1.Text = "Calculation Method..."
        '
        'FRM_3
        '
        Me.FRM_3.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_3.Controls.Add(Me.CK_LST_EXCEP)
        Me.FRM_3.Controls.Add(Me.DAT_DF)
        Me.FRM_3.Controls.Add(Me.DAT_TEMP)
        Me.FRM_3.Controls.Add(Me.DAT_JOINT)
        Me.FRM_3.Controls.Add(Me.DAT_EXCEP)
        Me.FRM_3.Controls.Add(Me.LST_TEMP)
        Me.FRM_3.Controls.Add(Me.LST_JOINT)
        Me.FRM_3.Controls.Add(Me.LST_LOC)
        Me.FRM_3.Controls.Add(Me.LBL_DF)
        Me.FRM_3.Controls.Add(Me.LBL_VALUE)
        Me.FRM_3.Controls.Add(Me.LBL_TEMP)
        Me.FRM_3.Controls.Add(Me.LBL_JOINT)
        Me.FRM_3.Controls.Add(Me.LBL_EXCEP)
        Me.FRM_3.Controls.Add(Me.LBL_LOC)
        Me.FRM_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_3.Location = New System.Drawing.Point(8, 148)
        Me.FRM_3.Name = "FRM_3"
        Me.FRM_3.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_3.Size = New System.Drawing.Size(713, 228)
        Me.FRM_3.TabIndex = 2
        Me.FRM_3.TabStop = False
        Me.FRM_3.Tag = "1"
        Me.FRM_3.Text = "Design Factors..."
        '
        'LBL_DF
        '
        Me.LBL_DF.AutoSize = True
        Me.LBL_DF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_DF.Location = New System.Drawing.Point(448, 192)
        Me.LBL_DF.Name = "LBL_DF"
        Me.LBL_DF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DF.Size = New System.Drawing.Size(114, 14)
        Me.LBL_DF.TabIndex = 12
        Me.LBL_DF.Text = "Overall Design Factor:"
        Me.LBL_DF.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LBL_VALUE
        '
        Me.LBL_VALUE.AutoSize = True
        Me.LBL_VALUE.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VALUE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VALUE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VALUE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VALUE.Location = New System.Drawing.Point(608, 24)
        Me.LBL_VALUE.Name = "LBL_VALUE"
        Me.LBL_VALUE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VALUE.Size = New System.Drawing.Size(43, 14)
        Me.LBL_VALUE.TabIndex = 4
        Me.LBL_VALUE.Text = "Value..."
        '
        'LBL_TEMP
        '
        Me.LBL_TEMP.AutoSize = True
        Me.LBL_TEMP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TEMP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TEMP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TEMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_TEMP.Location = New System.Drawing.Point(16, 168)
        Me.LBL_TEMP.Name = "LBL_TEMP"
        Me.LBL_TEMP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TEMP.Size = New System.Drawing.Size(120, 14)
        Me.LBL_TEMP.TabIndex = 9
        Me.LBL_TEMP.Text = "Operating Temperature:"
        '
        'LBL_JOINT
        '
        Me.LBL_JOINT.AutoSize = True
        Me.LBL_JOINT.BackColor = System.Drawing.Color.Transparent
        Me.LBL_JOINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_JOINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_JOINT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_JOINT.Location = New System.Drawing.Point(16, 144)
        Me.LBL_JOINT.Name = "LBL_JOINT"
        Me.LBL_JOINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_JOINT.Size = New System.Drawing.Size(92, 14)
        Me.LBL_JOINT.TabIndex = 6
        Me.LBL_JOINT.Text = "Longitudinal Joint:"
        '
        'LBL_EXCEP
        '
        Me.LBL_EXCEP.AutoSize = True
        Me.LBL_EXCEP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_EXCEP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EXCEP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EXCEP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EXCEP.Location = New System.Drawing.Point(16, 48)
        Me.LBL_EXCEP.Name = "LBL_EXCEP"
        Me.LBL_EXCEP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EXCEP.Size = New System.Drawing.Size(107, 14)
        Me.LBL_EXCEP.TabIndex = 1
        Me.LBL_EXCEP.Text = "Location Exceptions:"
        '
        'LBL_LOC
        '
        Me.LBL_LOC.AutoSize = True
        Me.LBL_LOC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_LOC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_LOC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_LOC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_LOC.Location = New System.Drawing.Point(16, 24)
        Me.LBL_LOC.Name = "LBL_LOC"
        Me.LBL_LOC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_LOC.Size = New System.Drawing.Size(81, 14)
        Me.LBL_LOC.TabIndex = 0
        Me.LBL_LOC.Text = "Class Location:"
        '
        'FRM_2
        '
        Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_2.Controls.Add(Me.CMD_PIPE)
        Me.FRM_2.Controls.Add(Me.CMD_INFO)
        Me.FRM_2.Controls.Add(Me.CMD_SMYS)
        Me.FRM_2.Controls.Add(Me.DAT_SMYS)
        Me.FRM_2.Controls.Add(Me.DAT_P)
        Me.FRM_2.Controls.Add(Me.DAT_THICK)
        Me.FRM_2.Controls.Add(Me.DAT_LST_OD)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_DUS)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_SUS)
        Me.FRM_2.Controls.Add(Me.UNITS_THICK)
        Me.FRM_2.Controls.Add(Me.CALC_LBL_P)
        Me.FRM_2.Controls.Add(Me.CALC_LBL_OD)
        Me.FRM_2.Controls.Add(Me.CALC_LBL_SMYS)
        Me.FRM_2.Controls.Add(Me.CALC_LBL_THICK)
        Me.FRM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_2.Location = New System.Drawing.Point(8, 64)
        Me.FRM_2.Name = "FRM_2"
        Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_2.Size = New System.Drawing.Size(713, 81)
        Me.FRM_2.TabIndex = 1
        Me.FRM_2.TabStop = False
        Me.FRM_2.Tag = "2"
        Me.FRM_2.Text = "Pipe Data..."
        '
        'UNITS_THICK
        '
        Me.UNITS_THICK.AutoSize = True
        Me.UNITS_THICK.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_THICK.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_THICK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_THICK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_THICK.Location = New System.Drawing.Point(320, 48)
        Me.UNITS_THICK.Name = "UNITS_THICK"
        Me.UNITS_THICK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_THICK.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_THICK.TabIndex = 7
        Me.UNITS_THICK.Text = "Units"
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
        'CalcSDesign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(730, 452)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.FRM_1)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.FRM_3)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Controls.Add(Me.FRM_2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(6, 99)
        Me.MaximizeBox = False
        Me.Name = "CalcSDesign"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Steel Pipe Design Formula..."
        Me.FRM_1.ResumeLayout(False)
        Me.FRM_3.ResumeLayout(False)
        Me.FRM_3.PerformLayout()
        Me.FRM_2.ResumeLayout(False)
        Me.FRM_2.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CK_LST_EXCEP As System.Windows.Forms.CheckedListBox
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
#End Region
End Class
