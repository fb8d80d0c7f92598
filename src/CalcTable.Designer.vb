Partial Friend Class CalcTable
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcTable))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button
        Me.CMD_CANCEL = New System.Windows.Forms.Button
        Me.CMD_CLEAR = New System.Windows.Forms.Button
        Me.UNIT_LST_YUS = New System.Windows.Forms.ComboBox
        Me.UNIT_LST_XUS = New System.Windows.Forms.ComboBox
        Me.DAT_S_MAX = New System.Windows.Forms.TextBox
        Me.DAT_S_MIN = New System.Windows.Forms.TextBox
        Me.DAT_X_MAX = New System.Windows.Forms.TextBox
        Me.DAT_X_MIN = New System.Windows.Forms.TextBox
        Me.DAT_NAME = New System.Windows.Forms.TextBox
        Me.CMD_PRINT = New System.Windows.Forms.Button
        Me.CMD_CLOSE = New System.Windows.Forms.Button
        Me.DAT_GRD = New System.Windows.Forms.TextBox
        Me.CMD_CALC = New System.Windows.Forms.Button
        Me.DAT_X_INC = New System.Windows.Forms.TextBox
        Me.DAT_S_INC = New System.Windows.Forms.TextBox
        Me.UNIT_LST_SUS = New System.Windows.Forms.ComboBox
        Me.CMD_CON_MEN = New System.Windows.Forms.Button
        Me.FRM_DATA = New System.Windows.Forms.GroupBox
        Me.UNITS_S_INC = New System.Windows.Forms.Label
        Me.UNITS_X_INC = New System.Windows.Forms.Label
        Me.LBL_S_INC = New System.Windows.Forms.Label
        Me.LBL_X_MAX = New System.Windows.Forms.Label
        Me.UNITS_X_MAX = New System.Windows.Forms.Label
        Me.LBL_X_INC = New System.Windows.Forms.Label
        Me.UNITS_S_MAX = New System.Windows.Forms.Label
        Me.LBL_S_MIN = New System.Windows.Forms.Label
        Me.UNITS_S_MIN = New System.Windows.Forms.Label
        Me.LBL_S_MAX = New System.Windows.Forms.Label
        Me.LBL_X_MIN = New System.Windows.Forms.Label
        Me.LBL_NAME = New System.Windows.Forms.Label
        Me.LBL_YUS = New System.Windows.Forms.Label
        Me.GRD = New System.Windows.Forms.DataGridView
        Me.LBL_CAP = New System.Windows.Forms.Label
        Me.FRM_TABLE = New System.Windows.Forms.GroupBox
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_CALC_GRAPH = New System.Windows.Forms.ToolStripMenuItem
        Me.MENU_CLIPBOARD = New System.Windows.Forms.ToolStripMenuItem
        Me.FRM_DATA.SuspendLayout()
        CType(Me.GRD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FRM_TABLE.SuspendLayout()
        Me.CON_MEN.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(472, 355)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(229, 25)
        Me.CMD_HELP.TabIndex = 3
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 385)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(228, 25)
        Me.CMD_CANCEL.TabIndex = 4
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'CMD_CLEAR
        '
        Me.CMD_CLEAR.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLEAR.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLEAR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLEAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLEAR.Location = New System.Drawing.Point(240, 355)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(228, 25)
        Me.CMD_CLEAR.TabIndex = 2
        Me.CMD_CLEAR.Text = "Clea&r"
        Me.TT.SetToolTip(Me.CMD_CLEAR, "Click To Clear The Data Values")
        Me.CMD_CLEAR.UseVisualStyleBackColor = False
        '
        'UNIT_LST_YUS
        '
        Me.UNIT_LST_YUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_YUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_YUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_YUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_YUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_YUS.Location = New System.Drawing.Point(504, 20)
        Me.UNIT_LST_YUS.Name = "UNIT_LST_YUS"
        Me.UNIT_LST_YUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_YUS.Size = New System.Drawing.Size(173, 22)
        Me.UNIT_LST_YUS.Sorted = True
        Me.UNIT_LST_YUS.TabIndex = 3
        Me.TT.SetToolTip(Me.UNIT_LST_YUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_XUS
        '
        Me.UNIT_LST_XUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_XUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_XUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_XUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_XUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_XUS.Location = New System.Drawing.Point(240, 44)
        Me.UNIT_LST_XUS.Name = "UNIT_LST_XUS"
        Me.UNIT_LST_XUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_XUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_XUS.Sorted = True
        Me.UNIT_LST_XUS.TabIndex = 4
        Me.TT.SetToolTip(Me.UNIT_LST_XUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_S_MAX
        '
        Me.DAT_S_MAX.AcceptsReturn = True
        Me.DAT_S_MAX.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_S_MAX.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_S_MAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_S_MAX.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_S_MAX.Location = New System.Drawing.Point(504, 68)
        Me.DAT_S_MAX.MaxLength = 0
        Me.DAT_S_MAX.Multiline = True
        Me.DAT_S_MAX.Name = "DAT_S_MAX"
        Me.DAT_S_MAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_S_MAX.Size = New System.Drawing.Size(81, 22)
        Me.DAT_S_MAX.TabIndex = 15
        Me.TT.SetToolTip(Me.DAT_S_MAX, "Type A Value")
        '
        'DAT_S_MIN
        '
        Me.DAT_S_MIN.AcceptsReturn = True
        Me.DAT_S_MIN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_S_MIN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_S_MIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_S_MIN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_S_MIN.Location = New System.Drawing.Point(504, 44)
        Me.DAT_S_MIN.MaxLength = 0
        Me.DAT_S_MIN.Multiline = True
        Me.DAT_S_MIN.Name = "DAT_S_MIN"
        Me.DAT_S_MIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_S_MIN.Size = New System.Drawing.Size(81, 22)
        Me.DAT_S_MIN.TabIndex = 12
        Me.TT.SetToolTip(Me.DAT_S_MIN, "Type A Value")
        '
        'DAT_X_MAX
        '
        Me.DAT_X_MAX.AcceptsReturn = True
        Me.DAT_X_MAX.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_X_MAX.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_X_MAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_X_MAX.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_X_MAX.Location = New System.Drawing.Point(156, 68)
        Me.DAT_X_MAX.MaxLength = 0
        Me.DAT_X_MAX.Multiline = True
        Me.DAT_X_MAX.Name = "DAT_X_MAX"
        Me.DAT_X_MAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_X_MAX.Size = New System.Drawing.Size(81, 22)
        Me.DAT_X_MAX.TabIndex = 6
        Me.TT.SetToolTip(Me.DAT_X_MAX, "Type A Value")
        '
        'DAT_X_MIN
        '
        Me.DAT_X_MIN.AcceptsReturn = True
        Me.DAT_X_MIN.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_X_MIN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_X_MIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_X_MIN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_X_MIN.Location = New System.Drawing.Point(156, 44)
        Me.DAT_X_MIN.MaxLength = 0
        Me.DAT_X_MIN.Multiline = True
        Me.DAT_X_MIN.Name = "DAT_X_MIN"
        Me.DAT_X_MIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_X_MIN.Size = New System.Drawing.Size(81, 22)
        Me.DAT_X_MIN.TabIndex = 3
        Me.TT.SetToolTip(Me.DAT_X_MIN, "Type A Value")
        '
        'DAT_NAME
        '
        Me.DAT_NAME.AcceptsReturn = True
        Me.DAT_NAME.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_NAME.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_NAME.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_NAME.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_NAME.Location = New System.Drawing.Point(88, 20)
        Me.DAT_NAME.MaxLength = 0
        Me.DAT_NAME.Multiline = True
        Me.DAT_NAME.Name = "DAT_NAME"
        Me.DAT_NAME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_NAME.Size = New System.Drawing.Size(589, 22)
        Me.DAT_NAME.TabIndex = 1
        Me.TT.SetToolTip(Me.DAT_NAME, "Type A Table Name")
        '
        'CMD_PRINT
        '
        Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PRINT.Location = New System.Drawing.Point(240, 385)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(228, 25)
        Me.CMD_PRINT.TabIndex = 7
        Me.CMD_PRINT.Text = "&Print"
        Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print The Current Data & Results")
        Me.CMD_PRINT.UseVisualStyleBackColor = False
        '
        'CMD_CLOSE
        '
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(472, 385)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(200, 25)
        Me.CMD_CLOSE.TabIndex = 8
        Me.CMD_CLOSE.Text = "&Close"
        Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        '
        'DAT_GRD
        '
        Me.DAT_GRD.AcceptsReturn = True
        Me.DAT_GRD.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_GRD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_GRD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_GRD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_GRD.Location = New System.Drawing.Point(298, 110)
        Me.DAT_GRD.MaxLength = 0
        Me.DAT_GRD.Name = "DAT_GRD"
        Me.DAT_GRD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_GRD.Size = New System.Drawing.Size(85, 20)
        Me.DAT_GRD.TabIndex = 0
        Me.DAT_GRD.TabStop = False
        Me.DAT_GRD.Text = "Text1"
        Me.TT.SetToolTip(Me.DAT_GRD, "Type A Value")
        Me.DAT_GRD.Visible = False
        '
        'CMD_CALC
        '
        Me.CMD_CALC.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CALC.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CALC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CALC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 355)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(228, 25)
        Me.CMD_CALC.TabIndex = 1
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
        '
        'DAT_X_INC
        '
        Me.DAT_X_INC.AcceptsReturn = True
        Me.DAT_X_INC.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_X_INC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_X_INC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_X_INC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_X_INC.Location = New System.Drawing.Point(156, 92)
        Me.DAT_X_INC.MaxLength = 0
        Me.DAT_X_INC.Multiline = True
        Me.DAT_X_INC.Name = "DAT_X_INC"
        Me.DAT_X_INC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_X_INC.Size = New System.Drawing.Size(81, 22)
        Me.DAT_X_INC.TabIndex = 9
        Me.TT.SetToolTip(Me.DAT_X_INC, "Type A Value")
        '
        'DAT_S_INC
        '
        Me.DAT_S_INC.AcceptsReturn = True
        Me.DAT_S_INC.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_S_INC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_S_INC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_S_INC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_S_INC.Location = New System.Drawing.Point(504, 92)
        Me.DAT_S_INC.MaxLength = 0
        Me.DAT_S_INC.Multiline = True
        Me.DAT_S_INC.Name = "DAT_S_INC"
        Me.DAT_S_INC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_S_INC.Size = New System.Drawing.Size(81, 22)
        Me.DAT_S_INC.TabIndex = 18
        Me.TT.SetToolTip(Me.DAT_S_INC, "Type A Value")
        '
        'UNIT_LST_SUS
        '
        Me.UNIT_LST_SUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_SUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_SUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_SUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_SUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_SUS.Location = New System.Drawing.Point(588, 44)
        Me.UNIT_LST_SUS.Name = "UNIT_LST_SUS"
        Me.UNIT_LST_SUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_SUS.Size = New System.Drawing.Size(89, 22)
        Me.UNIT_LST_SUS.Sorted = True
        Me.UNIT_LST_SUS.TabIndex = 13
        Me.TT.SetToolTip(Me.UNIT_LST_SUS, "Dimensional Units - Select A Unit From The List")
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(676, 385)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 9
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
        '
        'FRM_DATA
        '
        Me.FRM_DATA.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_SUS)
        Me.FRM_DATA.Controls.Add(Me.UNITS_S_INC)
        Me.FRM_DATA.Controls.Add(Me.UNITS_X_INC)
        Me.FRM_DATA.Controls.Add(Me.DAT_S_INC)
        Me.FRM_DATA.Controls.Add(Me.LBL_S_INC)
        Me.FRM_DATA.Controls.Add(Me.LBL_X_MAX)
        Me.FRM_DATA.Controls.Add(Me.DAT_X_INC)
        Me.FRM_DATA.Controls.Add(Me.UNITS_X_MAX)
        Me.FRM_DATA.Controls.Add(Me.LBL_X_INC)
        Me.FRM_DATA.Controls.Add(Me.DAT_X_MAX)
        Me.FRM_DATA.Controls.Add(Me.UNIT_LST_XUS)
        Me.FRM_DATA.Controls.Add(Me.DAT_S_MAX)
        Me.FRM_DATA.Controls.Add(Me.DAT_S_MIN)
        Me.FRM_DATA.Controls.Add(Me.DAT_X_MIN)
        Me.FRM_DATA.Controls.Add(Me.DAT_NAME)
        Me.FRM_DATA.Controls.Add(Me.UNITS_S_MAX)
        Me.FRM_DATA.Controls.Add(Me.LBL_S_MIN)
        Me.FRM_DATA.Controls.Add(Me.UNITS_S_MIN)
        Me.FRM_DATA.Controls.Add(Me.LBL_S_MAX)
        Me.FRM_DATA.Controls.Add(Me.LBL_X_MIN)
        Me.FRM_DATA.Controls.Add(Me.LBL_NAME)
        Me.FRM_DATA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_DATA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_DATA.Location = New System.Drawing.Point(8, 4)
        Me.FRM_DATA.Name = "FRM_DATA"
        Me.FRM_DATA.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_DATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_DATA.Size = New System.Drawing.Size(693, 129)
        Me.FRM_DATA.TabIndex = 0
        Me.FRM_DATA.TabStop = False
        Me.FRM_DATA.Text = "Input Data..."
        '
        'UNITS_S_INC
        '
        Me.UNITS_S_INC.AutoSize = True
        Me.UNITS_S_INC.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_S_INC.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_S_INC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_S_INC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_S_INC.Location = New System.Drawing.Point(592, 96)
        Me.UNITS_S_INC.Name = "UNITS_S_INC"
        Me.UNITS_S_INC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_S_INC.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_S_INC.TabIndex = 19
        Me.UNITS_S_INC.Text = "UNITS"
        '
        'UNITS_X_INC
        '
        Me.UNITS_X_INC.AutoSize = True
        Me.UNITS_X_INC.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_X_INC.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_X_INC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_X_INC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_X_INC.Location = New System.Drawing.Point(244, 96)
        Me.UNITS_X_INC.Name = "UNITS_X_INC"
        Me.UNITS_X_INC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_X_INC.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_X_INC.TabIndex = 10
        Me.UNITS_X_INC.Text = "UNITS"
        '
        'LBL_S_INC
        '
        Me.LBL_S_INC.AutoSize = True
        Me.LBL_S_INC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_S_INC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_S_INC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_S_INC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_S_INC.Location = New System.Drawing.Point(356, 96)
        Me.LBL_S_INC.Name = "LBL_S_INC"
        Me.LBL_S_INC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_S_INC.Size = New System.Drawing.Size(57, 14)
        Me.LBL_S_INC.TabIndex = 17
        Me.LBL_S_INC.Text = "Increment:"
        '
        'LBL_X_MAX
        '
        Me.LBL_X_MAX.AutoSize = True
        Me.LBL_X_MAX.BackColor = System.Drawing.Color.Transparent
        Me.LBL_X_MAX.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_X_MAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_X_MAX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_X_MAX.Location = New System.Drawing.Point(16, 72)
        Me.LBL_X_MAX.Name = "LBL_X_MAX"
        Me.LBL_X_MAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_X_MAX.Size = New System.Drawing.Size(130, 14)
        Me.LBL_X_MAX.TabIndex = 5
        Me.LBL_X_MAX.Text = "Inlet Pressure - Maximum:"
        '
        'UNITS_X_MAX
        '
        Me.UNITS_X_MAX.AutoSize = True
        Me.UNITS_X_MAX.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_X_MAX.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_X_MAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_X_MAX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_X_MAX.Location = New System.Drawing.Point(244, 72)
        Me.UNITS_X_MAX.Name = "UNITS_X_MAX"
        Me.UNITS_X_MAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_X_MAX.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_X_MAX.TabIndex = 7
        Me.UNITS_X_MAX.Text = "UNITS"
        '
        'LBL_X_INC
        '
        Me.LBL_X_INC.AutoSize = True
        Me.LBL_X_INC.BackColor = System.Drawing.Color.Transparent
        Me.LBL_X_INC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_X_INC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_X_INC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_X_INC.Location = New System.Drawing.Point(16, 96)
        Me.LBL_X_INC.Name = "LBL_X_INC"
        Me.LBL_X_INC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_X_INC.Size = New System.Drawing.Size(57, 14)
        Me.LBL_X_INC.TabIndex = 8
        Me.LBL_X_INC.Text = "Increment:"
        '
        'UNITS_S_MAX
        '
        Me.UNITS_S_MAX.AutoSize = True
        Me.UNITS_S_MAX.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_S_MAX.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_S_MAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_S_MAX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_S_MAX.Location = New System.Drawing.Point(592, 72)
        Me.UNITS_S_MAX.Name = "UNITS_S_MAX"
        Me.UNITS_S_MAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_S_MAX.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_S_MAX.TabIndex = 16
        Me.UNITS_S_MAX.Text = "UNITS"
        '
        'LBL_S_MIN
        '
        Me.LBL_S_MIN.AutoSize = True
        Me.LBL_S_MIN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_S_MIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_S_MIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_S_MIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_S_MIN.Location = New System.Drawing.Point(356, 48)
        Me.LBL_S_MIN.Name = "LBL_S_MIN"
        Me.LBL_S_MIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_S_MIN.Size = New System.Drawing.Size(135, 14)
        Me.LBL_S_MIN.TabIndex = 11
        Me.LBL_S_MIN.Text = "Outlet Pressure - Minimum:"
        '
        'UNITS_S_MIN
        '
        Me.UNITS_S_MIN.AutoSize = True
        Me.UNITS_S_MIN.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_S_MIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_S_MIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_S_MIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_S_MIN.Location = New System.Drawing.Point(592, 48)
        Me.UNITS_S_MIN.Name = "UNITS_S_MIN"
        Me.UNITS_S_MIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_S_MIN.Size = New System.Drawing.Size(36, 14)
        Me.UNITS_S_MIN.TabIndex = 12
        Me.UNITS_S_MIN.Text = "UNITS"
        '
        'LBL_S_MAX
        '
        Me.LBL_S_MAX.AutoSize = True
        Me.LBL_S_MAX.BackColor = System.Drawing.Color.Transparent
        Me.LBL_S_MAX.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_S_MAX.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_S_MAX.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_S_MAX.Location = New System.Drawing.Point(356, 72)
        Me.LBL_S_MAX.Name = "LBL_S_MAX"
        Me.LBL_S_MAX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_S_MAX.Size = New System.Drawing.Size(139, 14)
        Me.LBL_S_MAX.TabIndex = 14
        Me.LBL_S_MAX.Text = "Outlet Pressure - Maximum:"
        '
        'LBL_X_MIN
        '
        Me.LBL_X_MIN.AutoSize = True
        Me.LBL_X_MIN.BackColor = System.Drawing.Color.Transparent
        Me.LBL_X_MIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_X_MIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_X_MIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_X_MIN.Location = New System.Drawing.Point(16, 48)
        Me.LBL_X_MIN.Name = "LBL_X_MIN"
        Me.LBL_X_MIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_X_MIN.Size = New System.Drawing.Size(126, 14)
        Me.LBL_X_MIN.TabIndex = 2
        Me.LBL_X_MIN.Text = "Inlet Pressure - Minimum:"
        '
        'LBL_NAME
        '
        Me.LBL_NAME.AutoSize = True
        Me.LBL_NAME.BackColor = System.Drawing.Color.Transparent
        Me.LBL_NAME.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_NAME.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_NAME.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_NAME.Location = New System.Drawing.Point(16, 24)
        Me.LBL_NAME.Name = "LBL_NAME"
        Me.LBL_NAME.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_NAME.Size = New System.Drawing.Size(65, 14)
        Me.LBL_NAME.TabIndex = 0
        Me.LBL_NAME.Text = "Table Name:"
        '
        'LBL_YUS
        '
        Me.LBL_YUS.AutoSize = True
        Me.LBL_YUS.BackColor = System.Drawing.Color.Transparent
        Me.LBL_YUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_YUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_YUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_YUS.Location = New System.Drawing.Point(356, 24)
        Me.LBL_YUS.Name = "LBL_YUS"
        Me.LBL_YUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_YUS.Size = New System.Drawing.Size(79, 14)
        Me.LBL_YUS.TabIndex = 2
        Me.LBL_YUS.Text = "Capacity Units:"
        Me.LBL_YUS.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GRD
        '
        Me.GRD.AllowUserToAddRows = False
        Me.GRD.AllowUserToDeleteRows = False
        Me.GRD.AllowUserToResizeRows = False
        Me.GRD.BackgroundColor = System.Drawing.SystemColors.Window
        Me.GRD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GRD.ColumnHeadersHeight = 22
        Me.GRD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GRD.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GRD.Location = New System.Drawing.Point(16, 48)
        Me.GRD.MultiSelect = False
        Me.GRD.Name = "GRD"
        Me.GRD.RowHeadersVisible = False
        Me.GRD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GRD.Size = New System.Drawing.Size(661, 149)
        Me.GRD.StandardTab = True
        Me.GRD.TabIndex = 5
        Me.GRD.TabStop = False
        '
        'LBL_CAP
        '
        Me.LBL_CAP.AutoSize = True
        Me.LBL_CAP.BackColor = System.Drawing.Color.Transparent
        Me.LBL_CAP.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_CAP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_CAP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_CAP.Location = New System.Drawing.Point(18, 18)
        Me.LBL_CAP.Name = "LBL_CAP"
        Me.LBL_CAP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_CAP.Size = New System.Drawing.Size(94, 14)
        Me.LBL_CAP.TabIndex = 1
        Me.LBL_CAP.Text = "Capacity Values..."
        Me.LBL_CAP.Visible = False
        '
        'FRM_TABLE
        '
        Me.FRM_TABLE.Controls.Add(Me.GRD)
        Me.FRM_TABLE.Controls.Add(Me.LBL_CAP)
        Me.FRM_TABLE.Controls.Add(Me.DAT_GRD)
        Me.FRM_TABLE.Controls.Add(Me.UNIT_LST_YUS)
        Me.FRM_TABLE.Controls.Add(Me.LBL_YUS)
        Me.FRM_TABLE.Location = New System.Drawing.Point(8, 136)
        Me.FRM_TABLE.Name = "FRM_TABLE"
        Me.FRM_TABLE.Size = New System.Drawing.Size(693, 212)
        Me.FRM_TABLE.TabIndex = 1
        Me.FRM_TABLE.TabStop = False
        Me.FRM_TABLE.Text = "Table Values..."
        '
        'CON_MEN
        '
        Me.CON_MEN.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MENU_CALC_GRAPH, Me.MENU_CLIPBOARD})
        Me.CON_MEN.Name = "CON_MEN"
        Me.CON_MEN.Size = New System.Drawing.Size(261, 48)
        '
        'MENU_CALC_GRAPH
        '
        Me.MENU_CALC_GRAPH.Name = "MENU_CALC_GRAPH"
        Me.MENU_CALC_GRAPH.Size = New System.Drawing.Size(260, 22)
        Me.MENU_CALC_GRAPH.Text = "Create A Graph Of Table Values"
        '
        'MENU_CLIPBOARD
        '
        Me.MENU_CLIPBOARD.Name = "MENU_CLIPBOARD"
        Me.MENU_CLIPBOARD.Size = New System.Drawing.Size(260, 22)
        Me.MENU_CLIPBOARD.Text = "Copy Table Values To The Clipboard"
        '
        'CalcTable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(709, 429)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.FRM_TABLE)
        Me.Controls.Add(Me.FRM_DATA)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_CALC)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.CMD_PRINT)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(22, 72)
        Me.MaximizeBox = False
        Me.Name = "CalcTable"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Calculation Values..."
        Me.FRM_DATA.ResumeLayout(False)
        Me.FRM_DATA.PerformLayout()
        CType(Me.GRD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FRM_TABLE.ResumeLayout(False)
        Me.FRM_TABLE.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
