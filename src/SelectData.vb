<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class SelectData
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Shows a grid of reference values and hands the chosen value back through shared globals
	''' rather than a return value. On load it reads SET_SELECT_VAL and SET_SELECT_STYLE, builds the
	''' grid and calls Match_Value. Apply sets APP_CANCEL to 0 and writes the box text and unit into
	''' SET_SELECT_VAL and SET_SELECT_UNIT, while Cancel sets APP_CANCEL to -1, so the caller must
	''' check APP_CANCEL after the form closes. Temperature adjustment passes the current row to
	''' CalcPeTAdj through the PETEMP globals. The form's position is restored on load and saved on
	''' close under FORMNO.
	''' </summary>
	Private HILIT_IDX As Short
	Private CLICK_OK As Short
	Private LAST_UNITS As String

	Private X_FRMT As String
	Private X_FACT As Single
	Private X_UNITS As String

	Private X_TEMP As String
	Private X_TEMP_2 As String
	Private X_TUS As String

	Private SELECT_VAL As Single
	Private SELECT_ROW As Short
	Private SELECT_COL As Short

	Private Const BUFFER As String = "    "
	''' <summary>
	''' The same slot number is passed to Place_Form and Save_Form, so the form reopens where it was
	''' last saved.
	''' </summary>
	Private Const FORMNO As Short = 21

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
	Public WithEvents CMD_COPY As System.Windows.Forms.Button
	Public WithEvents CMD_PRINT As System.Windows.Forms.Button
	Public WithEvents CMD_TADJ As System.Windows.Forms.Button
	Public WithEvents DAT As System.Windows.Forms.TextBox
	Public WithEvents UNIT_LST As System.Windows.Forms.ComboBox
	Public WithEvents LBL As System.Windows.Forms.Label
	Public WithEvents FRM As System.Windows.Forms.GroupBox
	Public WithEvents CMD_CANCEL As System.Windows.Forms.Button
	Public WithEvents CMD_APPLY As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SelectData))
		Me.TT = New System.Windows.Forms.ToolTip(Me.components)
		Me.CMD_HELP = New System.Windows.Forms.Button()
		Me.CMD_COPY = New System.Windows.Forms.Button()
		Me.CMD_PRINT = New System.Windows.Forms.Button()
		Me.CMD_TADJ = New System.Windows.Forms.Button()
		Me.DAT = New System.Windows.Forms.TextBox()
		Me.UNIT_LST = New System.Windows.Forms.ComboBox()
		Me.CMD_CANCEL = New System.Windows.Forms.Button()
		Me.CMD_APPLY = New System.Windows.Forms.Button()
		Me.FRM = New System.Windows.Forms.GroupBox()
		Me.GRD = New System.Windows.Forms.DataGridView()
		Me.LBL = New System.Windows.Forms.Label()
		Me.FRM.SuspendLayout()
		CType(Me.GRD, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout
		'
		'CMD_HELP
		'
		Me.CMD_HELP.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_HELP.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_HELP.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CMD_HELP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_HELP.Location = New System.Drawing.Point(171, 256)
		Me.CMD_HELP.Name = "CMD_HELP"
		Me.CMD_HELP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_HELP.Size = New System.Drawing.Size(159, 25)
		Me.CMD_HELP.TabIndex = 6
		Me.CMD_HELP.Text = "&Help"
		Me.TT.SetToolTip(Me.CMD_HELP, "Click To View Help Information For This Screen")
		Me.CMD_HELP.UseVisualStyleBackColor = false
		'
		'CMD_COPY
		'
		Me.CMD_COPY.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_COPY.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_COPY.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CMD_COPY.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_COPY.Location = New System.Drawing.Point(252, 228)
		Me.CMD_COPY.Name = "CMD_COPY"
		Me.CMD_COPY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_COPY.Size = New System.Drawing.Size(240, 25)
		Me.CMD_COPY.TabIndex = 4
		Me.CMD_COPY.Text = "Copy To Clip&board"
		Me.TT.SetToolTip(Me.CMD_COPY, "Click To Copy The Contents Of The List To The Clipboard")
		Me.CMD_COPY.UseVisualStyleBackColor = false
		'
		'CMD_PRINT
		'
		Me.CMD_PRINT.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_PRINT.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_PRINT.Enabled = false
		Me.CMD_PRINT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CMD_PRINT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_PRINT.Location = New System.Drawing.Point(8, 228)
		Me.CMD_PRINT.Name = "CMD_PRINT"
		Me.CMD_PRINT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_PRINT.Size = New System.Drawing.Size(240, 25)
		Me.CMD_PRINT.TabIndex = 3
		Me.CMD_PRINT.Text = "&Print"
		Me.TT.SetToolTip(Me.CMD_PRINT, "Click To Print")
		Me.CMD_PRINT.UseVisualStyleBackColor = false
		'
		'CMD_TADJ
		'
		Me.CMD_TADJ.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_TADJ.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_TADJ.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CMD_TADJ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_TADJ.Location = New System.Drawing.Point(376, 183)
		Me.CMD_TADJ.Name = "CMD_TADJ"
		Me.CMD_TADJ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_TADJ.Size = New System.Drawing.Size(147, 25)
		Me.CMD_TADJ.TabIndex = 4
		Me.CMD_TADJ.Text = "Adjust For &Temperature"
		Me.TT.SetToolTip(Me.CMD_TADJ, "Click To Adjust Value For Temperature")
		Me.CMD_TADJ.UseVisualStyleBackColor = false
		Me.CMD_TADJ.Visible = false
		'
		'DAT
		'
		Me.DAT.AcceptsReturn = true
		Me.DAT.BackColor = System.Drawing.Color.Yellow
		Me.DAT.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DAT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.DAT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DAT.Location = New System.Drawing.Point(108, 184)
		Me.DAT.MaxLength = 0
		Me.DAT.Multiline = true
		Me.DAT.Name = "DAT"
		Me.DAT.ReadOnly = true
		Me.DAT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DAT.Size = New System.Drawing.Size(89, 22)
		Me.DAT.TabIndex = 2
		Me.DAT.TabStop = false
		Me.TT.SetToolTip(Me.DAT, "Calculated Value")
		'
		'UNIT_LST
		'
		Me.UNIT_LST.BackColor = System.Drawing.SystemColors.Window
		Me.UNIT_LST.Cursor = System.Windows.Forms.Cursors.Default
		Me.UNIT_LST.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.UNIT_LST.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.UNIT_LST.ForeColor = System.Drawing.SystemColors.WindowText
		Me.UNIT_LST.Location = New System.Drawing.Point(200, 184)
		Me.UNIT_LST.Name = "UNIT_LST"
		Me.UNIT_LST.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.UNIT_LST.Size = New System.Drawing.Size(169, 22)
		Me.UNIT_LST.TabIndex = 3
		Me.TT.SetToolTip(Me.UNIT_LST, "Dimensional Units - Select A Unit From The List")
		'
		'CMD_CANCEL
		'
		Me.CMD_CANCEL.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_CANCEL.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_CANCEL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CMD_CANCEL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_CANCEL.Location = New System.Drawing.Point(8, 256)
		Me.CMD_CANCEL.Name = "CMD_CANCEL"
		Me.CMD_CANCEL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_CANCEL.Size = New System.Drawing.Size(159, 25)
		Me.CMD_CANCEL.TabIndex = 5
		Me.CMD_CANCEL.Text = "Ca&ncel"
		Me.TT.SetToolTip(Me.CMD_CANCEL, "Click To Exit Without Applying The Selected Value")
		Me.CMD_CANCEL.UseVisualStyleBackColor = false
		'
		'CMD_APPLY
		'
		Me.CMD_APPLY.BackColor = System.Drawing.SystemColors.Control
		Me.CMD_APPLY.Cursor = System.Windows.Forms.Cursors.Default
		Me.CMD_APPLY.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.CMD_APPLY.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CMD_APPLY.Location = New System.Drawing.Point(334, 256)
		Me.CMD_APPLY.Name = "CMD_APPLY"
		Me.CMD_APPLY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CMD_APPLY.Size = New System.Drawing.Size(159, 25)
		Me.CMD_APPLY.TabIndex = 7
		Me.CMD_APPLY.Text = "&Apply"
		Me.TT.SetToolTip(Me.CMD_APPLY, "Click To Exit & Apply The Selected Value")
		Me.CMD_APPLY.UseVisualStyleBackColor = false
		'
		'FRM
		'
		Me.FRM.BackColor = System.Drawing.SystemColors.Control
		Me.FRM.Controls.Add(Me.GRD)
		Me.FRM.Controls.Add(Me.CMD_TADJ)
		Me.FRM.Controls.Add(Me.DAT)
		Me.FRM.Controls.Add(Me.UNIT_LST)
		Me.FRM.Controls.Add(Me.LBL)
		Me.FRM.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.FRM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FRM.Location = New System.Drawing.Point(8, 4)
		Me.FRM.Name = "FRM"
		Me.FRM.Padding = New System.Windows.Forms.Padding(0)
		Me.FRM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FRM.Size = New System.Drawing.Size(648, 217)
		Me.FRM.TabIndex = 0
		Me.FRM.TabStop = false
		'
		'GRD
		'
		Me.GRD.AllowUserToAddRows = false
		Me.GRD.AllowUserToDeleteRows = false
		Me.GRD.AllowUserToResizeRows = false
		Me.GRD.BackgroundColor = System.Drawing.SystemColors.Window
		Me.GRD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.GRD.ColumnHeadersHeight = 22
		Me.GRD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
		Me.GRD.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
		Me.GRD.Location = New System.Drawing.Point(16, 16)
		Me.GRD.MultiSelect = false
		Me.GRD.Name = "GRD"
		Me.GRD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
		Me.GRD.Size = New System.Drawing.Size(449, 161)
		Me.GRD.StandardTab = true
		Me.GRD.TabIndex = 0
		'
		'LBL
		'
		Me.LBL.AutoSize = true
		Me.LBL.BackColor = System.Drawing.SystemColors.Control
		Me.LBL.Cursor = System.Windows.Forms.Cursors.Default
		Me.LBL.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.LBL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LBL.Location = New System.Drawing.Point(14, 188)
		Me.LBL.Name = "LBL"
		Me.LBL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LBL.Size = New System.Drawing.Size(82, 14)
		Me.LBL.TabIndex = 1
		Me.LBL.Text = "Selected Value:"
		'
		'SelectData
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7!, 14!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(710, 300)
		Me.ControlBox = false
		Me.Controls.Add(Me.CMD_HELP)
		Me.Controls.Add(Me.CMD_COPY)
		Me.Controls.Add(Me.CMD_PRINT)
		Me.Controls.Add(Me.FRM)
		Me.Controls.Add(Me.CMD_CANCEL)
		Me.Controls.Add(Me.CMD_APPLY)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(168, 186)
		Me.Name = "SelectData"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = false
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Data Box Selection..."
		Me.FRM.ResumeLayout(false)
		Me.FRM.PerformLayout
		CType(Me.GRD, System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(false)

End Sub
	Friend WithEvents GRD As System.Windows.Forms.DataGridView
#End Region 

	Private Sub CMD_APPLY_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_APPLY.Click
		' Zero marks an applied value. The text is copied as shown, so it includes any temperature
		' adjustment already placed in DAT.
		APP_CANCEL = 0
		SET_SELECT_VAL = DAT.Text
		SET_SELECT_UNIT = UNIT_LST.Text
		Me.Close()
	End Sub

	Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
		' Minus one tells the caller to ignore the selection. SET_SELECT_VAL and SET_SELECT_UNIT
		' are left untouched.
		APP_CANCEL = -1
		Me.Close()
	End Sub

	Private Sub CMD_COPY_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_COPY.Click
		Copy_Clipboard()
	End Sub

	Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
		Show_Help_PDF(Me.Name)
	End Sub

	Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click

	End Sub

	Private Sub CMD_TADJ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_TADJ.Click
		Dim tmp1 As Double

		' CSng limits the cell value to Single precision even though tmp1 is a Double.
		tmp1 = CSng(GRD.CurrentRow.Cells(1).Value)
		PETEMP_VAL_1 = Format(tmp1 / Calc_Fact("PUS", UNIT_LST.Text, 0), X_FRMT)
		PETEMP_VAL_2 = MakeStr(GRD.CurrentRow.Cells(2).Value)
		PETEMP_UNIT = UNIT_LST.Text
		PETEMP_TVAL_1 = X_TEMP
		PETEMP_TVAL_2 = X_TEMP_2
		PETEMP_TUNIT = X_TUS
		' The adjustment dialog sets APP_CANCEL itself, so the test below reads its outcome. DAT
		' changes only when that dialog was applied.
		CalcPeTAdj.ShowDialog()
		If APP_CANCEL = 0 Then DAT.Text = PETEMP_VAL_1

	End Sub

	Private Sub DAT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT.Enter

	End Sub

	Private Sub SelectData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		Call Place_Form(Me, FORMNO, 0.5, 0.5, 0, 1)

		' The flag is reset here because an earlier use of the dialog may have left it at -1.
		APP_CANCEL = 0
		CLICK_OK = 0

		' SELECT_VAL keeps a numeric copy, while DAT shows the caller's text unchanged.
		SELECT_VAL = CVal(SET_SELECT_VAL)
		DAT.Text = SET_SELECT_VAL
		' A negative style locks the unit list, so the value can only be returned in its given
		' unit.
		If SET_SELECT_STYLE < 0 Then
			UNIT_LST.Enabled = False
		Else
			UNIT_LST.Enabled = True
		End If
		DAT.BackColor = Set_VB_Color(8454143)
		CMD_TADJ.Visible = False

		' The grid is filled before Match_Value is called.
		Call Make_Grid()
		Call Match_Value()

		Enable_Help_CMD(Me.Name, CMD_HELP)

	End Sub

	Private Sub SelectData_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

		' This runs on every repaint, so CLICK_OK stays 1 once the form has been drawn. Load
		' resets it to 0.
		CLICK_OK = 1

	End Sub

	Private Sub SelectData_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize

		Dim tmp1, tmp2 As Single

		If Me.WindowState = FormWindowState.Minimized Then Exit Sub

		' If the form is made very small, some sizes come out negative. Any assignment that fails
		' is skipped and the rest still run.
		On Error Resume Next

		tmp1 = Me.Width
		tmp2 = Me.Height
		With FRM
			' For example, a form 710 wide gives a frame 678 wide and a grid 654 wide.
			.Width = tmp1 - 32
			.Height = tmp2 - 118
		End With
		With GRD
			.Width = FRM.Width - 24
			.Height = FRM.Height - 56
		End With
		LBL.Top = FRM.Height - 29
		With DAT
			.Top = FRM.Height - 33
			UNIT_LST.Top = .Top
			CMD_TADJ.Top = .Top - 1
		End With

		With CMD_PRINT
			.Top = tmp2 - 111
			' Print and Copy split the frame width, with a 4-pixel gap. A 678 frame gives each
			' button 337, and Copy starts 341 to the right of Print.
			.Width = (FRM.Width - 4) / 2
			CMD_COPY.Top = .Top
			CMD_COPY.Left = .Left + .Width + 4
			CMD_COPY.Width = .Width
		End With

		With CMD_CANCEL
			.Top = CMD_PRINT.Top + 28
			' Three buttons share the row. (678 - 8) / 3 = 223.3, which becomes 223 when assigned
			' to the integer Width.
			.Width = (FRM.Width - 8) / 3
			CMD_HELP.Top = .Top
			CMD_HELP.Left = .Left + .Width + 4
			CMD_HELP.Width = .Width - 1
			CMD_APPLY.Top = .Top
			CMD_APPLY.Left = CMD_HELP.Left + .Width + 4
			CMD_APPLY.Width = .Width - 1
		End With

		On Error GoTo 0

	End Sub

	Private Sub SelectData_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

		Call Save_Form(Me, FORMNO, 0, 1)

	End Sub

End Class
