<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcPVT
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Public TT As System.Windows.Forms.ToolTip
    Public WithEvents CMD_BASE As System.Windows.Forms.Button
    Public WithEvents CMD_HELP As System.Windows.Forms.Button
    Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
    Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Public WithEvents CMD_NOTE As System.Windows.Forms.Button
    Public WithEvents DAT_Z2 As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_TUS2 As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_VOLUS2 As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_PUS2 As System.Windows.Forms.ComboBox
    Public WithEvents DAT_T2 As System.Windows.Forms.TextBox
    Public WithEvents DAT_V2 As System.Windows.Forms.TextBox
    Public WithEvents DAT_P2 As System.Windows.Forms.TextBox
    Public WithEvents UNITS_Z As System.Windows.Forms.Label
    Public WithEvents LBL_Z2 As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_V2 As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_T2 As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_P2 As System.Windows.Forms.Label
    Public WithEvents FRM_2 As System.Windows.Forms.GroupBox
    Public WithEvents CMD_OPEN As System.Windows.Forms.Button
    Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
    Public WithEvents CMD_SAVE As System.Windows.Forms.Button
    Public WithEvents CMD_PRINT As System.Windows.Forms.Button
    Public WithEvents CMD_CALC As System.Windows.Forms.Button
    Public WithEvents UNIT_LST_VOLUS1 As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_ZUS As System.Windows.Forms.ComboBox
    Public WithEvents DAT_Z1 As System.Windows.Forms.TextBox
    Public WithEvents DAT_T1 As System.Windows.Forms.TextBox
    Public WithEvents DAT_V1 As System.Windows.Forms.TextBox
    Public WithEvents DAT_P1 As System.Windows.Forms.TextBox
    Public WithEvents UNIT_LST_PUS1 As System.Windows.Forms.ComboBox
    Public WithEvents UNIT_LST_TUS1 As System.Windows.Forms.ComboBox
    Public WithEvents LBL_Z1 As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_P1 As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_T1 As System.Windows.Forms.Label
    Public WithEvents CALC_LBL_V1 As System.Windows.Forms.Label
    Public WithEvents FRM_1 As System.Windows.Forms.GroupBox
    Public WithEvents DAT_CALC As System.Windows.Forms.TextBox
    Public WithEvents LBL_CALC As System.Windows.Forms.Label
    Public WithEvents FRM_3 As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcPVT))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_BASE = New System.Windows.Forms.Button()
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.DAT_Z2 = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_TUS2 = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_VOLUS2 = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_PUS2 = New System.Windows.Forms.ComboBox()
        Me.DAT_T2 = New System.Windows.Forms.TextBox()
        Me.DAT_V2 = New System.Windows.Forms.TextBox()
        Me.DAT_P2 = New System.Windows.Forms.TextBox()
        Me.CALC_LBL_V2 = New System.Windows.Forms.Label()
        Me.CALC_LBL_T2 = New System.Windows.Forms.Label()
        Me.CALC_LBL_P2 = New System.Windows.Forms.Label()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.UNIT_LST_VOLUS1 = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_ZUS = New System.Windows.Forms.ComboBox()
        Me.DAT_Z1 = New System.Windows.Forms.TextBox()
        Me.DAT_T1 = New System.Windows.Forms.TextBox()
        Me.DAT_V1 = New System.Windows.Forms.TextBox()
        Me.DAT_P1 = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_PUS1 = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_TUS1 = New System.Windows.Forms.ComboBox()
        Me.CALC_LBL_P1 = New System.Windows.Forms.Label()
        Me.CALC_LBL_T1 = New System.Windows.Forms.Label()
        Me.CALC_LBL_V1 = New System.Windows.Forms.Label()
        Me.DAT_CALC = New System.Windows.Forms.TextBox()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.FRM_2 = New System.Windows.Forms.GroupBox()
        Me.UNITS_Z = New System.Windows.Forms.Label()
        Me.LBL_Z2 = New System.Windows.Forms.Label()
        Me.FRM_1 = New System.Windows.Forms.GroupBox()
        Me.LBL_Z1 = New System.Windows.Forms.Label()
        Me.FRM_3 = New System.Windows.Forms.GroupBox()
        Me.LBL_CALC = New System.Windows.Forms.Label()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRM_2.SuspendLayout()
        Me.FRM_1.SuspendLayout()
        Me.FRM_3.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_BASE
        '
        Me.CMD_BASE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_BASE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_BASE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_BASE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_BASE.Location = New System.Drawing.Point(119, 236)
        Me.CMD_BASE.Name = "CMD_BASE"
        Me.CMD_BASE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_BASE.Size = New System.Drawing.Size(107, 25)
        Me.CMD_BASE.TabIndex = 16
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
        Me.CMD_HELP.Location = New System.Drawing.Point(341, 236)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(107, 25)
        Me.CMD_HELP.TabIndex = 18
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
        Me.CMD_CLEAR.Location = New System.Drawing.Point(230, 236)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(107, 25)
        Me.CMD_CLEAR.TabIndex = 17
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 264)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(107, 25)
        Me.CMD_CANCEL.TabIndex = 20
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
        Me.CMD_NOTE.Location = New System.Drawing.Point(452, 236)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(109, 25)
        Me.CMD_NOTE.TabIndex = 19
        Me.CMD_NOTE.Text = "No&tes"
        Me.TT.SetToolTip(Me.CMD_NOTE, "Click To Display The Calculation Notes")
        Me.CMD_NOTE.UseVisualStyleBackColor = False
        '
        'DAT_Z2
        '
        Me.DAT_Z2.AcceptsReturn = True
        Me.DAT_Z2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z2.Location = New System.Drawing.Point(368, 44)
        Me.DAT_Z2.MaxLength = 0
        Me.DAT_Z2.Multiline = True
        Me.DAT_Z2.Name = "DAT_Z2"
        Me.DAT_Z2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z2.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Z2.TabIndex = 10
        Me.TT.SetToolTip(Me.DAT_Z2, "Type A Value")
        '
        'UNIT_LST_TUS2
        '
        Me.UNIT_LST_TUS2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_TUS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_TUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_TUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_TUS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_TUS2.Location = New System.Drawing.Point(452, 20)
        Me.UNIT_LST_TUS2.Name = "UNIT_LST_TUS2"
        Me.UNIT_LST_TUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS2.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_TUS2.TabIndex = 8
        Me.TT.SetToolTip(Me.UNIT_LST_TUS2, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_VOLUS2
        '
        Me.UNIT_LST_VOLUS2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VOLUS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VOLUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VOLUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VOLUS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VOLUS2.Location = New System.Drawing.Point(172, 44)
        Me.UNIT_LST_VOLUS2.Name = "UNIT_LST_VOLUS2"
        Me.UNIT_LST_VOLUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VOLUS2.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_VOLUS2.TabIndex = 5
        Me.TT.SetToolTip(Me.UNIT_LST_VOLUS2, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_PUS2
        '
        Me.UNIT_LST_PUS2.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS2.Location = New System.Drawing.Point(172, 20)
        Me.UNIT_LST_PUS2.Name = "UNIT_LST_PUS2"
        Me.UNIT_LST_PUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS2.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_PUS2.Sorted = True
        Me.UNIT_LST_PUS2.TabIndex = 2
        Me.TT.SetToolTip(Me.UNIT_LST_PUS2, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_T2
        '
        Me.DAT_T2.AcceptsReturn = True
        Me.DAT_T2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_T2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T2.Location = New System.Drawing.Point(368, 20)
        Me.DAT_T2.MaxLength = 0
        Me.DAT_T2.Multiline = True
        Me.DAT_T2.Name = "DAT_T2"
        Me.DAT_T2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T2.Size = New System.Drawing.Size(81, 22)
        Me.DAT_T2.TabIndex = 7
        Me.TT.SetToolTip(Me.DAT_T2, "Type A Value")
        '
        'DAT_V2
        '
        Me.DAT_V2.AcceptsReturn = True
        Me.DAT_V2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_V2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_V2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_V2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_V2.Location = New System.Drawing.Point(88, 44)
        Me.DAT_V2.MaxLength = 0
        Me.DAT_V2.Multiline = True
        Me.DAT_V2.Name = "DAT_V2"
        Me.DAT_V2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_V2.Size = New System.Drawing.Size(81, 22)
        Me.DAT_V2.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_V2, "Type A Value")
        '
        'DAT_P2
        '
        Me.DAT_P2.AcceptsReturn = True
        Me.DAT_P2.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_P2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_P2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_P2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_P2.Location = New System.Drawing.Point(88, 20)
        Me.DAT_P2.MaxLength = 0
        Me.DAT_P2.Multiline = True
        Me.DAT_P2.Name = "DAT_P2"
        Me.DAT_P2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_P2.Size = New System.Drawing.Size(81, 22)
        Me.DAT_P2.TabIndex = 1
        Me.DAT_P2.Text = " "
        Me.TT.SetToolTip(Me.DAT_P2, "Type A Value")
        '
        'CALC_LBL_V2
        '
        Me.CALC_LBL_V2.AutoSize = True
        Me.CALC_LBL_V2.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_V2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_V2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_V2.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_V2.Location = New System.Drawing.Point(16, 48)
        Me.CALC_LBL_V2.Name = "CALC_LBL_V2"
        Me.CALC_LBL_V2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_V2.Size = New System.Drawing.Size(54, 14)
        Me.CALC_LBL_V2.TabIndex = 3
        Me.CALC_LBL_V2.Tag = "5"
        Me.CALC_LBL_V2.Text = "Volume 2:"
        Me.TT.SetToolTip(Me.CALC_LBL_V2, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_T2
        '
        Me.CALC_LBL_T2.AutoSize = True
        Me.CALC_LBL_T2.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_T2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_T2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_T2.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_T2.Location = New System.Drawing.Point(276, 24)
        Me.CALC_LBL_T2.Name = "CALC_LBL_T2"
        Me.CALC_LBL_T2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_T2.Size = New System.Drawing.Size(79, 14)
        Me.CALC_LBL_T2.TabIndex = 6
        Me.CALC_LBL_T2.Tag = "6"
        Me.CALC_LBL_T2.Text = "Temperature 2:"
        Me.TT.SetToolTip(Me.CALC_LBL_T2, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_P2
        '
        Me.CALC_LBL_P2.AutoSize = True
        Me.CALC_LBL_P2.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_P2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_P2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_P2.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_P2.Location = New System.Drawing.Point(16, 24)
        Me.CALC_LBL_P2.Name = "CALC_LBL_P2"
        Me.CALC_LBL_P2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_P2.Size = New System.Drawing.Size(63, 14)
        Me.CALC_LBL_P2.TabIndex = 0
        Me.CALC_LBL_P2.Tag = "4"
        Me.CALC_LBL_P2.Text = "Pressure 2:"
        Me.TT.SetToolTip(Me.CALC_LBL_P2, "Click To Indicate As Calculated Item")
        '
        'CMD_OPEN
        '
        Me.CMD_OPEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_OPEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_OPEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_OPEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_OPEN.Location = New System.Drawing.Point(119, 264)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(107, 25)
        Me.CMD_OPEN.TabIndex = 21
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(452, 264)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(80, 25)
        Me.CMD_CLOSE.TabIndex = 24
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(230, 264)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(107, 25)
        Me.CMD_SAVE.TabIndex = 22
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(341, 264)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(107, 25)
        Me.CMD_PRINT.TabIndex = 23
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
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 236)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(107, 25)
        Me.CMD_CALC.TabIndex = 15
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        '
        'UNIT_LST_VOLUS1
        '
        Me.UNIT_LST_VOLUS1.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_VOLUS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_VOLUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_VOLUS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_VOLUS1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_VOLUS1.Location = New System.Drawing.Point(172, 44)
        Me.UNIT_LST_VOLUS1.Name = "UNIT_LST_VOLUS1"
        Me.UNIT_LST_VOLUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_VOLUS1.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_VOLUS1.TabIndex = 5
        Me.TT.SetToolTip(Me.UNIT_LST_VOLUS1, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_ZUS
        '
        Me.UNIT_LST_ZUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_ZUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_ZUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_ZUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_ZUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_ZUS.Location = New System.Drawing.Point(452, 44)
        Me.UNIT_LST_ZUS.Name = "UNIT_LST_ZUS"
        Me.UNIT_LST_ZUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_ZUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_ZUS.TabIndex = 11
        Me.TT.SetToolTip(Me.UNIT_LST_ZUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_Z1
        '
        Me.DAT_Z1.AcceptsReturn = True
        Me.DAT_Z1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_Z1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_Z1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_Z1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_Z1.Location = New System.Drawing.Point(368, 44)
        Me.DAT_Z1.MaxLength = 0
        Me.DAT_Z1.Multiline = True
        Me.DAT_Z1.Name = "DAT_Z1"
        Me.DAT_Z1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_Z1.Size = New System.Drawing.Size(81, 22)
        Me.DAT_Z1.TabIndex = 10
        Me.DAT_Z1.Text = " "
        Me.TT.SetToolTip(Me.DAT_Z1, "Type A Value")
        '
        'DAT_T1
        '
        Me.DAT_T1.AcceptsReturn = True
        Me.DAT_T1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_T1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_T1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_T1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_T1.Location = New System.Drawing.Point(368, 20)
        Me.DAT_T1.MaxLength = 0
        Me.DAT_T1.Multiline = True
        Me.DAT_T1.Name = "DAT_T1"
        Me.DAT_T1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_T1.Size = New System.Drawing.Size(81, 22)
        Me.DAT_T1.TabIndex = 7
        Me.DAT_T1.Text = " "
        Me.TT.SetToolTip(Me.DAT_T1, "Type A Value")
        '
        'DAT_V1
        '
        Me.DAT_V1.AcceptsReturn = True
        Me.DAT_V1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_V1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_V1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_V1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_V1.Location = New System.Drawing.Point(88, 44)
        Me.DAT_V1.MaxLength = 0
        Me.DAT_V1.Multiline = True
        Me.DAT_V1.Name = "DAT_V1"
        Me.DAT_V1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_V1.Size = New System.Drawing.Size(81, 22)
        Me.DAT_V1.TabIndex = 4
        Me.TT.SetToolTip(Me.DAT_V1, "Type A Value")
        '
        'DAT_P1
        '
        Me.DAT_P1.AcceptsReturn = True
        Me.DAT_P1.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_P1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_P1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_P1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_P1.Location = New System.Drawing.Point(88, 20)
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
        Me.UNIT_LST_PUS1.Location = New System.Drawing.Point(172, 20)
        Me.UNIT_LST_PUS1.Name = "UNIT_LST_PUS1"
        Me.UNIT_LST_PUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS1.Size = New System.Drawing.Size(89, 22)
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
        Me.UNIT_LST_TUS1.Location = New System.Drawing.Point(452, 20)
        Me.UNIT_LST_TUS1.Name = "UNIT_LST_TUS1"
        Me.UNIT_LST_TUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_TUS1.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_TUS1.TabIndex = 8
        Me.TT.SetToolTip(Me.UNIT_LST_TUS1, "Dimensional Units - Select A Unit From The List")
        '
        'CALC_LBL_P1
        '
        Me.CALC_LBL_P1.AutoSize = True
        Me.CALC_LBL_P1.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_P1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_P1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_P1.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_P1.Location = New System.Drawing.Point(16, 24)
        Me.CALC_LBL_P1.Name = "CALC_LBL_P1"
        Me.CALC_LBL_P1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_P1.Size = New System.Drawing.Size(63, 14)
        Me.CALC_LBL_P1.TabIndex = 0
        Me.CALC_LBL_P1.Tag = "0"
        Me.CALC_LBL_P1.Text = "Pressure 1:"
        Me.TT.SetToolTip(Me.CALC_LBL_P1, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_T1
        '
        Me.CALC_LBL_T1.AutoSize = True
        Me.CALC_LBL_T1.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_T1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_T1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_T1.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_T1.Location = New System.Drawing.Point(276, 24)
        Me.CALC_LBL_T1.Name = "CALC_LBL_T1"
        Me.CALC_LBL_T1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_T1.Size = New System.Drawing.Size(79, 14)
        Me.CALC_LBL_T1.TabIndex = 6
        Me.CALC_LBL_T1.Tag = "2"
        Me.CALC_LBL_T1.Text = "Temperature 1:"
        Me.TT.SetToolTip(Me.CALC_LBL_T1, "Click To Indicate As Calculated Item")
        '
        'CALC_LBL_V1
        '
        Me.CALC_LBL_V1.AutoSize = True
        Me.CALC_LBL_V1.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_V1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_V1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_V1.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_V1.Location = New System.Drawing.Point(16, 48)
        Me.CALC_LBL_V1.Name = "CALC_LBL_V1"
        Me.CALC_LBL_V1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_V1.Size = New System.Drawing.Size(54, 14)
        Me.CALC_LBL_V1.TabIndex = 3
        Me.CALC_LBL_V1.Tag = "1"
        Me.CALC_LBL_V1.Text = "Volume 1:"
        Me.TT.SetToolTip(Me.CALC_LBL_V1, "Click To Indicate As Calculated Item")
        '
        'DAT_CALC
        '
        Me.DAT_CALC.AcceptsReturn = True
        Me.DAT_CALC.BackColor = System.Drawing.Color.Yellow
        Me.DAT_CALC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_CALC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_CALC.Location = New System.Drawing.Point(172, 20)
        Me.DAT_CALC.MaxLength = 0
        Me.DAT_CALC.Multiline = True
        Me.DAT_CALC.Name = "DAT_CALC"
        Me.DAT_CALC.ReadOnly = True
        Me.DAT_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_CALC.Size = New System.Drawing.Size(277, 22)
        Me.DAT_CALC.TabIndex = 0
        Me.DAT_CALC.TabStop = False
        Me.TT.SetToolTip(Me.DAT_CALC, "Calculated Value")
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(536, 264)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 25
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'FRM_2
        '
        Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_2.Controls.Add(Me.DAT_Z2)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_TUS2)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_VOLUS2)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_PUS2)
        Me.FRM_2.Controls.Add(Me.DAT_T2)
        Me.FRM_2.Controls.Add(Me.DAT_V2)
        Me.FRM_2.Controls.Add(Me.DAT_P2)
        Me.FRM_2.Controls.Add(Me.UNITS_Z)
        Me.FRM_2.Controls.Add(Me.LBL_Z2)
        Me.FRM_2.Controls.Add(Me.CALC_LBL_V2)
        Me.FRM_2.Controls.Add(Me.CALC_LBL_T2)
        Me.FRM_2.Controls.Add(Me.CALC_LBL_P2)
        Me.FRM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_2.Location = New System.Drawing.Point(8, 88)
        Me.FRM_2.Name = "FRM_2"
        Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_2.Size = New System.Drawing.Size(553, 81)
        Me.FRM_2.TabIndex = 1
        Me.FRM_2.TabStop = False
        Me.FRM_2.Tag = "0"
        Me.FRM_2.Text = "Second Conditions..."
        '
        'UNITS_Z
        '
        Me.UNITS_Z.AutoSize = True
        Me.UNITS_Z.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_Z.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_Z.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_Z.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_Z.Location = New System.Drawing.Point(456, 48)
        Me.UNITS_Z.Name = "UNITS_Z"
        Me.UNITS_Z.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_Z.Size = New System.Drawing.Size(31, 14)
        Me.UNITS_Z.TabIndex = 11
        Me.UNITS_Z.Text = "Units"
        '
        'LBL_Z2
        '
        Me.LBL_Z2.AutoSize = True
        Me.LBL_Z2.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z2.Location = New System.Drawing.Point(276, 48)
        Me.LBL_Z2.Name = "LBL_Z2"
        Me.LBL_Z2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z2.Size = New System.Drawing.Size(62, 14)
        Me.LBL_Z2.TabIndex = 9
        Me.LBL_Z2.Text = "Elevation 2:"
        '
        'FRM_1
        '
        Me.FRM_1.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_1.Controls.Add(Me.UNIT_LST_VOLUS1)
        Me.FRM_1.Controls.Add(Me.UNIT_LST_ZUS)
        Me.FRM_1.Controls.Add(Me.DAT_Z1)
        Me.FRM_1.Controls.Add(Me.DAT_T1)
        Me.FRM_1.Controls.Add(Me.DAT_V1)
        Me.FRM_1.Controls.Add(Me.DAT_P1)
        Me.FRM_1.Controls.Add(Me.UNIT_LST_PUS1)
        Me.FRM_1.Controls.Add(Me.UNIT_LST_TUS1)
        Me.FRM_1.Controls.Add(Me.LBL_Z1)
        Me.FRM_1.Controls.Add(Me.CALC_LBL_P1)
        Me.FRM_1.Controls.Add(Me.CALC_LBL_T1)
        Me.FRM_1.Controls.Add(Me.CALC_LBL_V1)
        Me.FRM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_1.Location = New System.Drawing.Point(8, 4)
        Me.FRM_1.Name = "FRM_1"
        Me.FRM_1.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_1.Size = New System.Drawing.Size(553, 81)
        Me.FRM_1.TabIndex = 0
        Me.FRM_1.TabStop = False
        Me.FRM_1.Tag = "2"
        Me.FRM_1.Text = "First Conditions..."
        '
        'LBL_Z1
        '
        Me.LBL_Z1.AutoSize = True
        Me.LBL_Z1.BackColor = System.Drawing.Color.Transparent
        Me.LBL_Z1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_Z1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_Z1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_Z1.Location = New System.Drawing.Point(276, 48)
        Me.LBL_Z1.Name = "LBL_Z1"
        Me.LBL_Z1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_Z1.Size = New System.Drawing.Size(62, 14)
        Me.LBL_Z1.TabIndex = 9
        Me.LBL_Z1.Text = "Elevation 1:"
        '
        'FRM_3
        '
        Me.FRM_3.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_3.Controls.Add(Me.DAT_CALC)
        Me.FRM_3.Controls.Add(Me.LBL_CALC)
        Me.FRM_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_3.Location = New System.Drawing.Point(8, 172)
        Me.FRM_3.Name = "FRM_3"
        Me.FRM_3.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_3.Size = New System.Drawing.Size(553, 57)
        Me.FRM_3.TabIndex = 2
        Me.FRM_3.TabStop = False
        Me.FRM_3.Tag = "4"
        Me.FRM_3.Text = "Calculated Values..."
        '
        'LBL_CALC
        '
        Me.LBL_CALC.AutoSize = True
        Me.LBL_CALC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CALC.Location = New System.Drawing.Point(16, 24)
        Me.LBL_CALC.Name = "LBL_CALC"
        Me.LBL_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CALC.Size = New System.Drawing.Size(139, 14)
        Me.LBL_CALC.TabIndex = 0
        Me.LBL_CALC.Text = "Volume At Base Conditions:"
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
        'CalcPVT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(569, 307)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_BASE)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_NOTE)
        Me.Controls.Add(Me.FRM_2)
        Me.Controls.Add(Me.CMD_OPEN)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Controls.Add(Me.CMD_SAVE)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Controls.Add(Me.FRM_1)
        Me.Controls.Add(Me.FRM_3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(6, 99)
        Me.MaximizeBox = False
        Me.Name = "CalcPVT"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Pressure, Volume, Temperature..."
        Me.FRM_2.ResumeLayout(False)
        Me.FRM_2.PerformLayout()
        Me.FRM_1.ResumeLayout(False)
        Me.FRM_1.PerformLayout()
        Me.FRM_3.ResumeLayout(False)
        Me.FRM_3.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
    Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem
End Class
