<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetProp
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
	Public WithEvents CMD_HELP As System.Windows.Forms.Button
	Public WithEvents CMD_PATH As System.Windows.Forms.Button
	Public WithEvents LBL_PATH As System.Windows.Forms.Label
	Public WithEvents FRM_1 As System.Windows.Forms.GroupBox
	Public WithEvents LST_ANODE As System.Windows.Forms.ComboBox
    Public WithEvents LST_EFV As System.Windows.Forms.ComboBox
    Public WithEvents LST_METER As System.Windows.Forms.ComboBox
    Public WithEvents LST_RLFV As System.Windows.Forms.ComboBox
    Public WithEvents LST_FIT As System.Windows.Forms.ComboBox
    Public WithEvents LST_VALVE As System.Windows.Forms.ComboBox
    Public WithEvents LST_REG As System.Windows.Forms.ComboBox
    Public WithEvents LST_PIPE As System.Windows.Forms.ComboBox
    Public WithEvents LBL_ANODE As System.Windows.Forms.Label
    Public WithEvents LBL_EFV As System.Windows.Forms.Label
    Public WithEvents LBL_METER As System.Windows.Forms.Label
    Public WithEvents LBL_RLFV As System.Windows.Forms.Label
    Public WithEvents LBL_FIT As System.Windows.Forms.Label
    Public WithEvents LBL_VALVE As System.Windows.Forms.Label
    Public WithEvents LBL_REG As System.Windows.Forms.Label
    Public WithEvents LBL_PIPE As System.Windows.Forms.Label
    Public WithEvents FRM_2 As System.Windows.Forms.GroupBox
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.CMD_PATH = New System.Windows.Forms.Button()
        Me.LBL_PATH = New System.Windows.Forms.Label()
        Me.LST_ANODE = New System.Windows.Forms.ComboBox()
        Me.LST_EFV = New System.Windows.Forms.ComboBox()
        Me.LST_METER = New System.Windows.Forms.ComboBox()
        Me.LST_RLFV = New System.Windows.Forms.ComboBox()
        Me.LST_FIT = New System.Windows.Forms.ComboBox()
        Me.LST_VALVE = New System.Windows.Forms.ComboBox()
        Me.LST_REG = New System.Windows.Forms.ComboBox()
        Me.LST_PIPE = New System.Windows.Forms.ComboBox()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.FRM_1 = New System.Windows.Forms.GroupBox()
        Me.FRM_2 = New System.Windows.Forms.GroupBox()
        Me.LBL_ANODE = New System.Windows.Forms.Label()
        Me.LBL_EFV = New System.Windows.Forms.Label()
        Me.LBL_METER = New System.Windows.Forms.Label()
        Me.LBL_RLFV = New System.Windows.Forms.Label()
        Me.LBL_FIT = New System.Windows.Forms.Label()
        Me.LBL_VALVE = New System.Windows.Forms.Label()
        Me.LBL_REG = New System.Windows.Forms.Label()
        Me.LBL_PIPE = New System.Windows.Forms.Label()
        Me.FRM_1.SuspendLayout()
        Me.FRM_2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(161, 324)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(149, 25)
        Me.CMD_HELP.TabIndex = 4
        Me.CMD_HELP.Text = "&Help"
        Me.CMD_HELP.UseVisualStyleBackColor = False
        '
        'CMD_PATH
        '
        Me.CMD_PATH.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_PATH.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_PATH.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CMD_PATH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_PATH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_PATH.Location = New System.Drawing.Point(8, 57)
        Me.CMD_PATH.Name = "CMD_PATH"
        Me.CMD_PATH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_PATH.Size = New System.Drawing.Size(455, 25)
        Me.CMD_PATH.TabIndex = 1
        Me.CMD_PATH.Text = "Change &Path Setting"
        Me.CMD_PATH.UseVisualStyleBackColor = False
        '
        'LBL_PATH
        '
        Me.LBL_PATH.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_PATH.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PATH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PATH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PATH.Location = New System.Drawing.Point(16, 24)
        Me.LBL_PATH.Name = "LBL_PATH"
        Me.LBL_PATH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PATH.Size = New System.Drawing.Size(430, 13)
        Me.LBL_PATH.TabIndex = 0
        Me.LBL_PATH.Text = "Path"
        '
        'LST_ANODE
        '
        Me.LST_ANODE.BackColor = System.Drawing.SystemColors.Window
        Me.LST_ANODE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_ANODE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_ANODE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_ANODE.Location = New System.Drawing.Point(168, 188)
        Me.LST_ANODE.Name = "LST_ANODE"
        Me.LST_ANODE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_ANODE.Size = New System.Drawing.Size(269, 22)
        Me.LST_ANODE.TabIndex = 19
        Me.LST_ANODE.Text = "LST"
        '
        'LST_EFV
        '
        Me.LST_EFV.BackColor = System.Drawing.SystemColors.Window
        Me.LST_EFV.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_EFV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_EFV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_EFV.Location = New System.Drawing.Point(168, 164)
        Me.LST_EFV.Name = "LST_EFV"
        Me.LST_EFV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_EFV.Size = New System.Drawing.Size(269, 22)
        Me.LST_EFV.TabIndex = 17
        Me.LST_EFV.Text = "LST"
        '
        'LST_METER
        '
        Me.LST_METER.BackColor = System.Drawing.SystemColors.Window
        Me.LST_METER.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_METER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_METER.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_METER.Location = New System.Drawing.Point(168, 140)
        Me.LST_METER.Name = "LST_METER"
        Me.LST_METER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_METER.Size = New System.Drawing.Size(269, 22)
        Me.LST_METER.TabIndex = 15
        Me.LST_METER.Text = "LST"
        '
        'LST_RLFV
        '
        Me.LST_RLFV.BackColor = System.Drawing.SystemColors.Window
        Me.LST_RLFV.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_RLFV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_RLFV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_RLFV.Location = New System.Drawing.Point(168, 68)
        Me.LST_RLFV.Name = "LST_RLFV"
        Me.LST_RLFV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_RLFV.Size = New System.Drawing.Size(269, 22)
        Me.LST_RLFV.TabIndex = 5
        Me.LST_RLFV.Text = "LST"
        '
        'LST_FIT
        '
        Me.LST_FIT.BackColor = System.Drawing.SystemColors.Window
        Me.LST_FIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_FIT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_FIT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_FIT.Location = New System.Drawing.Point(168, 116)
        Me.LST_FIT.Name = "LST_FIT"
        Me.LST_FIT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_FIT.Size = New System.Drawing.Size(269, 22)
        Me.LST_FIT.TabIndex = 13
        Me.LST_FIT.Text = "LST"
        '
        'LST_VALVE
        '
        Me.LST_VALVE.BackColor = System.Drawing.SystemColors.Window
        Me.LST_VALVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_VALVE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_VALVE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_VALVE.Location = New System.Drawing.Point(168, 92)
        Me.LST_VALVE.Name = "LST_VALVE"
        Me.LST_VALVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_VALVE.Size = New System.Drawing.Size(269, 22)
        Me.LST_VALVE.TabIndex = 9
        Me.LST_VALVE.Text = "LST"
        '
        'LST_REG
        '
        Me.LST_REG.BackColor = System.Drawing.SystemColors.Window
        Me.LST_REG.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_REG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_REG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_REG.Location = New System.Drawing.Point(168, 44)
        Me.LST_REG.Name = "LST_REG"
        Me.LST_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_REG.Size = New System.Drawing.Size(269, 22)
        Me.LST_REG.TabIndex = 3
        Me.LST_REG.Text = "LST"
        '
        'LST_PIPE
        '
        Me.LST_PIPE.BackColor = System.Drawing.SystemColors.Window
        Me.LST_PIPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_PIPE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_PIPE.Location = New System.Drawing.Point(168, 20)
        Me.LST_PIPE.Name = "LST_PIPE"
        Me.LST_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_PIPE.Size = New System.Drawing.Size(269, 22)
        Me.LST_PIPE.TabIndex = 1
        Me.LST_PIPE.Text = "LST"
        '
        'CMD_CLOSE
        '
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(314, 324)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(149, 25)
        Me.CMD_CLOSE.TabIndex = 5
        Me.CMD_CLOSE.Text = "&Close"
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        '
        'CMD_CANCEL
        '
        Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 324)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(149, 25)
        Me.CMD_CANCEL.TabIndex = 3
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'FRM_1
        '
        Me.FRM_1.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_1.Controls.Add(Me.LBL_PATH)
        Me.FRM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_1.Location = New System.Drawing.Point(8, 4)
        Me.FRM_1.Name = "FRM_1"
        Me.FRM_1.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_1.Size = New System.Drawing.Size(455, 49)
        Me.FRM_1.TabIndex = 0
        Me.FRM_1.TabStop = False
        Me.FRM_1.Text = "Current Property Path..."
        '
        'FRM_2
        '
        Me.FRM_2.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_2.Controls.Add(Me.LST_ANODE)
        Me.FRM_2.Controls.Add(Me.LST_EFV)
        Me.FRM_2.Controls.Add(Me.LST_METER)
        Me.FRM_2.Controls.Add(Me.LST_RLFV)
        Me.FRM_2.Controls.Add(Me.LST_FIT)
        Me.FRM_2.Controls.Add(Me.LST_VALVE)
        Me.FRM_2.Controls.Add(Me.LST_REG)
        Me.FRM_2.Controls.Add(Me.LST_PIPE)
        Me.FRM_2.Controls.Add(Me.LBL_ANODE)
        Me.FRM_2.Controls.Add(Me.LBL_EFV)
        Me.FRM_2.Controls.Add(Me.LBL_METER)
        Me.FRM_2.Controls.Add(Me.LBL_RLFV)
        Me.FRM_2.Controls.Add(Me.LBL_FIT)
        Me.FRM_2.Controls.Add(Me.LBL_VALVE)
        Me.FRM_2.Controls.Add(Me.LBL_REG)
        Me.FRM_2.Controls.Add(Me.LBL_PIPE)
        Me.FRM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_2.Location = New System.Drawing.Point(8, 88)
        Me.FRM_2.Name = "FRM_2"
        Me.FRM_2.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_2.Size = New System.Drawing.Size(455, 229)
        Me.FRM_2.TabIndex = 2
        Me.FRM_2.TabStop = False
        Me.FRM_2.Text = "Property Tables..."
        '
        'LBL_ANODE
        '
        Me.LBL_ANODE.AutoSize = True
        Me.LBL_ANODE.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_ANODE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_ANODE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_ANODE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_ANODE.Location = New System.Drawing.Point(16, 192)
        Me.LBL_ANODE.Name = "LBL_ANODE"
        Me.LBL_ANODE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_ANODE.Size = New System.Drawing.Size(42, 14)
        Me.LBL_ANODE.TabIndex = 18
        Me.LBL_ANODE.Text = "Anode:"
        '
        'LBL_EFV
        '
        Me.LBL_EFV.AutoSize = True
        Me.LBL_EFV.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_EFV.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_EFV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_EFV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_EFV.Location = New System.Drawing.Point(16, 168)
        Me.LBL_EFV.Name = "LBL_EFV"
        Me.LBL_EFV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_EFV.Size = New System.Drawing.Size(134, 14)
        Me.LBL_EFV.TabIndex = 16
        Me.LBL_EFV.Text = "Excess Flow Valve (EFV):"
        '
        'LBL_METER
        '
        Me.LBL_METER.AutoSize = True
        Me.LBL_METER.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_METER.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_METER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_METER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_METER.Location = New System.Drawing.Point(16, 144)
        Me.LBL_METER.Name = "LBL_METER"
        Me.LBL_METER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_METER.Size = New System.Drawing.Size(37, 14)
        Me.LBL_METER.TabIndex = 14
        Me.LBL_METER.Text = "Meter:"
        '
        'LBL_RLFV
        '
        Me.LBL_RLFV.AutoSize = True
        Me.LBL_RLFV.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_RLFV.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_RLFV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_RLFV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_RLFV.Location = New System.Drawing.Point(16, 72)
        Me.LBL_RLFV.Name = "LBL_RLFV"
        Me.LBL_RLFV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_RLFV.Size = New System.Drawing.Size(67, 14)
        Me.LBL_RLFV.TabIndex = 4
        Me.LBL_RLFV.Text = "Relief Valve:"
        '
        'LBL_FIT
        '
        Me.LBL_FIT.AutoSize = True
        Me.LBL_FIT.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_FIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_FIT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_FIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_FIT.Location = New System.Drawing.Point(16, 120)
        Me.LBL_FIT.Name = "LBL_FIT"
        Me.LBL_FIT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_FIT.Size = New System.Drawing.Size(38, 14)
        Me.LBL_FIT.TabIndex = 12
        Me.LBL_FIT.Text = "Fitting:"
        '
        'LBL_VALVE
        '
        Me.LBL_VALVE.AutoSize = True
        Me.LBL_VALVE.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_VALVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VALVE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VALVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VALVE.Location = New System.Drawing.Point(16, 96)
        Me.LBL_VALVE.Name = "LBL_VALVE"
        Me.LBL_VALVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VALVE.Size = New System.Drawing.Size(37, 14)
        Me.LBL_VALVE.TabIndex = 8
        Me.LBL_VALVE.Text = "Valve:"
        '
        'LBL_REG
        '
        Me.LBL_REG.AutoSize = True
        Me.LBL_REG.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_REG.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_REG.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_REG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_REG.Location = New System.Drawing.Point(16, 48)
        Me.LBL_REG.Name = "LBL_REG"
        Me.LBL_REG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_REG.Size = New System.Drawing.Size(56, 14)
        Me.LBL_REG.TabIndex = 2
        Me.LBL_REG.Text = "Regulator:"
        '
        'LBL_PIPE
        '
        Me.LBL_PIPE.AutoSize = True
        Me.LBL_PIPE.BackColor = System.Drawing.SystemColors.Control
        Me.LBL_PIPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_PIPE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_PIPE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_PIPE.Location = New System.Drawing.Point(16, 24)
        Me.LBL_PIPE.Name = "LBL_PIPE"
        Me.LBL_PIPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_PIPE.Size = New System.Drawing.Size(30, 14)
        Me.LBL_PIPE.TabIndex = 0
        Me.LBL_PIPE.Text = "Pipe:"
        '
        'SetProp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.CMD_CANCEL
        Me.ClientSize = New System.Drawing.Size(470, 365)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.CMD_PATH)
        Me.Controls.Add(Me.FRM_1)
        Me.Controls.Add(Me.FRM_2)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(68, 71)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SetProp"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = " Property Table Selection..."
        Me.FRM_1.ResumeLayout(False)
        Me.FRM_2.ResumeLayout(False)
        Me.FRM_2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
