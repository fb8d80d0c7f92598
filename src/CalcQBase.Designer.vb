<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcQBase
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents DAT_XFACTOR As System.Windows.Forms.TextBox
    Public WithEvents LBL_CALC1 As System.Windows.Forms.Label
    Public WithEvents FRM_3 As System.Windows.Forms.GroupBox
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents CMD_BASE As System.Windows.Forms.Button
    Public WithEvents CK_BASE As System.Windows.Forms.CheckBox
    Public WithEvents UNIT_LST_TUS2 As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_QUS2 As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_PUS2 As System.Windows.Forms.ComboBox
    Public WithEvents DAT_TB2 As System.Windows.Forms.TextBox
    Public WithEvents DAT_VB2 As System.Windows.Forms.TextBox
    Public WithEvents DAT_PB2 As System.Windows.Forms.TextBox
    Public WithEvents CALC_LBL_VB2 As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_TB2 As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_PB2 As System.Windows.Forms.Label
    Public WithEvents FRM_2 As System.Windows.Forms.GroupBox
    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
    Public WithEvents UNIT_LST_QUS1 As System.Windows.Forms.ComboBox
    Public WithEvents DAT_TB1 As System.Windows.Forms.TextBox
    Public WithEvents DAT_VB1 As System.Windows.Forms.TextBox
    Public WithEvents DAT_PB1 As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_PUS1 As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_TUS1 As System.Windows.Forms.ComboBox
    Public WithEvents CALC_LBL_PB1 As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_TB1 As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_VB1 As System.Windows.Forms.Label
    Public WithEvents FRM_1 As System.Windows.Forms.GroupBox
    Public TT As System.Windows.Forms.ToolTip

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcQBase))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.DAT_XFACTOR = New System.Windows.Forms.TextBox()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.CMD_BASE = New System.Windows.Forms.Button()
        Me.CK_BASE = New System.Windows.Forms.CheckBox()
        Me.UNIT_LST_TUS2 = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_QUS2 = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_PUS2 = New System.Windows.Forms.ComboBox()
        Me.DAT_TB2 = New System.Windows.Forms.TextBox()
        Me.DAT_VB2 = New System.Windows.Forms.TextBox()
        Me.DAT_PB2 = New System.Windows.Forms.TextBox()
        Me.CALC_LBL_VB2 = New System.Windows.Forms.Label()
        Me.CALC_LBL_TB2 = New System.Windows.Forms.Label()
        Me.CALC_LBL_PB2 = New System.Windows.Forms.Label()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.UNIT_LST_QUS1 = New System.Windows.Forms.ComboBox()
        Me.DAT_TB1 = New System.Windows.Forms.TextBox()
        Me.DAT_VB1 = New System.Windows.Forms.TextBox()
        Me.DAT_PB1 = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_PUS1 = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_TUS1 = New System.Windows.Forms.ComboBox()
        Me.CALC_LBL_PB1 = New System.Windows.Forms.Label()
        Me.CALC_LBL_TB1 = New System.Windows.Forms.Label()
        Me.CALC_LBL_VB1 = New System.Windows.Forms.Label()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.FRM_3 = New System.Windows.Forms.GroupBox()
        Me.LBL_CALC1 = New System.Windows.Forms.Label()
        Me.FRM_2 = New System.Windows.Forms.GroupBox()
        Me.FRM_1 = New System.Windows.Forms.GroupBox()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.CMD_HELP.Location = New System.Drawing.Point(347, 256)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(109, 25)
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
        Me.CMD_CLEAR.Location = New System.Drawing.Point(234, 256)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(109, 25)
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 284)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(109, 25)
        Me.CMD_CANCEL.TabIndex = 18
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'DAT_XFACTOR
        '
        Me.DAT_XFACTOR.AcceptsReturn = True
        Me.DAT_XFACTOR.BackColor = System.Drawing.Color.Yellow
        Me.DAT_XFACTOR.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_XFACTOR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_XFACTOR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_XFACTOR.Location = New System.Drawing.Point(180, 20)
        Me.DAT_XFACTOR.MaxLength = 0
        Me.DAT_XFACTOR.Multiline = True
        Me.DAT_XFACTOR.Name = "DAT_XFACTOR"
        Me.DAT_XFACTOR.ReadOnly = True
        Me.DAT_XFACTOR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_XFACTOR.Size = New System.Drawing.Size(269, 22)
        Me.DAT_XFACTOR.TabIndex = 1
        Me.DAT_XFACTOR.TabStop = False
        Me.TT.SetToolTip(Me.DAT_XFACTOR, "Calculated Value")
        '
        'CMD_NOTE
        '
        Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NOTE.Location = New System.Drawing.Point(460, 256)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(109, 25)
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
        Me.CMD_BASE.Location = New System.Drawing.Point(121, 256)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(109, 25)
        Me.CMD_BASE.TabIndex = 14
        Me.CMD_BASE.Text = "&Base Conditions"
        Me.TT.SetToolTip(Me.CMD_BASE, "Click To Display The Base Conditions")
        Me.CMD_BASE.UseVisualStyleBackColor = False
        '
        'CK_BASE
        '
        Me.CK_BASE.BackColor = System.Drawing.SystemColors.Control
        Me.CK_BASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_BASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_BASE.Location = New System.Drawing.Point(16, 20)
        Me.CK_BASE.Name = "CK_BASE"
        Me.CK_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_BASE.Size = New System.Drawing.Size(353, 17)
        Me.CK_BASE.TabIndex = 0
        Me.CK_BASE.Text = "Use Current Base Pressure && Temperature Values"
        Me.TT.SetToolTip(Me.CK_BASE, "Select To Use The Currently Assigned Base Condition Values")
        Me.CK_BASE.UseVisualStyleBackColor = False
        '
        'UNIT_LST_TUS2
        '
        Me.UNIT_LST_TUS2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS2.Location = New System.Drawing.Point(180, 64)
        Me.UNIT_LST_TUS2.Name = "UNIT_LST_TUS2"
        Me.UNIT_LST_TUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS2.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_TUS2.TabIndex = 6
        Me.TT.SetToolTip(Me.UNIT_LST_TUS2, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_QUS2
        '
        Me.UNIT_LST_QUS2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_QUS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_QUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_QUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_QUS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_QUS2.Location = New System.Drawing.Point(452, 40)
        Me.UNIT_LST_QUS2.Name = "UNIT_LST_QUS2"
        Me.UNIT_LST_QUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_QUS2.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_QUS2.TabIndex = 9
        Me.TT.SetToolTip(Me.UNIT_LST_QUS2, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_PUS2
        '
        Me.UNIT_LST_PUS2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS2.Location = New System.Drawing.Point(180, 40)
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
        Me.DAT_TB2.Location = New System.Drawing.Point(96, 64)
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
        Me.DAT_VB2.Location = New System.Drawing.Point(368, 40)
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
        Me.DAT_PB2.Location = New System.Drawing.Point(96, 40)
        Me.DAT_PB2.MaxLength = 0
        Me.DAT_PB2.Multiline = True
        Me.DAT_PB2.Name = "DAT_PB2"
        Me.DAT_PB2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PB2.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PB2.TabIndex = 2
        Me.DAT_PB2.Text = " "
        Me.TT.SetToolTip(Me.DAT_PB2, "Type A Value")
        '
        'CALC_LBL_VB2
        '
        Me.CALC_LBL_VB2.AutoSize = True
        Me.CALC_LBL_VB2.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_VB2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_VB2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_VB2.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_VB2.Location = New System.Drawing.Point(312, 44)
        Me.CALC_LBL_VB2.Name = "CALC_LBL_VB2"
        Me.CALC_LBL_VB2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_VB2.Size = New System.Drawing.Size(45, 14)
        Me.CALC_LBL_VB2.TabIndex = 7
        Me.CALC_LBL_VB2.Tag = "5"
        Me.CALC_LBL_VB2.Text = "Volume:"
        Me.TT.SetToolTip(Me.CALC_LBL_VB2, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_TB2
        '
        Me.CALC_LBL_TB2.AutoSize = True
        Me.CALC_LBL_TB2.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_TB2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_TB2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_TB2.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_TB2.Location = New System.Drawing.Point(16, 68)
        Me.CALC_LBL_TB2.Name = "CALC_LBL_TB2"
        Me.CALC_LBL_TB2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_TB2.Size = New System.Drawing.Size(70, 14)
        Me.CALC_LBL_TB2.TabIndex = 4
        Me.CALC_LBL_TB2.Tag = "6"
        Me.CALC_LBL_TB2.Text = "Temperature:"
        Me.TT.SetToolTip(Me.CALC_LBL_TB2, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_PB2
        '
        Me.CALC_LBL_PB2.AutoSize = True
        Me.CALC_LBL_PB2.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_PB2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_PB2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_PB2.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_PB2.Location = New System.Drawing.Point(16, 44)
        Me.CALC_LBL_PB2.Name = "CALC_LBL_PB2"
        Me.CALC_LBL_PB2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_PB2.Size = New System.Drawing.Size(54, 14)
        Me.CALC_LBL_PB2.TabIndex = 1
        Me.CALC_LBL_PB2.Tag = "4"
        Me.CALC_LBL_PB2.Text = "Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_PB2, "Click To Indicate As Calculated Item")
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(121, 284)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(109, 25)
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(460, 284)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(80, 25)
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(234, 284)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(109, 25)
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(347, 284)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(109, 25)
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
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 256)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(109, 25)
        Me.CMD_CALC.TabIndex = 13
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        '
        'UNIT_LST_QUS1
        '
        Me.UNIT_LST_QUS1.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_QUS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_QUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_QUS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_QUS1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_QUS1.Location = New System.Drawing.Point(452, 20)
        Me.UNIT_LST_QUS1.Name = "UNIT_LST_QUS1"
        Me.UNIT_LST_QUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_QUS1.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_QUS1.TabIndex = 8
        Me.TT.SetToolTip(Me.UNIT_LST_QUS1, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_TB1
        '
        Me.DAT_TB1.AcceptsReturn = True
        Me.DAT_TB1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_TB1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_TB1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_TB1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_TB1.Location = New System.Drawing.Point(96, 44)
        Me.DAT_TB1.MaxLength = 0
        Me.DAT_TB1.Multiline = True
        Me.DAT_TB1.Name = "DAT_TB1"
        Me.DAT_TB1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_TB1.Size = New System.Drawing.Size(81, 22)
        Me.DAT_TB1.TabIndex = 4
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
        Me.DAT_VB1.Location = New System.Drawing.Point(368, 20)
        Me.DAT_VB1.MaxLength = 0
        Me.DAT_VB1.Multiline = True
        Me.DAT_VB1.Name = "DAT_VB1"
        Me.DAT_VB1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VB1.Size = New System.Drawing.Size(81, 22)
        Me.DAT_VB1.TabIndex = 7
        Me.TT.SetToolTip(Me.DAT_VB1, "Type A Value")
        '
        'DAT_PB1
        '
        Me.DAT_PB1.AcceptsReturn = True
        Me.DAT_PB1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_PB1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_PB1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_PB1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_PB1.Location = New System.Drawing.Point(96, 20)
        Me.DAT_PB1.MaxLength = 0
        Me.DAT_PB1.Multiline = True
        Me.DAT_PB1.Name = "DAT_PB1"
        Me.DAT_PB1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_PB1.Size = New System.Drawing.Size(81, 22)
        Me.DAT_PB1.TabIndex = 1
        Me.TT.SetToolTip(Me.DAT_PB1, "Type A Value")
        '
        'UNIT_LST_PUS1
        '
        Me.UNIT_LST_PUS1.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS1.Location = New System.Drawing.Point(180, 20)
        Me.UNIT_LST_PUS1.Name = "UNIT_LST_PUS1"
        Me.UNIT_LST_PUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS1.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_PUS1.Sorted = True
        Me.UNIT_LST_PUS1.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_PUS1, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_TUS1
        '
        Me.UNIT_LST_TUS1.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS1.Location = New System.Drawing.Point(180, 44)
        Me.UNIT_LST_TUS1.Name = "UNIT_LST_TUS1"
        Me.UNIT_LST_TUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS1.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_TUS1.TabIndex = 5
        Me.TT.SetToolTip(Me.UNIT_LST_TUS1, "Dimensional Units - Select A Unit From The List")
        '
        'CALC_LBL_PB1
        '
        Me.CALC_LBL_PB1.AutoSize = True
        Me.CALC_LBL_PB1.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_PB1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_PB1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_PB1.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_PB1.Location = New System.Drawing.Point(16, 24)
        Me.CALC_LBL_PB1.Name = "CALC_LBL_PB1"
        Me.CALC_LBL_PB1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_PB1.Size = New System.Drawing.Size(54, 14)
        Me.CALC_LBL_PB1.TabIndex = 0
        Me.CALC_LBL_PB1.Tag = "0"
        Me.CALC_LBL_PB1.Text = "Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_PB1, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_TB1
        '
        Me.CALC_LBL_TB1.AutoSize = True
        Me.CALC_LBL_TB1.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_TB1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_TB1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_TB1.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_TB1.Location = New System.Drawing.Point(16, 48)
        Me.CALC_LBL_TB1.Name = "CALC_LBL_TB1"
        Me.CALC_LBL_TB1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_TB1.Size = New System.Drawing.Size(70, 14)
        Me.CALC_LBL_TB1.TabIndex = 3
        Me.CALC_LBL_TB1.Tag = "2"
        Me.CALC_LBL_TB1.Text = "Temperature:"
        Me.TT.SetToolTip(Me.CALC_LBL_TB1, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_VB1
        '
        Me.CALC_LBL_VB1.AutoSize = True
        Me.CALC_LBL_VB1.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_VB1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_VB1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_VB1.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_VB1.Location = New System.Drawing.Point(312, 24)
        Me.CALC_LBL_VB1.Name = "CALC_LBL_VB1"
        Me.CALC_LBL_VB1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_VB1.Size = New System.Drawing.Size(45, 14)
        Me.CALC_LBL_VB1.TabIndex = 6
        Me.CALC_LBL_VB1.Tag = "1"
        Me.CALC_LBL_VB1.Text = "Volume:"
        Me.TT.SetToolTip(Me.CALC_LBL_VB1, "Click To Indicate As Calculated Item")
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(544, 284)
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
        Me.FRM_3.Controls.Add(Me.DAT_XFACTOR)
        Me.FRM_3.Controls.Add(Me.LBL_CALC1)
        Me.FRM_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_3.Location = New System.Drawing.Point(8, 192)
        Me.FRM_3.Name = "FRM_3"
        Me.FRM_3.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_3.Size = New System.Drawing.Size(561, 57)
        Me.FRM_3.TabIndex = 2
        Me.FRM_3.TabStop = False
        Me.FRM_3.Tag = "4"
        Me.FRM_3.Text = "Calculated Values..."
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
        Me.LBL_CALC1.Size = New System.Drawing.Size(137, 14)
        Me.LBL_CALC1.TabIndex = 0
        Me.LBL_CALC1.Text = "Volume Conversion Factor:"
        '
        'FRM_2
        '
        Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_2.Controls.Add(Me.CK_BASE)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_TUS2)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_QUS2)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_PUS2)
        Me.FRM_2.Controls.Add(Me.DAT_TB2)
        Me.FRM_2.Controls.Add(Me.DAT_VB2)
        Me.FRM_2.Controls.Add(Me.DAT_PB2)
        Me.FRM_2.Controls.Add(Me.CALC_LBL_VB2)
        Me.FRM_2.Controls.Add(Me.CALC_LBL_TB2)
        Me.FRM_2.Controls.Add(Me.CALC_LBL_PB2)
        Me.FRM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_2.Location = New System.Drawing.Point(8, 88)
        Me.FRM_2.Name = "FRM_2"
        Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_2.Size = New System.Drawing.Size(561, 101)
        Me.FRM_2.TabIndex = 1
        Me.FRM_2.TabStop = False
        Me.FRM_2.Tag = "0"
        Me.FRM_2.Text = "Second Base Conditions..."
        '
        'FRM_1
        '
        Me.FRM_1.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_1.Controls.Add(Me.UNIT_LST_QUS1)
        Me.FRM_1.Controls.Add(Me.DAT_TB1)
        Me.FRM_1.Controls.Add(Me.DAT_VB1)
        Me.FRM_1.Controls.Add(Me.DAT_PB1)
        Me.FRM_1.Controls.Add(Me.UNIT_LST_PUS1)
        Me.FRM_1.Controls.Add(Me.UNIT_LST_TUS1)
        Me.FRM_1.Controls.Add(Me.CALC_LBL_PB1)
        Me.FRM_1.Controls.Add(Me.CALC_LBL_TB1)
        Me.FRM_1.Controls.Add(Me.CALC_LBL_VB1)
        Me.FRM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_1.Location = New System.Drawing.Point(8, 4)
        Me.FRM_1.Name = "FRM_1"
        Me.FRM_1.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_1.Size = New System.Drawing.Size(561, 81)
        Me.FRM_1.TabIndex = 0
        Me.FRM_1.TabStop = False
        Me.FRM_1.Tag = "2"
        Me.FRM_1.Text = "First Base Conditions..."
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
        'CalcQBase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(577, 328)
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
        Me.Name = "CalcQBase"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Base Conditions Conversion..."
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
End Class
