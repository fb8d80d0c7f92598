<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SetPref
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()>
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()

		Me.MdiParent = LantaNia
		LantaNia.Show()

	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents CK_VELFAIL As CheckBox
    Public WithEvents DAT_VELFAIL As TextBox
    Public WithEvents LST_VELUS As ComboBox
    Public WithEvents DAT_VELNORM As TextBox
    Public WithEvents CK_VELNORM As CheckBox
    Public WithEvents UNITS_VELUS As Label
    Public WithEvents LBL_VELFAIL As Label
    Public WithEvents LBL_VELNORM As Label
    Public WithEvents FRM_CHECK As GroupBox
    Public WithEvents TB_LIMITS As TabPage
    Public WithEvents LST_DEC As ComboBox
    Public WithEvents FRM_DEC As GroupBox
    Public WithEvents TB_DEC As TabPage
    Public WithEvents PREF_LST As CheckedListBox
    Public WithEvents FRM_PREF As GroupBox
    Public WithEvents TB_PREF As TabPage
	Public WithEvents TB As System.Windows.Forms.TabControl
	Public WithEvents CMD_CLOSE As System.Windows.Forms.Button
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
    Friend WithEvents GRD_DEC As DataGridView
    Private WithEvents ShapeContainer1 As PowerPacks.ShapeContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SetPref))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.CMD_HELP = New System.Windows.Forms.Button()
        Me.TB = New System.Windows.Forms.TabControl()
        Me.TB_LIMITS = New System.Windows.Forms.TabPage()
        Me.FRM_CHECK = New System.Windows.Forms.GroupBox()
        Me.CK_VELFAIL = New System.Windows.Forms.CheckBox()
        Me.DAT_VELFAIL = New System.Windows.Forms.TextBox()
        Me.LST_VELUS = New System.Windows.Forms.ComboBox()
        Me.DAT_VELNORM = New System.Windows.Forms.TextBox()
        Me.CK_VELNORM = New System.Windows.Forms.CheckBox()
        Me.UNITS_VELUS = New System.Windows.Forms.Label()
        Me.LBL_VELFAIL = New System.Windows.Forms.Label()
        Me.LBL_VELNORM = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.TB_DEC = New System.Windows.Forms.TabPage()
        Me.FRM_DEC = New System.Windows.Forms.GroupBox()
        Me.LST_DEC = New System.Windows.Forms.ComboBox()
        Me.GRD_DEC = New System.Windows.Forms.DataGridView()
        Me.TB_PREF = New System.Windows.Forms.TabPage()
        Me.FRM_PREF = New System.Windows.Forms.GroupBox()
        Me.PREF_LST = New System.Windows.Forms.CheckedListBox()
        Me.CMD_CLOSE = New System.Windows.Forms.Button()
        Me.CMD_CANCEL = New System.Windows.Forms.Button()
        Me.TB.SuspendLayout()
        Me.TB_LIMITS.SuspendLayout()
        Me.FRM_CHECK.SuspendLayout()
        Me.TB_DEC.SuspendLayout()
        Me.FRM_DEC.SuspendLayout()
        CType(Me.GRD_DEC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TB_PREF.SuspendLayout()
        Me.FRM_PREF.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMD_HELP
        '
        Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_HELP.Location = New System.Drawing.Point(169, 232)
        Me.CMD_HELP.Name = "CMD_HELP"
        Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_HELP.Size = New System.Drawing.Size(157, 25)
        Me.CMD_HELP.TabIndex = 12
        Me.CMD_HELP.Text = "&Help"
        Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
        Me.CMD_HELP.UseVisualStyleBackColor = False
        '
        'TB
        '
        Me.TB.Controls.Add(Me.TB_LIMITS)
        Me.TB.Controls.Add(Me.TB_DEC)
        Me.TB.Controls.Add(Me.TB_PREF)
        Me.TB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB.ItemSize = New System.Drawing.Size(42, 18)
        Me.TB.Location = New System.Drawing.Point(8, 4)
        Me.TB.Name = "TB"
        Me.TB.SelectedIndex = 0
        Me.TB.Size = New System.Drawing.Size(479, 221)
        Me.TB.TabIndex = 0
        Me.TT.SetToolTip(Me.TB, "Click To Display The Associated Data")
        '
        'TB_LIMITS
        '
        Me.TB_LIMITS.Controls.Add(Me.FRM_CHECK)
        Me.TB_LIMITS.Location = New System.Drawing.Point(4, 22)
        Me.TB_LIMITS.Name = "TB_LIMITS"
        Me.TB_LIMITS.Size = New System.Drawing.Size(471, 195)
        Me.TB_LIMITS.TabIndex = 0
        Me.TB_LIMITS.Text = "Check Limits"
        '
        'FRM_CHECK
        '
        Me.FRM_CHECK.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_CHECK.Controls.Add(Me.CK_VELFAIL)
        Me.FRM_CHECK.Controls.Add(Me.DAT_VELFAIL)
        Me.FRM_CHECK.Controls.Add(Me.LST_VELUS)
        Me.FRM_CHECK.Controls.Add(Me.DAT_VELNORM)
        Me.FRM_CHECK.Controls.Add(Me.CK_VELNORM)
        Me.FRM_CHECK.Controls.Add(Me.UNITS_VELUS)
        Me.FRM_CHECK.Controls.Add(Me.LBL_VELFAIL)
        Me.FRM_CHECK.Controls.Add(Me.LBL_VELNORM)
        Me.FRM_CHECK.Controls.Add(Me.ShapeContainer1)
        Me.FRM_CHECK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_CHECK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_CHECK.Location = New System.Drawing.Point(8, 4)
        Me.FRM_CHECK.Name = "FRM_CHECK"
        Me.FRM_CHECK.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_CHECK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_CHECK.Size = New System.Drawing.Size(456, 185)
        Me.FRM_CHECK.TabIndex = 0
        Me.FRM_CHECK.TabStop = False
        Me.FRM_CHECK.Text = "Check Values..."
        '
        'CK_VELFAIL
        '
        Me.CK_VELFAIL.BackColor = System.Drawing.SystemColors.Control
        Me.CK_VELFAIL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_VELFAIL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_VELFAIL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_VELFAIL.Location = New System.Drawing.Point(156, 44)
        Me.CK_VELFAIL.Name = "CK_VELFAIL"
        Me.CK_VELFAIL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_VELFAIL.Size = New System.Drawing.Size(85, 21)
        Me.CK_VELFAIL.TabIndex = 20
        Me.CK_VELFAIL.Text = "Sonic"
        Me.TT.SetToolTip(Me.CK_VELFAIL, "Select To Set The Velocity Limit To The Speed Of Sound")
        Me.CK_VELFAIL.UseVisualStyleBackColor = False
        '
        'DAT_VELFAIL
        '
        Me.DAT_VELFAIL.AcceptsReturn = True
        Me.DAT_VELFAIL.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_VELFAIL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VELFAIL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VELFAIL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VELFAIL.Location = New System.Drawing.Point(244, 44)
        Me.DAT_VELFAIL.MaxLength = 0
        Me.DAT_VELFAIL.Multiline = True
        Me.DAT_VELFAIL.Name = "DAT_VELFAIL"
        Me.DAT_VELFAIL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VELFAIL.Size = New System.Drawing.Size(81, 22)
        Me.DAT_VELFAIL.TabIndex = 21
        Me.TT.SetToolTip(Me.DAT_VELFAIL, "Type A Value")
        '
        'LST_VELUS
        '
        Me.LST_VELUS.BackColor = System.Drawing.SystemColors.Window
        Me.LST_VELUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_VELUS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_VELUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_VELUS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_VELUS.Location = New System.Drawing.Point(328, 20)
        Me.LST_VELUS.Name = "LST_VELUS"
        Me.LST_VELUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_VELUS.Size = New System.Drawing.Size(109, 22)
        Me.LST_VELUS.TabIndex = 18
        Me.TT.SetToolTip(Me.LST_VELUS, "Dimensional Units - Select A Unit From The List")
        '
        'DAT_VELNORM
        '
        Me.DAT_VELNORM.AcceptsReturn = True
        Me.DAT_VELNORM.BackColor = System.Drawing.SystemColors.Window
        Me.DAT_VELNORM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAT_VELNORM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DAT_VELNORM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAT_VELNORM.Location = New System.Drawing.Point(244, 20)
        Me.DAT_VELNORM.MaxLength = 0
        Me.DAT_VELNORM.Multiline = True
        Me.DAT_VELNORM.Name = "DAT_VELNORM"
        Me.DAT_VELNORM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAT_VELNORM.Size = New System.Drawing.Size(81, 22)
        Me.DAT_VELNORM.TabIndex = 17
        Me.TT.SetToolTip(Me.DAT_VELNORM, "Type A Value")
        '
        'CK_VELNORM
        '
        Me.CK_VELNORM.BackColor = System.Drawing.SystemColors.Control
        Me.CK_VELNORM.Cursor = System.Windows.Forms.Cursors.Default
        Me.CK_VELNORM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CK_VELNORM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CK_VELNORM.Location = New System.Drawing.Point(156, 20)
        Me.CK_VELNORM.Name = "CK_VELNORM"
        Me.CK_VELNORM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CK_VELNORM.Size = New System.Drawing.Size(85, 21)
        Me.CK_VELNORM.TabIndex = 16
        Me.CK_VELNORM.Text = "Sonic"
        Me.TT.SetToolTip(Me.CK_VELNORM, "Select To Set The Velocity Limit To The Speed Of Sound")
        Me.CK_VELNORM.UseVisualStyleBackColor = False
        '
        'UNITS_VELUS
        '
        Me.UNITS_VELUS.AutoSize = True
        Me.UNITS_VELUS.BackColor = System.Drawing.Color.Transparent
        Me.UNITS_VELUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.UNITS_VELUS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNITS_VELUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UNITS_VELUS.Location = New System.Drawing.Point(332, 48)
        Me.UNITS_VELUS.Name = "UNITS_VELUS"
        Me.UNITS_VELUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UNITS_VELUS.Size = New System.Drawing.Size(30, 14)
        Me.UNITS_VELUS.TabIndex = 22
        Me.UNITS_VELUS.Text = "units"
        '
        'LBL_VELFAIL
        '
        Me.LBL_VELFAIL.AutoSize = True
        Me.LBL_VELFAIL.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VELFAIL.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VELFAIL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VELFAIL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VELFAIL.Location = New System.Drawing.Point(16, 48)
        Me.LBL_VELFAIL.Name = "LBL_VELFAIL"
        Me.LBL_VELFAIL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VELFAIL.Size = New System.Drawing.Size(103, 14)
        Me.LBL_VELFAIL.TabIndex = 19
        Me.LBL_VELFAIL.Text = "Failed Velocity Limit:"
        '
        'LBL_VELNORM
        '
        Me.LBL_VELNORM.AutoSize = True
        Me.LBL_VELNORM.BackColor = System.Drawing.Color.Transparent
        Me.LBL_VELNORM.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBL_VELNORM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBL_VELNORM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBL_VELNORM.Location = New System.Drawing.Point(16, 24)
        Me.LBL_VELNORM.Name = "LBL_VELNORM"
        Me.LBL_VELNORM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBL_VELNORM.Size = New System.Drawing.Size(108, 14)
        Me.LBL_VELNORM.TabIndex = 15
        Me.LBL_VELNORM.Text = "Normal Velocity Limit:"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Size = New System.Drawing.Size(456, 172)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'TB_DEC
        '
        Me.TB_DEC.Controls.Add(Me.FRM_DEC)
        Me.TB_DEC.Location = New System.Drawing.Point(4, 22)
        Me.TB_DEC.Name = "TB_DEC"
        Me.TB_DEC.Size = New System.Drawing.Size(471, 195)
        Me.TB_DEC.TabIndex = 1
        Me.TB_DEC.Text = "Decimals"
        '
        'FRM_DEC
        '
        Me.FRM_DEC.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_DEC.Controls.Add(Me.LST_DEC)
        Me.FRM_DEC.Controls.Add(Me.GRD_DEC)
        Me.FRM_DEC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_DEC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_DEC.Location = New System.Drawing.Point(8, 4)
        Me.FRM_DEC.Name = "FRM_DEC"
        Me.FRM_DEC.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_DEC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_DEC.Size = New System.Drawing.Size(456, 181)
        Me.FRM_DEC.TabIndex = 0
        Me.FRM_DEC.TabStop = False
        Me.FRM_DEC.Text = "Number Of Decimals To Display..."
        '
        'LST_DEC
        '
        Me.LST_DEC.BackColor = System.Drawing.SystemColors.Window
        Me.LST_DEC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LST_DEC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LST_DEC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LST_DEC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LST_DEC.Location = New System.Drawing.Point(152, 72)
        Me.LST_DEC.Name = "LST_DEC"
        Me.LST_DEC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LST_DEC.Size = New System.Drawing.Size(109, 22)
        Me.LST_DEC.TabIndex = 1
        Me.LST_DEC.TabStop = False
        Me.TT.SetToolTip(Me.LST_DEC, "Select A Value From The List")
        Me.LST_DEC.Visible = False
        '
        'GRD_DEC
        '
        Me.GRD_DEC.AllowUserToAddRows = False
        Me.GRD_DEC.AllowUserToDeleteRows = False
        Me.GRD_DEC.AllowUserToResizeColumns = False
        Me.GRD_DEC.AllowUserToResizeRows = False
        Me.GRD_DEC.BackgroundColor = System.Drawing.SystemColors.Window
        Me.GRD_DEC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GRD_DEC.ColumnHeadersHeight = 22
        Me.GRD_DEC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GRD_DEC.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GRD_DEC.Location = New System.Drawing.Point(16, 24)
        Me.GRD_DEC.Name = "GRD_DEC"
        Me.GRD_DEC.RowHeadersVisible = False
        Me.GRD_DEC.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GRD_DEC.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GRD_DEC.Size = New System.Drawing.Size(424, 144)
        Me.GRD_DEC.TabIndex = 2
        Me.TT.SetToolTip(Me.GRD_DEC, "Select A Cell To Edit A Value")
        '
        'TB_PREF
        '
        Me.TB_PREF.Controls.Add(Me.FRM_PREF)
        Me.TB_PREF.Location = New System.Drawing.Point(4, 22)
        Me.TB_PREF.Name = "TB_PREF"
        Me.TB_PREF.Size = New System.Drawing.Size(471, 195)
        Me.TB_PREF.TabIndex = 2
        Me.TB_PREF.Text = "Preference Options"
        '
        'FRM_PREF
        '
        Me.FRM_PREF.BackColor = System.Drawing.SystemColors.Control
        Me.FRM_PREF.Controls.Add(Me.PREF_LST)
        Me.FRM_PREF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRM_PREF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FRM_PREF.Location = New System.Drawing.Point(8, 4)
        Me.FRM_PREF.Name = "FRM_PREF"
        Me.FRM_PREF.Padding = New System.Windows.Forms.Padding(0)
        Me.FRM_PREF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FRM_PREF.Size = New System.Drawing.Size(456, 165)
        Me.FRM_PREF.TabIndex = 0
        Me.FRM_PREF.TabStop = False
        '
        'PREF_LST
        '
        Me.PREF_LST.BackColor = System.Drawing.SystemColors.Window
        Me.PREF_LST.CheckOnClick = True
        Me.PREF_LST.Cursor = System.Windows.Forms.Cursors.Default
        Me.PREF_LST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PREF_LST.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PREF_LST.Location = New System.Drawing.Point(8, 16)
        Me.PREF_LST.Name = "PREF_LST"
        Me.PREF_LST.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PREF_LST.Size = New System.Drawing.Size(437, 139)
        Me.PREF_LST.TabIndex = 0
        Me.TT.SetToolTip(Me.PREF_LST, "Select The Desired Preference Setting")
        '
        'CMD_CLOSE
        '
        Me.CMD_CLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CLOSE.Location = New System.Drawing.Point(330, 232)
        Me.CMD_CLOSE.Name = "CMD_CLOSE"
        Me.CMD_CLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CLOSE.Size = New System.Drawing.Size(157, 25)
        Me.CMD_CLOSE.TabIndex = 13
        Me.CMD_CLOSE.Text = "&Close"
        Me.TT.SetToolTip(Me.CMD_CLOSE, "Click To Exit & Save Changes")
        Me.CMD_CLOSE.UseVisualStyleBackColor = False
        '
        'CMD_CANCEL
        '
        Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
        Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 232)
        Me.CMD_CANCEL.Name = "CMD_CANCEL"
        Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CMD_CANCEL.Size = New System.Drawing.Size(157, 25)
        Me.CMD_CANCEL.TabIndex = 11
        Me.CMD_CANCEL.Text = "Ca&ncel"
        Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Saving Changes")
        Me.CMD_CANCEL.UseVisualStyleBackColor = False
        '
        'SetPref
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(494, 276)
        Me.Controls.Add(Me.CMD_HELP)
        Me.Controls.Add(Me.TB)
        Me.Controls.Add(Me.CMD_CLOSE)
        Me.Controls.Add(Me.CMD_CANCEL)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(6, 99)
        Me.MaximizeBox = False
        Me.Name = "SetPref"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Preference Settings..."
        Me.TB.ResumeLayout(False)
        Me.TB_LIMITS.ResumeLayout(False)
        Me.FRM_CHECK.ResumeLayout(False)
        Me.FRM_CHECK.PerformLayout()
        Me.TB_DEC.ResumeLayout(False)
        Me.FRM_DEC.ResumeLayout(False)
        CType(Me.GRD_DEC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TB_PREF.ResumeLayout(False)
        Me.FRM_PREF.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
