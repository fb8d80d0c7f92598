Partial Class CalcPDesign
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcPDesign))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_CLEAR = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.LST_METHOD = New System.Windows.Forms.ComboBox()
        Me.CMD_SEL_PIPE = New System.Windows.Forms.Button()
        Me.CMD_INFO = New System.Windows.Forms.Button()
        Me.DAT_HDS = New System.Windows.Forms.TextBox()
        Me.CMD_SEL_HDS = New System.Windows.Forms.Button()
        Me.DAT_LST_TSF = New System.Windows.Forms.ComboBox()
        Me.DAT_THICK = New System.Windows.Forms.TextBox()
        Me.DAT_LST_OD = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_DPUS = New System.Windows.Forms.ComboBox()
        Me.DAT_DP = New System.Windows.Forms.TextBox()
        Me.UNIT_LST_DUS = New System.Windows.Forms.ComboBox()
        Me.UNIT_LST_PUS = New System.Windows.Forms.ComboBox()
        Me.DAT_LST_DF = New System.Windows.Forms.ComboBox()
        Me.CALC_LBL_DP = New System.Windows.Forms.Label()
        Me.CALC_LBL_OD = New System.Windows.Forms.Label()
        Me.CALC_LBL_HDS = New System.Windows.Forms.Label()
        Me.CALC_LBL_THICK = New System.Windows.Forms.Label()
        Me.CMD_NOTE = New System.Windows.Forms.Button()
        Me.CMD_OPEN = New System.Windows.Forms.Button()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_SAVE = New System.Windows.Forms.Button()
        Me.CMD_PRINT = New System.Windows.Forms.Button()
        Me.CMD_CALC = New System.Windows.Forms.Button()
        Me.FRM_1 = New System.Windows.Forms.GroupBox()
        Me.FRM_2 = New System.Windows.Forms.GroupBox()
        Me.LBL_TSF = New System.Windows.Forms.Label()
        Me.UNITS_THICK = New System.Windows.Forms.Label()
        Me.LBL_DF = New System.Windows.Forms.Label()
        Me.CMD_CON_MEN = New System.Windows.Forms.Button()
        Me.CON_MEN = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MENU_OPEN_DUP = New System.Windows.Forms.ToolStripMenuItem()
        Me.FRM_1.SuspendLayout()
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
        Me.CMD_HELP.Location = New System.Drawing.Point(418, 176)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(201, 25)
        Me.CMD_HELP.TabIndex = 15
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
        Me.CMD_CLEAR.Location = New System.Drawing.Point(213, 176)
        Me.CMD_CLEAR.Name = "CMD_CLEAR"
        Me.CMD_CLEAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLEAR.Size = New System.Drawing.Size(201, 25)
        Me.CMD_CLEAR.TabIndex = 14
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
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 204)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(160, 25)
        Me.CMD_CANCEL.TabIndex = 17
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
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
        Me.LST_METHOD.Size = New System.Drawing.Size(789, 22)
        Me.LST_METHOD.TabIndex = 0
        Me.TT.SetToolTip(Me.LST_METHOD, "Select An Item From The List")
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
        'DAT_HDS
        '
        Me.DAT_HDS.AcceptsReturn = True
        Me.DAT_HDS.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_HDS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_HDS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_HDS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_HDS.Location = New System.Drawing.Point(624, 44)
        Me.DAT_HDS.MaxLength = 0
        Me.DAT_HDS.Multiline = True
        Me.DAT_HDS.Name = "DAT_HDS"
        Me.DAT_HDS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_HDS.Size = New System.Drawing.Size(81, 22)
        Me.DAT_HDS.TabIndex = 14
        Me.DAT_HDS.Text = " "
        Me.TT.SetToolTip(Me.DAT_HDS, "Type A Value Or Click '?' To Display A Selection Screen")
        '
        'CMD_SEL_HDS
        '
        Me.CMD_SEL_HDS.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_SEL_HDS.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_SEL_HDS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_SEL_HDS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_SEL_HDS.Location = New System.Drawing.Point(608, 44)
        Me.CMD_SEL_HDS.Name = "CMD_SEL_HDS"
        Me.CMD_SEL_HDS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SEL_HDS.Size = New System.Drawing.Size(13, 20)
        Me.CMD_SEL_HDS.TabIndex = 13
        Me.CMD_SEL_HDS.Text = "?"
        Me.TT.SetToolTip(Me.CMD_SEL_HDS, "Click To Display A Selection Screen")
        Me.CMD_SEL_HDS.UseVisualStyleBackColor = False
        '
        'DAT_LST_TSF
        '
        Me.DAT_LST_TSF.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_TSF.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_TSF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_TSF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_TSF.Location = New System.Drawing.Point(140, 68)
        Me.DAT_LST_TSF.Name = "DAT_LST_TSF"
        Me.DAT_LST_TSF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_TSF.Size = New System.Drawing.Size(269, 22)
        Me.DAT_LST_TSF.TabIndex = 9
        Me.DAT_LST_TSF.Text = "LST"
        Me.TT.SetToolTip(Me.DAT_LST_TSF, "Type A Value Or Select An Item From The List")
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
        Me.TT.SetToolTip(Me.DAT_LST_OD, "Type A Value, Select An Item From The List, Or Click '?' To Display A Selection " &
        "Screen")
        '
        'UNIT_LST_DPUS
        '
        Me.UNIT_LST_DPUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_DPUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_DPUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_DPUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_DPUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_DPUS.Location = New System.Drawing.Point(708, 68)
        Me.UNIT_LST_DPUS.Name = "UNIT_LST_DPUS"
        Me.UNIT_LST_DPUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_DPUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_DPUS.Sorted = True
        Me.UNIT_LST_DPUS.TabIndex = 18
        Me.TT.SetToolTip(Me.UNIT_LST_DPUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_DP
        '
        Me.DAT_DP.AcceptsReturn = True
        Me.DAT_DP.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_DP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_DP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_DP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_DP.Location = New System.Drawing.Point(624, 67)
        Me.DAT_DP.MaxLength = 0
        Me.DAT_DP.Multiline = True
        Me.DAT_DP.Name = "DAT_DP"
        Me.DAT_DP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_DP.Size = New System.Drawing.Size(81, 22)
        Me.DAT_DP.TabIndex = 17
        Me.DAT_DP.Text = " "
        Me.TT.SetToolTip(Me.DAT_DP, "Type A Value")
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
        Me.UNIT_LST_DUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_DUS.TabIndex = 3
        Me.TT.SetToolTip(Me.UNIT_LST_DUS, "Dimensional Units - Select A Unit From The List")
        '
        'UNIT_LST_PUS
        '
        Me.UNIT_LST_PUS.BackColor = System.Drawing.SystemColors.Window
        Me.UNIT_LST_PUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNIT_LST_PUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UNIT_LST_PUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNIT_LST_PUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UNIT_LST_PUS.Location = New System.Drawing.Point(708, 44)
        Me.UNIT_LST_PUS.Name = "UNIT_LST_PUS"
        Me.UNIT_LST_PUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNIT_LST_PUS.Size = New System.Drawing.Size(93, 22)
        Me.UNIT_LST_PUS.TabIndex = 15
        Me.TT.SetToolTip(Me.UNIT_LST_PUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_LST_DF
        '
        Me.DAT_LST_DF.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_LST_DF.Cursor = System.Windows.Forms.Cursors.Default
        Me.DAT_LST_DF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_LST_DF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_LST_DF.Location = New System.Drawing.Point(572, 20)
        Me.DAT_LST_DF.Name = "DAT_LST_DF"
        Me.DAT_LST_DF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_LST_DF.Size = New System.Drawing.Size(229, 22)
        Me.DAT_LST_DF.TabIndex = 11
        Me.DAT_LST_DF.Text = "LST"
        Me.TT.SetToolTip(Me.DAT_LST_DF, "Type A Value Or Select An Item From The List")
        '
        'CALC_LBL_DP
        '
        Me.CALC_LBL_DP.AutoSize = True
        Me.CALC_LBL_DP.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_DP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_DP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_DP.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_DP.Location = New System.Drawing.Point(436, 72)
        Me.CALC_LBL_DP.Name = "CALC_LBL_DP"
        Me.CALC_LBL_DP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_DP.Size = New System.Drawing.Size(90, 14)
        Me.CALC_LBL_DP.TabIndex = 16
        Me.CALC_LBL_DP.Tag = "5"
        Me.CALC_LBL_DP.Text = "Design Pressure:"
        Me.TT.SetToolTip(Me.CALC_LBL_DP, "Click To Indicate As Calculated Item")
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
        'CALC_LBL_HDS
        '
        Me.CALC_LBL_HDS.AutoSize = True
        Me.CALC_LBL_HDS.BackColor = System.Drawing.Color.Transparent
        Me.CALC_LBL_HDS.Cursor = System.Windows.Forms.Cursors.Default
        Me.CALC_LBL_HDS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CALC_LBL_HDS.ForeColor = System.Drawing.Color.Red
        Me.CALC_LBL_HDS.Location = New System.Drawing.Point(436, 48)
        Me.CALC_LBL_HDS.Name = "CALC_LBL_HDS"
        Me.CALC_LBL_HDS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CALC_LBL_HDS.Size = New System.Drawing.Size(109, 14)
        Me.CALC_LBL_HDS.TabIndex = 12
        Me.CALC_LBL_HDS.Tag = "4"
        Me.CALC_LBL_HDS.Text = "Hydrostatic Strength:"
        Me.TT.SetToolTip(Me.CALC_LBL_HDS, "Click To Indicate As Calculated Item")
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
        'CMD_NOTE
        '
        Me.CMD_NOTE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_NOTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_NOTE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_NOTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_NOTE.Location = New System.Drawing.Point(623, 176)
        Me.CMD_NOTE.Name = "CMD_NOTE"
        Me.CMD_NOTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_NOTE.Size = New System.Drawing.Size(202, 25)
        Me.CMD_NOTE.TabIndex = 16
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
        Me.CMD_OPEN.Location = New System.Drawing.Point(172, 204)
        Me.CMD_OPEN.Name = "CMD_OPEN"
        Me.CMD_OPEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_OPEN.Size = New System.Drawing.Size(160, 25)
        Me.CMD_OPEN.TabIndex = 18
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
        Me.CMD_CLOSE.Location = New System.Drawing.Point(664, 204)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(132, 25)
        Me.CMD_CLOSE.TabIndex = 21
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
        Me.CMD_SAVE.Location = New System.Drawing.Point(336, 204)
        Me.CMD_SAVE.Name = "CMD_SAVE"
        Me.CMD_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_SAVE.Size = New System.Drawing.Size(160, 25)
        Me.CMD_SAVE.TabIndex = 19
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
        Me.CMD_PRINT.Location = New System.Drawing.Point(500, 204)
        Me.CMD_PRINT.Name = "CMD_PRINT"
        Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PRINT.Size = New System.Drawing.Size(160, 25)
        Me.CMD_PRINT.TabIndex = 20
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
        Me.CMD_CALC.Location = New System.Drawing.Point(8, 176)
        Me.CMD_CALC.Name = "CMD_CALC"
        Me.CMD_CALC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CALC.Size = New System.Drawing.Size(201, 25)
        Me.CMD_CALC.TabIndex = 13
        Me.CMD_CALC.Text = "Ca&lculate"
        Me.TT.SetToolTip(Me.CMD_CALC, "Click To Calculate The Results")
        Me.CMD_CALC.UseVisualStyleBackColor = False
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
        Me.FRM_1.Size = New System.Drawing.Size(817, 57)
        Me.FRM_1.TabIndex = 0
        Me.FRM_1.TabStop = False
        Me.FRM_1.Tag = "0"
        Me.FRM_1.Text = "Calculation Method..."
        '
        'FRM_2
        '
        Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_2.Controls.Add(Me.CMD_SEL_PIPE)
        Me.FRM_2.Controls.Add(Me.CMD_INFO)
        Me.FRM_2.Controls.Add(Me.DAT_HDS)
        Me.FRM_2.Controls.Add(Me.CMD_SEL_HDS)
        Me.FRM_2.Controls.Add(Me.DAT_LST_TSF)
        Me.FRM_2.Controls.Add(Me.DAT_THICK)
        Me.FRM_2.Controls.Add(Me.DAT_LST_OD)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_DPUS)
        Me.FRM_2.Controls.Add(Me.DAT_DP)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_DUS)
        Me.FRM_2.Controls.Add(Me.UNIT_LST_PUS)
        Me.FRM_2.Controls.Add(Me.DAT_LST_DF)
        Me.FRM_2.Controls.Add(Me.LBL_TSF)
        Me.FRM_2.Controls.Add(Me.UNITS_THICK)
        Me.FRM_2.Controls.Add(Me.CALC_LBL_DP)
        Me.FRM_2.Controls.Add(Me.CALC_LBL_OD)
        Me.FRM_2.Controls.Add(Me.CALC_LBL_HDS)
        Me.FRM_2.Controls.Add(Me.CALC_LBL_THICK)
        Me.FRM_2.Controls.Add(Me.LBL_DF)
        Me.FRM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_2.Location = New System.Drawing.Point(8, 64)
        Me.FRM_2.Name = "FRM_2"
        Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_2.Size = New System.Drawing.Size(817, 105)
        Me.FRM_2.TabIndex = 1
        Me.FRM_2.TabStop = False
        Me.FRM_2.Tag = "2"
        Me.FRM_2.Text = "Pipe Data..."
        '
        'LBL_TSF
        '
        Me.LBL_TSF.AutoSize = True
        Me.LBL_TSF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_TSF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_TSF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_TSF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_TSF.Location = New System.Drawing.Point(16, 72)
        Me.LBL_TSF.Name = "LBL_TSF"
        Me.LBL_TSF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_TSF.Size = New System.Drawing.Size(104, 14)
        Me.LBL_TSF.TabIndex = 8
        Me.LBL_TSF.Text = "Temperature Factor:"
        Me.LBL_TSF.Visible = False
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
        'LBL_DF
        '
        Me.LBL_DF.AutoSize = True
        Me.LBL_DF.BackColor = System.Drawing.Color.Transparent
        Me.LBL_DF.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_DF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_DF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBL_DF.Location = New System.Drawing.Point(436, 24)
        Me.LBL_DF.Name = "LBL_DF"
        Me.LBL_DF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_DF.Size = New System.Drawing.Size(77, 14)
        Me.LBL_DF.TabIndex = 10
        Me.LBL_DF.Text = "Design Factor:"
        '
        'CMD_CON_MEN
        '
        Me.CMD_CON_MEN.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CON_MEN.BackgroundImage = CType(resources.GetObject("CMD_CON_MEN.BackgroundImage"), System.Drawing.Image)
        Me.CMD_CON_MEN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CMD_CON_MEN.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CON_MEN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CON_MEN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CON_MEN.Location = New System.Drawing.Point(800, 204)
        Me.CMD_CON_MEN.Name = "CMD_CON_MEN"
        Me.CMD_CON_MEN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CON_MEN.Size = New System.Drawing.Size(25, 25)
        Me.CMD_CON_MEN.TabIndex = 22
        Me.TT.SetToolTip(Me.CMD_CON_MEN, "Click To Display Additional Actions")
        Me.CMD_CON_MEN.UseVisualStyleBackColor = False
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
        'CalcPDesign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(834, 248)
        Me.Controls.Add(Me.CMD_CON_MEN)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_CLEAR)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Controls.Add(Me.FRM_1)
        Me.Controls.Add(Me.FRM_2)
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
        Me.Name = "CalcPDesign"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Plastic Pipe Design Formula..."
        Me.FRM_1.ResumeLayout(False)
        Me.FRM_2.ResumeLayout(False)
        Me.FRM_2.PerformLayout()
        Me.CON_MEN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
