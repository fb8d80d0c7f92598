<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcRStrength
#Region "Windows Form Designer generated code "
  <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
    MyBase.New()
    'This call is required by the Windows Form Designer.
    InitializeComponent()
    MdiParent = My.Forms.LantaNia
    'This form is an MDI child.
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
  Public WithEvents DAT_RSTRENGTH As System.Windows.Forms.TextBox
  Public WithEvents UNITS_SMP As System.Windows.Forms.Label
  Public WithEvents LBL_RSTRENGTH As System.Windows.Forms.Label
  Public WithEvents FRM_CALC As System.Windows.Forms.GroupBox
  Public WithEvents CMD_HELP As System.Windows.Forms.Button
  Public WithEvents CMD_CLEAR As System.Windows.Forms.Button
  Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
  Public WithEvents DAT_MAOP As System.Windows.Forms.TextBox
  Public WithEvents UNIT_LST_LUS As System.Windows.Forms.ComboBox
  Public WithEvents DAT_LENGTH As System.Windows.Forms.TextBox
  Public WithEvents CMD_SEL_PIPE As System.Windows.Forms.Button
  Public WithEvents CMD_INFO As System.Windows.Forms.Button
  Public WithEvents DAT_DEPTH As System.Windows.Forms.TextBox
  Public WithEvents DAT_THICK As System.Windows.Forms.TextBox
  Public WithEvents DAT_LST_OD As System.Windows.Forms.ComboBox
  Public WithEvents UNIT_LST_PUS As System.Windows.Forms.ComboBox
  Public WithEvents DAT_P As System.Windows.Forms.TextBox
  Public WithEvents UNIT_LST_DUS1 As System.Windows.Forms.ComboBox
  Public WithEvents UNITS_MAOP As System.Windows.Forms.Label
  Public WithEvents LBL_MAOP1 As System.Windows.Forms.Label
  Public WithEvents LBL_LENGTH As System.Windows.Forms.Label
  Public WithEvents UNITS_THICK As System.Windows.Forms.Label
  Public WithEvents LBL_P As System.Windows.Forms.Label
  Public WithEvents LBL_OD As System.Windows.Forms.Label
  Public WithEvents LBL_DEPTH As System.Windows.Forms.Label
  Public WithEvents LBL_THICK As System.Windows.Forms.Label
  Public WithEvents FRM_PIPE As System.Windows.Forms.GroupBox
  Public WithEvents CMD_NOTE As System.Windows.Forms.Button
  Public WithEvents CMD_OPEN As System.Windows.Forms.Button
  Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
  Public WithEvents CMD_SAVE As System.Windows.Forms.Button
  Public WithEvents CMD_PRINT As System.Windows.Forms.Button
  Public WithEvents CMD_CALC As System.Windows.Forms.Button
  Public WithEvents UNIT_LST_DUS2 As System.Windows.Forms.ComboBox
  Public WithEvents CMD_MAOP As System.Windows.Forms.Button
  Public WithEvents CMD_DESIGNP As System.Windows.Forms.Button
  Public WithEvents DAT_LMAX As System.Windows.Forms.TextBox
  Public WithEvents UNITS_L As System.Windows.Forms.Label
  Public WithEvents LBL_LMAX As System.Windows.Forms.Label
  Public WithEvents FRM_ORIENT As System.Windows.Forms.GroupBox
  Public WithEvents LST_METHOD As System.Windows.Forms.ComboBox
  Public WithEvents DAT_JOINT As System.Windows.Forms.TextBox
  Public WithEvents LST_JOINT As System.Windows.Forms.ComboBox
  Public WithEvents LBL_JOINT As System.Windows.Forms.Label
  Public WithEvents DAT_PDOC As System.Windows.Forms.TextBox
  Public WithEvents LBL_PDOC As System.Windows.Forms.Label
  Public WithEvents CMD_SMYS As System.Windows.Forms.Button
  Public WithEvents DAT_SMYS As System.Windows.Forms.TextBox
  Public WithEvents UNITS_SMYS As System.Windows.Forms.Label
  Public WithEvents LBL_SMYS As System.Windows.Forms.Label
  Public WithEvents LST_SF As System.Windows.Forms.ComboBox
  Public WithEvents DAT_LEVEL0 As System.Windows.Forms.TextBox
  Public WithEvents DAT_LEVEL1 As System.Windows.Forms.TextBox
  Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
  Friend WithEvents CON_MEN As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents MENU_OPEN_DUP As System.Windows.Forms.ToolStripMenuItem

  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcRStrength))
    Me.TT = New System.Windows.Forms.ToolTip(Me.components)
    Me.DAT_RSTRENGTH = New System.Windows.Forms.TextBox()
    Me.CMD_HELP = New System.Windows.Forms.Button()
    Me.CMD_CLEAR = New System.Windows.Forms.Button()
    Me.CMD_CANCEL = New System.Windows.Forms.Button()
    Me.DAT_MAOP = New System.Windows.Forms.TextBox()
    Me.UNIT_LST_LUS = New System.Windows.Forms.ComboBox()
    Me.DAT_LENGTH = New System.Windows.Forms.TextBox()
    Me.CMD_SEL_PIPE = New System.Windows.Forms.Button()
    Me.CMD_INFO = New System.Windows.Forms.Button()
    Me.DAT_DEPTH = New System.Windows.Forms.TextBox()
    Me.DAT_THICK = New System.Windows.Forms.TextBox()
    Me.DAT_LST_OD = New System.Windows.Forms.ComboBox()
    Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
    Me.DAT_P = New System.Windows.Forms.TextBox()
    Me.UNIT_LST_DUS1 = New System.Windows.Forms.ComboBox()
    Me.CMD_NOTE = New System.Windows.Forms.Button()
    Me.CMD_OPEN = New System.Windows.Forms.Button()
    Me.CMD_CLOSE = New System.Windows.Forms.Button()
    Me.CMD_SAVE = New System.Windows.Forms.Button()
    Me.CMD_PRINT = New System.Windows.Forms.Button()
    Me.CMD_CALC = New System.Windows.Forms.Button()
    Me.UNIT_LST_DUS2 = New System.Windows.Forms.ComboBox()
    Me.CMD_MAOP = New System.Windows.Forms.Button()
    Me.CMD_DESIGNP = New System.Windows.Forms.Button()
    Me.LST_METHOD = New System.Windows.Forms.ComboBox()
    Me.DAT_LMAX = New System.Windows.Forms.TextBox()
    Me.DAT_JOINT = New System.Windows.Forms.TextBox()
    Me.LST_JOINT = New System.Windows.Forms.ComboBox()
    Me.DAT_PDOC = New System.Windows.Forms.TextBox()
    Me.CMD_SMYS = New System.Windows.Forms.Button()
    Me.DAT_SMYS = New System.Windows.Forms.TextBox()
    Me.LST_SF = New System.Windows.Forms.ComboBox()
    Me.DAT_LEVEL1 = New System.Windows.Forms.TextBox()
    Me.DAT_LEVEL0 = New System.Windows.Forms.TextBox()
    Me.CMD_CON_MEN = New System.Windows.Forms.Button()
    Me.LBL_MAOP1 = New System.Windows.Forms.Label()
    Me.LBL_P = New System.Windows.Forms.Label()
    Me.LBL_OD = New System.Windows.Forms.Label()
    Me.LBL_DEPTH = New System.Windows.Forms.Label()
    Me.LBL_THICK = New System.Windows.Forms.Label()
    Me.FRM_CALC = New System.Windows.Forms.GroupBox()
    Me.LBL_PDOC = New System.Windows.Forms.Label()
    Me.UNITS_L = New System.Windows.Forms.Label()
    Me.LBL_LMAX = New System.Windows.Forms.Label()
    Me.UNITS_SMP = New System.Windows.Forms.Label()
    Me.LBL_RSTRENGTH = New System.Windows.Forms.Label()
    Me.FRM_PIPE = New System.Windows.Forms.GroupBox()
    Me.UNITS_SMYS = New System.Windows.Forms.Label()
    Me.LBL_SMYS = New System.Windows.Forms.Label()
    Me.LBL_JOINT = New System.Windows.Forms.Label()
    Me.UNITS_MAOP = New System.Windows.Forms.Label()
    Me.LBL_LENGTH = New System.Windows.Forms.Label()
    Me.UNITS_THICK = New System.Windows.Forms.Label()
    Me.FRM_ORIENT = New System.Windows.Forms.GroupBox()
    Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
    Me.FRM_CALC.SuspendLayout()
    Me.FRM_PIPE.SuspendLayout()
    Me.FRM_ORIENT.SuspendLayout()
    Me.CON_MEN.SuspendLayout()
    Me.SuspendLayout()
    '
    'DAT_RSTRENGTH
    '
    Me.DAT_RSTRENGTH.AcceptsReturn = True
    Me.DAT_RSTRENGTH.BackColor = System.Drawing.Color.Yellow
    Me.DAT_RSTRENGTH.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.DAT_RSTRENGTH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.DAT_RSTRENGTH.ForeColor = System.Drawing.SystemColors.WindowText
    Me.DAT_RSTRENGTH.Location = New System.Drawing.Point(212, 44)
    Me.DAT_RSTRENGTH.MaxLength = 0
    Me.DAT_RSTRENGTH.Multiline = True
    Me.DAT_RSTRENGTH.Name = "DAT_RSTRENGTH"
    Me.DAT_RSTRENGTH.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.DAT_RSTRENGTH.Size = New System.Drawing.Size(102, 22)
    Me.DAT_RSTRENGTH.TabIndex = 4
    Me.DAT_RSTRENGTH.TabStop = False
    Me.TT.SetToolTip(Me.DAT_RSTRENGTH, "Calculated Value")
    '
    'CMD_HELP
    '
    Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
    Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
    Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
    Me.CMD_HELP.Location = New System.Drawing.Point(386, 288)
    Me.CMD_HELP.Name = "CMD_HELP"
    Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.CMD_HELP.Size = New System.Drawing.Size(185, 25)
    Me.CMD_HELP.TabIndex = 10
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
    Me.CMD_CLEAR.Location = New System.Drawing.Point(197, 288)
    Me.CMD_CLEAR.Name = "CMD_CLEAR"
    Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.CMD_CLEAR.Size = New System.Drawing.Size(185, 25)
    Me.CMD_CLEAR.TabIndex = 9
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
    Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 316)
    Me.CMD_CANCEL.Name = "CMD_CANCEL"
    Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.CMD_CANCEL.Size = New System.Drawing.Size(147, 25)
    Me.CMD_CANCEL.TabIndex = 12
    Me.CMD_CANCEL.Text = "Ca&ncel"
    Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
    Me.CMD_CANCEL.UseVisualStyleBackColor = False
    '
    'DAT_MAOP
    '
    Me.DAT_MAOP.AcceptsReturn = True
    Me.DAT_MAOP.BackColor = System.Drawing.SystemColors.Window
    Me.DAT_MAOP.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.DAT_MAOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.DAT_MAOP.ForeColor = System.Drawing.SystemColors.WindowText
    Me.DAT_MAOP.Location = New System.Drawing.Point(560, 68)
    Me.DAT_MAOP.MaxLength = 0
    Me.DAT_MAOP.Multiline = True
    Me.DAT_MAOP.Name = "DAT_MAOP"
    Me.DAT_MAOP.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.DAT_MAOP.Size = New System.Drawing.Size(81, 22)
    Me.DAT_MAOP.TabIndex = 23
    Me.DAT_MAOP.Text = " "
    Me.TT.SetToolTip(Me.DAT_MAOP, "Type A Value Or Click '?' To Display A Selection Screen")
    '
    'UNIT_LST_LUS
    '
    Me.UNIT_LST_LUS.BackColor = System.Drawing.SystemColors.Window
    Me.UNIT_LST_LUS.Cursor = System.Windows.Forms.Cursors.Default
    Me.UNIT_LST_LUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.UNIT_LST_LUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.UNIT_LST_LUS.ForeColor = System.Drawing.SystemColors.WindowText
    Me.UNIT_LST_LUS.Location = New System.Drawing.Point(316, 68)
    Me.UNIT_LST_LUS.Name = "UNIT_LST_LUS"
    Me.UNIT_LST_LUS.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.UNIT_LST_LUS.Size = New System.Drawing.Size(93, 22)
    Me.UNIT_LST_LUS.TabIndex = 10
    Me.TT.SetToolTip(Me.UNIT_LST_LUS, "Dimensional Units - Select A Unit From The List")
    '
    'DAT_LENGTH
    '
    Me.DAT_LENGTH.AcceptsReturn = True
    Me.DAT_LENGTH.BackColor = System.Drawing.SystemColors.Window
    Me.DAT_LENGTH.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.DAT_LENGTH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.DAT_LENGTH.ForeColor = System.Drawing.SystemColors.WindowText
    Me.DAT_LENGTH.Location = New System.Drawing.Point(140, 68)
    Me.DAT_LENGTH.MaxLength = 0
    Me.DAT_LENGTH.Multiline = True
    Me.DAT_LENGTH.Name = "DAT_LENGTH"
    Me.DAT_LENGTH.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.DAT_LENGTH.Size = New System.Drawing.Size(174, 22)
    Me.DAT_LENGTH.TabIndex = 9
    Me.TT.SetToolTip(Me.DAT_LENGTH, "Type A Value")
    '
    'CMD_SEL_PIPE
    '
    Me.CMD_SEL_PIPE.BackColor = System.Drawing.SystemColors.Control
    Me.CMD_SEL_PIPE.Cursor = System.Windows.Forms.Cursors.Default
    Me.CMD_SEL_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CMD_SEL_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
    Me.CMD_SEL_PIPE.Location = New System.Drawing.Point(125, 20)
    Me.CMD_SEL_PIPE.Name = "CMD_SEL_PIPE"
    Me.CMD_SEL_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.CMD_SEL_PIPE.Size = New System.Drawing.Size(13, 20)
    Me.CMD_SEL_PIPE.TabIndex = 1
    Me.CMD_SEL_PIPE.Text = "?"
    Me.TT.SetToolTip(Me.CMD_SEL_PIPE, "Click To Display A Selection Screen")
    Me.CMD_SEL_PIPE.UseVisualStyleBackColor = False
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
    'DAT_DEPTH
    '
    Me.DAT_DEPTH.AcceptsReturn = True
    Me.DAT_DEPTH.BackColor = System.Drawing.SystemColors.Window
    Me.DAT_DEPTH.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.DAT_DEPTH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.DAT_DEPTH.ForeColor = System.Drawing.SystemColors.WindowText
    Me.DAT_DEPTH.Location = New System.Drawing.Point(560, 20)
    Me.DAT_DEPTH.MaxLength = 0
    Me.DAT_DEPTH.Multiline = True
    Me.DAT_DEPTH.Name = "DAT_DEPTH"
    Me.DAT_DEPTH.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.DAT_DEPTH.Size = New System.Drawing.Size(81, 22)
    Me.DAT_DEPTH.TabIndex = 15
    Me.DAT_DEPTH.Text = " "
    Me.TT.SetToolTip(Me.DAT_DEPTH, "Type A Value")
    '
    'DAT_THICK
    '
    Me.DAT_THICK.AcceptsReturn = True
    Me.DAT_THICK.BackColor = System.Drawing.SystemColors.Window
    Me.DAT_THICK.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.DAT_THICK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.DAT_THICK.ForeColor = System.Drawing.SystemColors.WindowText
    Me.DAT_THICK.Location = New System.Drawing.Point(140, 44)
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
    Me.TT.SetToolTip(Me.DAT_LST_OD, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection Screen")
    '
    'UNIT_LST_PUS
    '
    Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
    Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
    Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
    Me.UNIT_LST_PUS.Location = New System.Drawing.Point(644, 44)
    Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
    Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.UNIT_LST_PUS.Size = New System.Drawing.Size(93, 22)
    Me.UNIT_LST_PUS.Sorted = True
    Me.UNIT_LST_PUS.TabIndex = 20
    Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
    '
    'DAT_P
    '
    Me.DAT_P.AcceptsReturn = True
    Me.DAT_P.BackColor = System.Drawing.SystemColors.Window
    Me.DAT_P.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.DAT_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.DAT_P.ForeColor = System.Drawing.SystemColors.WindowText
    Me.DAT_P.Location = New System.Drawing.Point(560, 44)
    Me.DAT_P.MaxLength = 0
    Me.DAT_P.Multiline = True
    Me.DAT_P.Name = "DAT_P"
    Me.DAT_P.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.DAT_P.Size = New System.Drawing.Size(81, 22)
    Me.DAT_P.TabIndex = 19
    Me.DAT_P.Text = " "
    Me.TT.SetToolTip(Me.DAT_P, "Type A Value Or Click '?' To Display A Selection Screen")
    '
    'UNIT_LST_DUS1
    '
    Me.UNIT_LST_DUS1.BackColor = System.Drawing.SystemColors.Window
    Me.UNIT_LST_DUS1.Cursor = System.Windows.Forms.Cursors.Default
    Me.UNIT_LST_DUS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.UNIT_LST_DUS1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.UNIT_LST_DUS1.ForeColor = System.Drawing.SystemColors.WindowText
    Me.UNIT_LST_DUS1.Location = New System.Drawing.Point(316, 20)
    Me.UNIT_LST_DUS1.Name = "UNIT_LST_DUS1"
    Me.UNIT_LST_DUS1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.UNIT_LST_DUS1.Size = New System.Drawing.Size(93, 22)
    Me.UNIT_LST_DUS1.TabIndex = 3
    Me.TT.SetToolTip(Me.UNIT_LST_DUS1, "Dimensional Units - Select A Unit From The List")
    '
    'CMD_NOTE
    '
    Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
    Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
    Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
    Me.CMD_NOTE.Location = New System.Drawing.Point(575, 288)
    Me.CMD_NOTE.Name = "CMD_NOTE"
    Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.CMD_NOTE.Size = New System.Drawing.Size(186, 25)
    Me.CMD_NOTE.TabIndex = 11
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
    Me.CMD_OPEN.Location = New System.Drawing.Point(159, 316)
    Me.CMD_OPEN.Name = "CMD_OPEN"
    Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.CMD_OPEN.Size = New System.Drawing.Size(147, 25)
    Me.CMD_OPEN.TabIndex = 13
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
    Me.CMD_CLOSE.Location = New System.Drawing.Point(612, 316)
    Me.CMD_CLOSE.Name = "CMD_CLOSE"
    Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.CMD_CLOSE.Size = New System.Drawing.Size(120, 25)
    Me.CMD_CLOSE.TabIndex = 16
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
    Me.CMD_SAVE.Location = New System.Drawing.Point(310, 316)
    Me.CMD_SAVE.Name = "CMD_SAVE"
    Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.CMD_SAVE.Size = New System.Drawing.Size(147, 25)
    Me.CMD_SAVE.TabIndex = 14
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
    Me.CMD_PRINT.Location = New System.Drawing.Point(461, 316)
    Me.CMD_PRINT.Name = "CMD_PRINT"
    Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.CMD_PRINT.Size = New System.Drawing.Size(147, 25)
    Me.CMD_PRINT.TabIndex = 15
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
    Me.CMD_CALC.Location = New System.Drawing.Point(8, 288)
    Me.CMD_CALC.Name = "CMD_CALC"
    Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.CMD_CALC.Size = New System.Drawing.Size(185, 25)
    Me.CMD_CALC.TabIndex = 8
    Me.CMD_CALC.Text = "Ca&lculate"
    Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
    Me.CMD_CALC.UseVisualStyleBackColor = False
    '
    'UNIT_LST_DUS2
    '
    Me.UNIT_LST_DUS2.BackColor = System.Drawing.SystemColors.Window
    Me.UNIT_LST_DUS2.Cursor = System.Windows.Forms.Cursors.Default
    Me.UNIT_LST_DUS2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.UNIT_LST_DUS2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.UNIT_LST_DUS2.ForeColor = System.Drawing.SystemColors.WindowText
    Me.UNIT_LST_DUS2.Location = New System.Drawing.Point(644, 20)
    Me.UNIT_LST_DUS2.Name = "UNIT_LST_DUS2"
    Me.UNIT_LST_DUS2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.UNIT_LST_DUS2.Size = New System.Drawing.Size(93, 22)
    Me.UNIT_LST_DUS2.TabIndex = 16
    Me.TT.SetToolTip(Me.UNIT_LST_DUS2, "Dimensional Units - Select A Unit From The List")
    '
    'CMD_MAOP
    '
    Me.CMD_MAOP.BackColor = System.Drawing.SystemColors.Control
    Me.CMD_MAOP.Cursor = System.Windows.Forms.Cursors.Default
    Me.CMD_MAOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CMD_MAOP.ForeColor = System.Drawing.SystemColors.ControlText
    Me.CMD_MAOP.Location = New System.Drawing.Point(545, 68)
    Me.CMD_MAOP.Name = "CMD_MAOP"
    Me.CMD_MAOP.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.CMD_MAOP.Size = New System.Drawing.Size(13, 20)
    Me.CMD_MAOP.TabIndex = 22
    Me.CMD_MAOP.Text = "?"
    Me.TT.SetToolTip(Me.CMD_MAOP, "Click To Display A Calculation Screen")
    Me.CMD_MAOP.UseVisualStyleBackColor = False
    '
    'CMD_DESIGNP
    '
    Me.CMD_DESIGNP.BackColor = System.Drawing.SystemColors.Control
    Me.CMD_DESIGNP.Cursor = System.Windows.Forms.Cursors.Default
    Me.CMD_DESIGNP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CMD_DESIGNP.ForeColor = System.Drawing.SystemColors.ControlText
    Me.CMD_DESIGNP.Location = New System.Drawing.Point(545, 44)
    Me.CMD_DESIGNP.Name = "CMD_DESIGNP"
    Me.CMD_DESIGNP.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.CMD_DESIGNP.Size = New System.Drawing.Size(13, 20)
    Me.CMD_DESIGNP.TabIndex = 18
    Me.CMD_DESIGNP.Text = "?"
    Me.TT.SetToolTip(Me.CMD_DESIGNP, "Click To Display A Calculation Screen")
    Me.CMD_DESIGNP.UseVisualStyleBackColor = False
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
    Me.LST_METHOD.Size = New System.Drawing.Size(721, 22)
    Me.LST_METHOD.TabIndex = 0
    Me.TT.SetToolTip(Me.LST_METHOD, "Select An Item From The List")
    '
    'DAT_LMAX
    '
    Me.DAT_LMAX.AcceptsReturn = True
    Me.DAT_LMAX.BackColor = System.Drawing.Color.Yellow
    Me.DAT_LMAX.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.DAT_LMAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.DAT_LMAX.ForeColor = System.Drawing.SystemColors.WindowText
    Me.DAT_LMAX.Location = New System.Drawing.Point(212, 20)
    Me.DAT_LMAX.MaxLength = 0
    Me.DAT_LMAX.Multiline = True
    Me.DAT_LMAX.Name = "DAT_LMAX"
    Me.DAT_LMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.DAT_LMAX.Size = New System.Drawing.Size(102, 22)
    Me.DAT_LMAX.TabIndex = 1
    Me.DAT_LMAX.TabStop = False
    Me.TT.SetToolTip(Me.DAT_LMAX, "Calculated Value")
    '
    'DAT_JOINT
    '
    Me.DAT_JOINT.AcceptsReturn = True
    Me.DAT_JOINT.BackColor = System.Drawing.Color.Yellow
    Me.DAT_JOINT.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.DAT_JOINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.DAT_JOINT.ForeColor = System.Drawing.SystemColors.WindowText
    Me.DAT_JOINT.Location = New System.Drawing.Point(560, 92)
    Me.DAT_JOINT.MaxLength = 0
    Me.DAT_JOINT.Multiline = True
    Me.DAT_JOINT.Name = "DAT_JOINT"
    Me.DAT_JOINT.ReadOnly = True
    Me.DAT_JOINT.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.DAT_JOINT.Size = New System.Drawing.Size(81, 22)
    Me.DAT_JOINT.TabIndex = 24
    Me.DAT_JOINT.TabStop = False
    Me.DAT_JOINT.Text = " "
    Me.TT.SetToolTip(Me.DAT_JOINT, "Calculated Value")
    '
    'LST_JOINT
    '
    Me.LST_JOINT.BackColor = System.Drawing.SystemColors.Window
    Me.LST_JOINT.Cursor = System.Windows.Forms.Cursors.Default
    Me.LST_JOINT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.LST_JOINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LST_JOINT.ForeColor = System.Drawing.SystemColors.WindowText
    Me.LST_JOINT.Location = New System.Drawing.Point(140, 92)
    Me.LST_JOINT.Name = "LST_JOINT"
    Me.LST_JOINT.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LST_JOINT.Size = New System.Drawing.Size(404, 22)
    Me.LST_JOINT.TabIndex = 12
    Me.TT.SetToolTip(Me.LST_JOINT, "Select An Item From The List")
    '
    'DAT_PDOC
    '
    Me.DAT_PDOC.AcceptsReturn = True
    Me.DAT_PDOC.BackColor = System.Drawing.Color.Yellow
    Me.DAT_PDOC.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.DAT_PDOC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.DAT_PDOC.ForeColor = System.Drawing.SystemColors.WindowText
    Me.DAT_PDOC.Location = New System.Drawing.Point(560, 20)
    Me.DAT_PDOC.MaxLength = 0
    Me.DAT_PDOC.Multiline = True
    Me.DAT_PDOC.Name = "DAT_PDOC"
    Me.DAT_PDOC.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.DAT_PDOC.Size = New System.Drawing.Size(177, 22)
    Me.DAT_PDOC.TabIndex = 7
    Me.DAT_PDOC.TabStop = False
    Me.TT.SetToolTip(Me.DAT_PDOC, "Calculated Value")
    '
    'CMD_SMYS
    '
    Me.CMD_SMYS.BackColor = System.Drawing.SystemColors.Control
    Me.CMD_SMYS.Cursor = System.Windows.Forms.Cursors.Default
    Me.CMD_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CMD_SMYS.ForeColor = System.Drawing.SystemColors.ControlText
    Me.CMD_SMYS.Location = New System.Drawing.Point(545, 92)
    Me.CMD_SMYS.Name = "CMD_SMYS"
    Me.CMD_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.CMD_SMYS.Size = New System.Drawing.Size(13, 20)
    Me.CMD_SMYS.TabIndex = 26
    Me.CMD_SMYS.Text = "?"
    Me.TT.SetToolTip(Me.CMD_SMYS, "Click To Display A Calculation Screen")
    Me.CMD_SMYS.UseVisualStyleBackColor = False
    Me.CMD_SMYS.Visible = False
    '
    'DAT_SMYS
    '
    Me.DAT_SMYS.AcceptsReturn = True
    Me.DAT_SMYS.BackColor = System.Drawing.SystemColors.Window
    Me.DAT_SMYS.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.DAT_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.DAT_SMYS.ForeColor = System.Drawing.SystemColors.WindowText
    Me.DAT_SMYS.Location = New System.Drawing.Point(560, 92)
    Me.DAT_SMYS.MaxLength = 0
    Me.DAT_SMYS.Multiline = True
    Me.DAT_SMYS.Name = "DAT_SMYS"
    Me.DAT_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.DAT_SMYS.Size = New System.Drawing.Size(81, 22)
    Me.DAT_SMYS.TabIndex = 27
    Me.DAT_SMYS.Text = " "
    Me.TT.SetToolTip(Me.DAT_SMYS, "Type A Value Or Click '?' To Display A Selection Screen")
    Me.DAT_SMYS.Visible = False
    '
    'LST_SF
    '
    Me.LST_SF.BackColor = System.Drawing.SystemColors.Window
    Me.LST_SF.Cursor = System.Windows.Forms.Cursors.Default
    Me.LST_SF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LST_SF.ForeColor = System.Drawing.SystemColors.WindowText
    Me.LST_SF.Location = New System.Drawing.Point(140, 92)
    Me.LST_SF.Name = "LST_SF"
    Me.LST_SF.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LST_SF.Size = New System.Drawing.Size(174, 22)
    Me.LST_SF.TabIndex = 13
    Me.TT.SetToolTip(Me.LST_SF, "Type A Value Or Select An Value From The List")
    Me.LST_SF.Visible = False
    '
    'DAT_LEVEL1
    '
    Me.DAT_LEVEL1.AcceptsReturn = True
    Me.DAT_LEVEL1.BackColor = System.Drawing.Color.Yellow
    Me.DAT_LEVEL1.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.DAT_LEVEL1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.DAT_LEVEL1.ForeColor = System.Drawing.SystemColors.WindowText
    Me.DAT_LEVEL1.Location = New System.Drawing.Point(560, 44)
    Me.DAT_LEVEL1.MaxLength = 0
    Me.DAT_LEVEL1.Multiline = True
    Me.DAT_LEVEL1.Name = "DAT_LEVEL1"
    Me.DAT_LEVEL1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.DAT_LEVEL1.Size = New System.Drawing.Size(177, 22)
    Me.DAT_LEVEL1.TabIndex = 8
    Me.DAT_LEVEL1.TabStop = False
    Me.TT.SetToolTip(Me.DAT_LEVEL1, "Calculated Value")
    '
    'DAT_LEVEL0
    '
    Me.DAT_LEVEL0.AcceptsReturn = True
    Me.DAT_LEVEL0.BackColor = System.Drawing.Color.Yellow
    Me.DAT_LEVEL0.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.DAT_LEVEL0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.DAT_LEVEL0.ForeColor = System.Drawing.SystemColors.WindowText
    Me.DAT_LEVEL0.Location = New System.Drawing.Point(380, 44)
    Me.DAT_LEVEL0.MaxLength = 0
    Me.DAT_LEVEL0.Multiline = True
    Me.DAT_LEVEL0.Name = "DAT_LEVEL0"
    Me.DAT_LEVEL0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.DAT_LEVEL0.Size = New System.Drawing.Size(177, 22)
    Me.DAT_LEVEL0.TabIndex = 9
    Me.DAT_LEVEL0.TabStop = False
    Me.TT.SetToolTip(Me.DAT_LEVEL0, "Calculated Value")
    '
    'CMD_CON_MEN
    '
    Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
    Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
    Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
    Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
    Me.CMD_CON_MEN.Location = New System.Drawing.Point(736, 316)
    Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
    Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
    Me.CMD_CON_MEN.TabIndex = 17
    Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
    Me.CMD_CON_MEN.UseVisualStyleBackColor = False
    '
    'LBL_MAOP1
    '
    Me.LBL_MAOP1.AutoSize = True
    Me.LBL_MAOP1.BackColor = System.Drawing.Color.Transparent
    Me.LBL_MAOP1.Cursor = System.Windows.Forms.Cursors.Default
    Me.LBL_MAOP1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LBL_MAOP1.ForeColor = System.Drawing.Color.Black
    Me.LBL_MAOP1.Location = New System.Drawing.Point(436, 72)
    Me.LBL_MAOP1.Name = "LBL_MAOP1"
    Me.LBL_MAOP1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LBL_MAOP1.Size = New System.Drawing.Size(98, 14)
    Me.LBL_MAOP1.TabIndex = 21
    Me.LBL_MAOP1.Tag = "5"
    Me.LBL_MAOP1.Text = "Established MAOP:"
    '
    'LBL_P
    '
    Me.LBL_P.AutoSize = True
    Me.LBL_P.BackColor = System.Drawing.Color.Transparent
    Me.LBL_P.Cursor = System.Windows.Forms.Cursors.Default
    Me.LBL_P.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LBL_P.ForeColor = System.Drawing.Color.Black
    Me.LBL_P.Location = New System.Drawing.Point(436, 48)
    Me.LBL_P.Name = "LBL_P"
    Me.LBL_P.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LBL_P.Size = New System.Drawing.Size(90, 14)
    Me.LBL_P.TabIndex = 17
    Me.LBL_P.Tag = "5"
    Me.LBL_P.Text = "Design Pressure:"
    '
    'LBL_OD
    '
    Me.LBL_OD.AutoSize = True
    Me.LBL_OD.BackColor = System.Drawing.Color.Transparent
    Me.LBL_OD.Cursor = System.Windows.Forms.Cursors.Default
    Me.LBL_OD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LBL_OD.ForeColor = System.Drawing.Color.Black
    Me.LBL_OD.Location = New System.Drawing.Point(16, 24)
    Me.LBL_OD.Name = "LBL_OD"
    Me.LBL_OD.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LBL_OD.Size = New System.Drawing.Size(92, 14)
    Me.LBL_OD.TabIndex = 0
    Me.LBL_OD.Tag = "0"
    Me.LBL_OD.Text = "Outside Diameter:"
    '
    'LBL_DEPTH
    '
    Me.LBL_DEPTH.AutoSize = True
    Me.LBL_DEPTH.BackColor = System.Drawing.Color.Transparent
    Me.LBL_DEPTH.Cursor = System.Windows.Forms.Cursors.Default
    Me.LBL_DEPTH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LBL_DEPTH.ForeColor = System.Drawing.Color.Black
    Me.LBL_DEPTH.Location = New System.Drawing.Point(436, 24)
    Me.LBL_DEPTH.Name = "LBL_DEPTH"
    Me.LBL_DEPTH.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LBL_DEPTH.Size = New System.Drawing.Size(103, 14)
    Me.LBL_DEPTH.TabIndex = 14
    Me.LBL_DEPTH.Tag = "4"
    Me.LBL_DEPTH.Text = "Depth Of Corrosion:"
    '
    'LBL_THICK
    '
    Me.LBL_THICK.AutoSize = True
    Me.LBL_THICK.BackColor = System.Drawing.Color.Transparent
    Me.LBL_THICK.Cursor = System.Windows.Forms.Cursors.Default
    Me.LBL_THICK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LBL_THICK.ForeColor = System.Drawing.Color.Black
    Me.LBL_THICK.Location = New System.Drawing.Point(16, 48)
    Me.LBL_THICK.Name = "LBL_THICK"
    Me.LBL_THICK.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LBL_THICK.Size = New System.Drawing.Size(82, 14)
    Me.LBL_THICK.TabIndex = 5
    Me.LBL_THICK.Tag = "1"
    Me.LBL_THICK.Text = "Wall Thickness:"
    '
    'FRM_CALC
    '
    Me.FRM_CALC.BackColor = System.Drawing.SystemColors.Control
    Me.FRM_CALC.Controls.Add(Me.DAT_LEVEL0)
    Me.FRM_CALC.Controls.Add(Me.DAT_LEVEL1)
    Me.FRM_CALC.Controls.Add(Me.DAT_PDOC)
    Me.FRM_CALC.Controls.Add(Me.LBL_PDOC)
    Me.FRM_CALC.Controls.Add(Me.DAT_LMAX)
    Me.FRM_CALC.Controls.Add(Me.UNITS_L)
    Me.FRM_CALC.Controls.Add(Me.LBL_LMAX)
    Me.FRM_CALC.Controls.Add(Me.DAT_RSTRENGTH)
    Me.FRM_CALC.Controls.Add(Me.UNITS_SMP)
    Me.FRM_CALC.Controls.Add(Me.LBL_RSTRENGTH)
    Me.FRM_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FRM_CALC.ForeColor = System.Drawing.SystemColors.ControlText
    Me.FRM_CALC.Location = New System.Drawing.Point(8, 200)
    Me.FRM_CALC.Name = "FRM_CALC"
    Me.FRM_CALC.Padding = New System.Windows.Forms.Padding(0)
    Me.FRM_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.FRM_CALC.Size = New System.Drawing.Size(753, 81)
    Me.FRM_CALC.TabIndex = 2
    Me.FRM_CALC.TabStop = False
    Me.FRM_CALC.Tag = "0"
    Me.FRM_CALC.Text = "Calculated Values..."
    '
    'LBL_PDOC
    '
    Me.LBL_PDOC.AutoSize = True
    Me.LBL_PDOC.BackColor = System.Drawing.Color.Transparent
    Me.LBL_PDOC.Cursor = System.Windows.Forms.Cursors.Default
    Me.LBL_PDOC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LBL_PDOC.ForeColor = System.Drawing.SystemColors.WindowText
    Me.LBL_PDOC.Location = New System.Drawing.Point(380, 24)
    Me.LBL_PDOC.Name = "LBL_PDOC"
    Me.LBL_PDOC.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LBL_PDOC.Size = New System.Drawing.Size(143, 14)
    Me.LBL_PDOC.TabIndex = 6
    Me.LBL_PDOC.Text = "Percent Depth Of Corrosion:"
    '
    'UNITS_L
    '
    Me.UNITS_L.AutoSize = True
    Me.UNITS_L.BackColor = System.Drawing.SystemColors.Control
    Me.UNITS_L.Cursor = System.Windows.Forms.Cursors.Default
    Me.UNITS_L.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.UNITS_L.ForeColor = System.Drawing.SystemColors.ControlText
    Me.UNITS_L.Location = New System.Drawing.Point(320, 24)
    Me.UNITS_L.Name = "UNITS_L"
    Me.UNITS_L.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.UNITS_L.Size = New System.Drawing.Size(31, 14)
    Me.UNITS_L.TabIndex = 2
    Me.UNITS_L.Text = "Units"
    '
    'LBL_LMAX
    '
    Me.LBL_LMAX.AutoSize = True
    Me.LBL_LMAX.BackColor = System.Drawing.Color.Transparent
    Me.LBL_LMAX.Cursor = System.Windows.Forms.Cursors.Default
    Me.LBL_LMAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LBL_LMAX.ForeColor = System.Drawing.SystemColors.WindowText
    Me.LBL_LMAX.Location = New System.Drawing.Point(16, 24)
    Me.LBL_LMAX.Name = "LBL_LMAX"
    Me.LBL_LMAX.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LBL_LMAX.Size = New System.Drawing.Size(188, 14)
    Me.LBL_LMAX.TabIndex = 0
    Me.LBL_LMAX.Text = "Maximum Allowable Corroded Length:"
    '
    'UNITS_SMP
    '
    Me.UNITS_SMP.AutoSize = True
    Me.UNITS_SMP.BackColor = System.Drawing.SystemColors.Control
    Me.UNITS_SMP.Cursor = System.Windows.Forms.Cursors.Default
    Me.UNITS_SMP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.UNITS_SMP.ForeColor = System.Drawing.SystemColors.ControlText
    Me.UNITS_SMP.Location = New System.Drawing.Point(320, 48)
    Me.UNITS_SMP.Name = "UNITS_SMP"
    Me.UNITS_SMP.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.UNITS_SMP.Size = New System.Drawing.Size(31, 14)
    Me.UNITS_SMP.TabIndex = 5
    Me.UNITS_SMP.Text = "Units"
    '
    'LBL_RSTRENGTH
    '
    Me.LBL_RSTRENGTH.AutoSize = True
    Me.LBL_RSTRENGTH.BackColor = System.Drawing.Color.Transparent
    Me.LBL_RSTRENGTH.Cursor = System.Windows.Forms.Cursors.Default
    Me.LBL_RSTRENGTH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LBL_RSTRENGTH.ForeColor = System.Drawing.SystemColors.WindowText
    Me.LBL_RSTRENGTH.Location = New System.Drawing.Point(16, 48)
    Me.LBL_RSTRENGTH.Name = "LBL_RSTRENGTH"
    Me.LBL_RSTRENGTH.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LBL_RSTRENGTH.Size = New System.Drawing.Size(127, 14)
    Me.LBL_RSTRENGTH.TabIndex = 3
    Me.LBL_RSTRENGTH.Text = "Safe Maximum Pressure:"
    '
    'FRM_PIPE
    '
    Me.FRM_PIPE.BackColor = System.Drawing.SystemColors.Control
    Me.FRM_PIPE.Controls.Add(Me.LST_SF)
    Me.FRM_PIPE.Controls.Add(Me.CMD_SMYS)
    Me.FRM_PIPE.Controls.Add(Me.DAT_SMYS)
    Me.FRM_PIPE.Controls.Add(Me.UNITS_SMYS)
    Me.FRM_PIPE.Controls.Add(Me.LBL_SMYS)
    Me.FRM_PIPE.Controls.Add(Me.DAT_JOINT)
    Me.FRM_PIPE.Controls.Add(Me.LST_JOINT)
    Me.FRM_PIPE.Controls.Add(Me.LBL_JOINT)
    Me.FRM_PIPE.Controls.Add(Me.CMD_DESIGNP)
    Me.FRM_PIPE.Controls.Add(Me.CMD_MAOP)
    Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_DUS2)
    Me.FRM_PIPE.Controls.Add(Me.DAT_MAOP)
    Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_LUS)
    Me.FRM_PIPE.Controls.Add(Me.DAT_LENGTH)
    Me.FRM_PIPE.Controls.Add(Me.CMD_SEL_PIPE)
    Me.FRM_PIPE.Controls.Add(Me.CMD_INFO)
    Me.FRM_PIPE.Controls.Add(Me.DAT_DEPTH)
    Me.FRM_PIPE.Controls.Add(Me.DAT_THICK)
    Me.FRM_PIPE.Controls.Add(Me.DAT_LST_OD)
    Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_PUS)
    Me.FRM_PIPE.Controls.Add(Me.DAT_P)
    Me.FRM_PIPE.Controls.Add(Me.UNIT_LST_DUS1)
    Me.FRM_PIPE.Controls.Add(Me.UNITS_MAOP)
    Me.FRM_PIPE.Controls.Add(Me.LBL_MAOP1)
    Me.FRM_PIPE.Controls.Add(Me.LBL_LENGTH)
    Me.FRM_PIPE.Controls.Add(Me.UNITS_THICK)
    Me.FRM_PIPE.Controls.Add(Me.LBL_P)
    Me.FRM_PIPE.Controls.Add(Me.LBL_OD)
    Me.FRM_PIPE.Controls.Add(Me.LBL_DEPTH)
    Me.FRM_PIPE.Controls.Add(Me.LBL_THICK)
    Me.FRM_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FRM_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
    Me.FRM_PIPE.Location = New System.Drawing.Point(8, 64)
    Me.FRM_PIPE.Name = "FRM_PIPE"
    Me.FRM_PIPE.Padding = New System.Windows.Forms.Padding(0)
    Me.FRM_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.FRM_PIPE.Size = New System.Drawing.Size(753, 129)
    Me.FRM_PIPE.TabIndex = 1
    Me.FRM_PIPE.TabStop = False
    Me.FRM_PIPE.Tag = "2"
    Me.FRM_PIPE.Text = "Pipe Data..."
    '
    'UNITS_SMYS
    '
    Me.UNITS_SMYS.AutoSize = True
    Me.UNITS_SMYS.BackColor = System.Drawing.SystemColors.Control
    Me.UNITS_SMYS.Cursor = System.Windows.Forms.Cursors.Default
    Me.UNITS_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.UNITS_SMYS.ForeColor = System.Drawing.SystemColors.ControlText
    Me.UNITS_SMYS.Location = New System.Drawing.Point(648, 96)
    Me.UNITS_SMYS.Name = "UNITS_SMYS"
    Me.UNITS_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.UNITS_SMYS.Size = New System.Drawing.Size(31, 14)
    Me.UNITS_SMYS.TabIndex = 28
    Me.UNITS_SMYS.Text = "Units"
    Me.UNITS_SMYS.Visible = False
    '
    'LBL_SMYS
    '
    Me.LBL_SMYS.AutoSize = True
    Me.LBL_SMYS.BackColor = System.Drawing.Color.Transparent
    Me.LBL_SMYS.Cursor = System.Windows.Forms.Cursors.Default
    Me.LBL_SMYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LBL_SMYS.ForeColor = System.Drawing.Color.Black
    Me.LBL_SMYS.Location = New System.Drawing.Point(436, 96)
    Me.LBL_SMYS.Name = "LBL_SMYS"
    Me.LBL_SMYS.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LBL_SMYS.Size = New System.Drawing.Size(40, 14)
    Me.LBL_SMYS.TabIndex = 25
    Me.LBL_SMYS.Tag = "5"
    Me.LBL_SMYS.Text = "SMYS:"
    Me.LBL_SMYS.Visible = False
    '
    'LBL_JOINT
    '
    Me.LBL_JOINT.AutoSize = True
    Me.LBL_JOINT.BackColor = System.Drawing.Color.Transparent
    Me.LBL_JOINT.Cursor = System.Windows.Forms.Cursors.Default
    Me.LBL_JOINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LBL_JOINT.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LBL_JOINT.Location = New System.Drawing.Point(16, 96)
    Me.LBL_JOINT.Name = "LBL_JOINT"
    Me.LBL_JOINT.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LBL_JOINT.Size = New System.Drawing.Size(92, 14)
    Me.LBL_JOINT.TabIndex = 11
    Me.LBL_JOINT.Text = "Longitudinal Joint:"
    '
    'UNITS_MAOP
    '
    Me.UNITS_MAOP.AutoSize = True
    Me.UNITS_MAOP.BackColor = System.Drawing.SystemColors.Control
    Me.UNITS_MAOP.Cursor = System.Windows.Forms.Cursors.Default
    Me.UNITS_MAOP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.UNITS_MAOP.ForeColor = System.Drawing.SystemColors.ControlText
    Me.UNITS_MAOP.Location = New System.Drawing.Point(648, 72)
    Me.UNITS_MAOP.Name = "UNITS_MAOP"
    Me.UNITS_MAOP.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.UNITS_MAOP.Size = New System.Drawing.Size(31, 14)
    Me.UNITS_MAOP.TabIndex = 24
    Me.UNITS_MAOP.Text = "Units"
    '
    'LBL_LENGTH
    '
    Me.LBL_LENGTH.AutoSize = True
    Me.LBL_LENGTH.BackColor = System.Drawing.Color.Transparent
    Me.LBL_LENGTH.Cursor = System.Windows.Forms.Cursors.Default
    Me.LBL_LENGTH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LBL_LENGTH.ForeColor = System.Drawing.SystemColors.WindowText
    Me.LBL_LENGTH.Location = New System.Drawing.Point(16, 72)
    Me.LBL_LENGTH.Name = "LBL_LENGTH"
    Me.LBL_LENGTH.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LBL_LENGTH.Size = New System.Drawing.Size(89, 14)
    Me.LBL_LENGTH.TabIndex = 8
    Me.LBL_LENGTH.Text = "Effective Length:"
    '
    'UNITS_THICK
    '
    Me.UNITS_THICK.AutoSize = True
    Me.UNITS_THICK.BackColor = System.Drawing.SystemColors.Control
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
    'FRM_ORIENT
    '
    Me.FRM_ORIENT.BackColor = System.Drawing.SystemColors.Control
    Me.FRM_ORIENT.Controls.Add(Me.LST_METHOD)
    Me.FRM_ORIENT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FRM_ORIENT.ForeColor = System.Drawing.SystemColors.ControlText
    Me.FRM_ORIENT.Location = New System.Drawing.Point(8, 4)
    Me.FRM_ORIENT.Name = "FRM_ORIENT"
    Me.FRM_ORIENT.Padding = New System.Windows.Forms.Padding(0)
    Me.FRM_ORIENT.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.FRM_ORIENT.Size = New System.Drawing.Size(753, 57)
    Me.FRM_ORIENT.TabIndex = 0
    Me.FRM_ORIENT.TabStop = False
    Me.FRM_ORIENT.Tag = "1"
    Me.FRM_ORIENT.Text = "Calculation Method..."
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
    'CalcRStrength
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.ClientSize = New System.Drawing.Size(770, 360)
    Me.Controls.Add(Me.CMD_CON_MEN)
    Me.Controls.Add(Me.FRM_ORIENT)
    Me.Controls.Add(Me.FRM_CALC)
    Me.Controls.Add(Me.CMD_HELP)
    Me.Controls.Add(Me.CMD_CLEAR)
    Me.Controls.Add(Me.CMD_CANCEL)
    Me.Controls.Add(Me.FRM_PIPE)
    Me.Controls.Add(Me.CMD_NOTE)
    Me.Controls.Add(Me.CMD_OPEN)
    Me.Controls.Add(Me.CMD_CLOSE)
    Me.Controls.Add(Me.CMD_SAVE)
    Me.Controls.Add(Me.CMD_PRINT)
    Me.Controls.Add(Me.CMD_CALC)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ForeColor = System.Drawing.SystemColors.WindowText
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Location = New System.Drawing.Point(6, 99)
    Me.MaximizeBox = False
    Me.Name = "CalcRStrength"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ShowInTaskbar = False
    Me.Text = "Remaining Strength Of Corroded Pipe..."
    Me.FRM_CALC.ResumeLayout(False)
    Me.FRM_CALC.PerformLayout()
    Me.FRM_PIPE.ResumeLayout(False)
    Me.FRM_PIPE.PerformLayout()
    Me.FRM_ORIENT.ResumeLayout(False)
    Me.CON_MEN.ResumeLayout(False)
    Me.ResumeLayout(False)
  End Sub
#End Region
End Class
