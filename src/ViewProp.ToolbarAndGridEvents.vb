' Handles the grid and button events of a property-table form. Most button handlers first call
' Hide_Edit(1), which writes any open text-box or list editor back into the cell at
' EDIT_ROW/EDIT_COL, and then pass TBL_IDX to a table routine. Shared flags link the handlers:
' CHANGE_MADE controls the save prompts on close and open, PRINTING blocks closing during
' Print_Calc, and APP_CANCEL carries cancellation back from dialogs and file routines. Set_Columns
' saves and restores column widths in a per-table ini file, and Make_Anode_Header builds the anode
' layout whose ST_CODE column the find button searches.
Partial Friend Class ViewProp
	Inherits System.Windows.Forms.Form

#Disable Warning BC42004 ' Variable 'DFLT_W' was previously declared due to default instance creation, and this may lead to unexpected results at run time. Consider rewriting this variable declaration, or qualifying its use.
#Enable Warning BC42004 ' Variable 'DFLT_W' was previously declared due to default instance creation, and this may lead to unexpected results at run time. Consider rewriting this variable declaration, or qualifying its use.
#Disable Warning BC42004 ' Variable 'DFLT_H' was previously declared due to default instance creation, and this may lead to unexpected results at run time. Consider rewriting this variable declaration, or qualifying its use.
#Enable Warning BC42004 ' Variable 'DFLT_H' was previously declared due to default instance creation, and this may lead to unexpected results at run time. Consider rewriting this variable declaration, or qualifying its use.
#Disable Warning BC42004 ' Variable 'DFLT_LEFT' was previously declared due to default instance creation, and this may lead to unexpected results at run time. Consider rewriting this variable declaration, or qualifying its use.
#Enable Warning BC42004 ' Variable 'DFLT_LEFT' was previously declared due to default instance creation, and this may lead to unexpected results at run time. Consider rewriting this variable declaration, or qualifying its use.
#Disable Warning BC42004 ' Variable 'DFLT_TOP' was previously declared due to default instance creation, and this may lead to unexpected results at run time. Consider rewriting this variable declaration, or qualifying its use.
#Enable Warning BC42004 ' Variable 'DFLT_TOP' was previously declared due to default instance creation, and this may lead to unexpected results at run time. Consider rewriting this variable declaration, or qualifying its use.
#Disable Warning BC42004 ' Variable 'EDIT_COL' was previously declared due to default instance creation, and this may lead to unexpected results at run time. Consider rewriting this variable declaration, or qualifying its use.
#Enable Warning BC42004 ' Variable 'EDIT_COL' was previously declared due to default instance creation, and this may lead to unexpected results at run time. Consider rewriting this variable declaration, or qualifying its use.
#Disable Warning BC42004 ' Variable 'EDIT_ROW' was previously declared due to default instance creation, and this may lead to unexpected results at run time. Consider rewriting this variable declaration, or qualifying its use.
#Enable Warning BC42004 ' Variable 'EDIT_ROW' was previously declared due to default instance creation, and this may lead to unexpected results at run time. Consider rewriting this variable declaration, or qualifying its use.

	''' <summary>
	''' Lets the user choose a range of rows with two current-row selections, then confirms it and
	''' calls Lookup_IO with mode 0, the table index, TOP_REC and a fixed file name. Hide_Edit(0)
	''' first discards any open edit instead of saving it.
	''' </summary>
	Public Sub Extract_Record(ByVal IDX As Short)

		'* Save Records As New Table File

		Call Hide_Edit(0)
		Dim P_TABLE As DataGridView
		P_TABLE = GRD_PROP

		Dim TOP_REC As Short, BOT_REC As Short
		TOP_REC = -1
		' Row 0 cannot start a range, because an index of 0 exits here, just as it does for the
		' ending row below.
		If P_TABLE.CurrentRow.Index > 0 Then
			TOP_REC = P_TABLE.CurrentRow.Index
		Else
			Exit Sub
		End If

		Dim TMP_REC As Short
		TMP_REC = TOP_REC

		Dim ANS As MsgBoxResult

		ANS = MsgBox("Select The Ending Record.", MsgBoxStyle.OkCancel, "LantaNia Message...")
		If ANS <> MsgBoxResult.Ok Then
			APP_CANCEL = -1
			Exit Sub
		End If
		APP_CANCEL = 0
		' Polls with DoEvents so the form keeps handling clicks until the current row moves away
		' from TOP_REC. The loop also ends if APP_CANCEL becomes nonzero while those events are
		' handled.
		Do While P_TABLE.CurrentRow.Index = TOP_REC
			If APP_CANCEL Then Exit Do
			System.Windows.Forms.Application.DoEvents()
		Loop
		If APP_CANCEL Then Exit Sub
		If P_TABLE.CurrentRow.Index > 0 Then
			BOT_REC = P_TABLE.CurrentRow.Index
		Else
			Exit Sub
		End If

		' Puts the pair in ascending order. For example, starting on row 7 and then clicking row 3
		' gives TOP_REC 3 and BOT_REC 7.
		If BOT_REC < TOP_REC Then
			TMP_REC = BOT_REC
			BOT_REC = TOP_REC
			TOP_REC = TMP_REC
		End If

		' Str adds a leading space to positive numbers, so the message reads "Records  3 To  7".
		ANS = MsgBox("Save Records " & Str(TOP_REC) & " To " & Str(BOT_REC) & " To A New Table.", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "LantaNia Message...")
		If ANS <> MsgBoxResult.Ok Then Exit Sub

		Dim FILE_NAME As String
		' The output name does not depend on the selection. Each extract goes to NEW_ONE.RPF under
		' PROP_PATH.
		FILE_NAME = PROP_PATH & "NEW_ONE.RPF"
		Call Lookup_IO(0, IDX, TOP_REC, FILE_NAME)

	End Sub

	''' <summary>
	''' Builds the file pattern and description for the table type, picks a default path, and passes
	''' them to File_IO in mode 2. APP_CANCEL = -1 afterwards means the file step was cancelled.
	''' </summary>
	Public Sub Export_Table(ByRef IDX As Short)

		Dim FILE_NAME As String, SAVE_PATH As String, SAVE_TYPE As String, FILE_DESC As String
		Dim STREAM_INFO As Short
		FILE_NAME = ""
		SAVE_PATH = ""
		FILE_DESC = ""
		STREAM_INFO = 1

		' Only IDX 0, 1, 5 and 6 are matched. With STREAM_INFO fixed at 1, each of them gets
		' "*.lst". Any other IDX leaves FILE_NAME empty, and its description is just "Property
		' Table".
		Select Case IDX
			Case 0
				If STREAM_INFO = 1 Then
					FILE_NAME = "*.lst"
				End If
				FILE_DESC = "Pipe "
			Case 1
				If STREAM_INFO = 1 Then
					FILE_NAME = "*.lst"
				End If
				FILE_DESC = "Regulator "
			Case 5
				If STREAM_INFO = 1 Then
					FILE_NAME = "*.lst"
				End If
				FILE_DESC = "Fittings "
			Case 6
				If STREAM_INFO = 1 Then
					FILE_NAME = "*.lst"
				End If
				FILE_DESC = "Relief Valves "
		End Select
		' SAVE_PATH is always empty at this point. The path is therefore PROP_FILE when one is
		' set, and otherwise PROP_PATH plus the pattern, for example PROP_PATH & "*.lst".
		If SAVE_PATH = "" Then
			If PROP_FILE <> "" Then
				SAVE_PATH = PROP_FILE
			Else
				SAVE_PATH = PROP_PATH & FILE_NAME
			End If
		End If
		FILE_DESC = FILE_DESC & "Property Table"
		' The extension comes from the pattern through Get_Ext, so for example "*.lst" supplies
		' the lst filter.
		Call File_IO(2, Get_Ext(FILE_NAME), SAVE_PATH, FILE_DESC, 0)
		If APP_CANCEL = -1 Then Exit Sub

		Select Case IDX
			Case 0
				If STREAM_INFO = 1 Then
				Else
					Exit Sub
				End If
			Case 1
				If STREAM_INFO = 1 Then
				Else
					Exit Sub
				End If
			Case 5
				If STREAM_INFO = 1 Then
				Else
					Exit Sub
				End If
			Case 6
				If STREAM_INFO = 1 Then
				Else
					Exit Sub
				End If
		End Select
		If APP_CANCEL Then Exit Sub
    End Sub

    ''' <summary>
    ''' Sets the frame caption and SPEC, then adds twenty columns one at a time, from REC through
    ''' SPEC. Later code finds these columns by name, so the Name strings matter more than the
    ''' header text.
    ''' </summary>
    Public Sub Make_Anode_Header()
        Dim I_COL As Short
        Dim HEAD_EOL As String
        I_COL = 0
        HEAD_EOL = ""
        FRM_PROP.Text = "Anode Data..."
        SPEC = "PDF_ANODE"
        With GRD_PROP
            ' Setting ColumnCount to I_COL + 1 appends exactly one new column. Columns(I_COL) then
            ' refers to that new column, which is why each block raises the count before naming.
            .ColumnCount = I_COL + 1
            .Columns(I_COL).Name = "REC"
            .Columns(I_COL).HeaderText = "Record No" & HEAD_EOL
            .Columns(I_COL).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' The record-number column stays visible during horizontal scrolling and cannot be
            ' edited.
            .Columns(I_COL).Frozen = True
            .Columns(I_COL).ReadOnly = True
            I_COL = I_COL + 1
            .ColumnCount = I_COL + 1
            .Columns(I_COL).Name = "DISPLAY"
            .Columns(I_COL).HeaderText = "Display" & HEAD_EOL
            I_COL = I_COL + 1
            .ColumnCount = I_COL + 1
            .Columns(I_COL).Name = "ST_CODE"
            .Columns(I_COL).HeaderText = "Size/Type Code" & HEAD_EOL
            I_COL = I_COL + 1
            .ColumnCount = I_COL + 1
            .Columns(I_COL).Name = "MAKE"
            .Columns(I_COL).HeaderText = "Manufacturer" & HEAD_EOL
            I_COL = I_COL + 1
            .ColumnCount = I_COL + 1
            .Columns(I_COL).Name = "ANO_MTRL"
			.Columns(I_COL).HeaderText = "Material" & HEAD_EOL
			I_COL = I_COL + 1
			.ColumnCount = I_COL + 1
			.Columns(I_COL).Name = "WT"
            .Columns(I_COL).HeaderText = "Weight" & HEAD_EOL
            I_COL = I_COL + 1
            .ColumnCount = I_COL + 1
            .Columns(I_COL).Name = "WTUS"
            .Columns(I_COL).HeaderText = "Wt Units" & HEAD_EOL
            I_COL = I_COL + 1
            .ColumnCount = I_COL + 1
            .Columns(I_COL).Name = "D"
            .Columns(I_COL).HeaderText = "Diameter" & HEAD_EOL
            I_COL = I_COL + 1
            .ColumnCount = I_COL + 1
            .Columns(I_COL).Name = "DUS"
            .Columns(I_COL).HeaderText = "D Units" & HEAD_EOL
            I_COL = I_COL + 1
            .ColumnCount = I_COL + 1
            .Columns(I_COL).Name = "L"
            .Columns(I_COL).HeaderText = "Length" & HEAD_EOL
            I_COL = I_COL + 1
            .ColumnCount = I_COL + 1
            .Columns(I_COL).Name = "LUS"
            .Columns(I_COL).HeaderText = "L Units    " & HEAD_EOL
            I_COL = I_COL + 1
            .ColumnCount = I_COL + 1
            .Columns(I_COL).Name = "I"
            .Columns(I_COL).HeaderText = "Current Capacity" & HEAD_EOL
            I_COL = I_COL + 1
            .ColumnCount = I_COL + 1
            .Columns(I_COL).Name = "IUS"
            .Columns(I_COL).HeaderText = "I Cap Units" & HEAD_EOL
            I_COL = I_COL + 1
            .ColumnCount = I_COL + 1
            .Columns(I_COL).Name = "EFF"
            .Columns(I_COL).HeaderText = "Efficiency, %" & HEAD_EOL
            I_COL = I_COL + 1
            .ColumnCount = I_COL + 1
            .Columns(I_COL).Name = "D_RATE"
            .Columns(I_COL).HeaderText = "Dissipation Rate" & HEAD_EOL
            I_COL = I_COL + 1
            .ColumnCount = I_COL + 1
            .Columns(I_COL).Name = "RTUS"
            .Columns(I_COL).HeaderText = "R Units" & HEAD_EOL
            I_COL = I_COL + 1
            .ColumnCount = I_COL + 1
            .Columns(I_COL).Name = "VDP"
            .Columns(I_COL).HeaderText = "Potential, V" & HEAD_EOL
            I_COL = I_COL + 1
            .ColumnCount = I_COL + 1
            .Columns(I_COL).Name = "DESC"
            .Columns(I_COL).HeaderText = "Description" & HEAD_EOL
            I_COL = I_COL + 1
            .ColumnCount = I_COL + 1
            .Columns(I_COL).Name = "REF"
            .Columns(I_COL).HeaderText = "Reference" & HEAD_EOL
            I_COL = I_COL + 1
            .ColumnCount = I_COL + 1
            .Columns(I_COL).Name = "SPEC"
            .Columns(I_COL).HeaderText = "Specification" & HEAD_EOL
        End With

    End Sub

    ''' <summary>
    ''' Close handler. It refuses to close while PRINTING is set; there, answering Cancel sets
    ''' P_CANCEL to -1. It then asks about unsaved changes before calling Me.Close.
    ''' </summary>
    Private Sub _CMD_0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click

		Dim ANS As MsgBoxResult, ID_STR As String

		Call Hide_Edit(1)
		If PRINTING Then
			ANS = MsgBox("Printing Report - Cannot Close At This Time.", MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation, "LantaNia Warning...")
			If ANS = MsgBoxResult.Cancel Then P_CANCEL = -1
			Exit Sub
		End If
		If CHANGE_MADE Then
            ' MsgBoxStyle.OkCancel (1) plus AbortRetryIgnore (2) adds up to 3, which is
            ' YesNoCancel. That is why the answers tested below are Yes, No and Cancel. Cancel
            ' leaves the form open with CHANGE_MADE unchanged.
            ANS = CType(MsgBox("Save Changes To The Property Table.", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, "LantaNia Message..."), MsgBoxResult)
            Select Case ANS
                Case MsgBoxResult.Cancel
                Case MsgBoxResult.Yes
                    Call Lookup_IO(0, TBL_IDX, -1, "")
                    CHANGE_MADE = 0
                    Me.Close()
                    Exit Sub
                Case MsgBoxResult.No
                    CHANGE_MADE = 0
                    Me.Close()
                    Exit Sub
            End Select
        Else
			Me.Close()
			Exit Sub
		End If
	End Sub

	''' <summary>
	''' Fits the frame and the close button to the form's new size, and does nothing while the form
	''' is minimized.
	''' </summary>
	Private Sub ViewProp_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize

		Dim FRM_MARGIN As Short
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		FRM_MARGIN = FRM_PROP.Left
		' FRM_PROP.Left is used as the margin on the left, the right and the bottom. The height
		' subtracts the menu, twice the vertical border, the button height, the frame's top and a
		' fixed 21 pixels, so the button fits underneath the frame.
		FRM_PROP.Height = Me.Height - (WIN_MENU + WIN_BWIDTH_Y * 2 + CMD_CLOSE.Height + FRM_PROP.Top) - FRM_MARGIN - 21
		CMD_CLOSE.Top = FRM_PROP.Top + FRM_PROP.Height + 8
		FRM_PROP.Width = Me.Width - FRM_MARGIN * 2 - (WIN_BWIDTH_X + WIN_3D_X) * 2
		CMD_CLOSE.Width = FRM_PROP.Width

	End Sub

	''' <summary>
	''' Maps IDX to a table name and uses it to build the ini path. STYLE 2 saves the widths, 1
	''' loads them, and 0 resets every column to visible and auto-sized. An IDX outside 0 to 9 exits
	''' without any change.
	''' </summary>
	Public Sub Set_Columns(ByVal IDX As Short, ByVal STYLE As Short)

		Dim ID_STR As String
		Select Case IDX
			Case 0
				ID_STR = "pipe"
			Case 5
				ID_STR = "fitting"
			Case 3
				ID_STR = "valve"
			Case 1
				ID_STR = "regulator"
			Case 6
				ID_STR = "relief"
			Case 7
				ID_STR = "meter"
			Case 8
				ID_STR = "efv"
			Case 2
				ID_STR = "compressor"
			Case 4
				ID_STR = "well"
            Case 9
                ID_STR = "anode"
            Case Else
                Exit Sub
		End Select
        ' For example, IDX 9 gives INI_PATH & Me.Name & "_anode.ini", so each table type keeps its
        ' own width file.
        ID_STR = INI_PATH & Me.Name & "_" & ID_STR & ".ini"

        Dim COL_WIDTH As Short
        Dim F_NUM As Integer, I_COL As Short
        Select Case STYLE
            ' Writes one line per column, using 0 for a hidden column. On Error Resume Next skips
            ' any file error, so a failed save gives no message.
            Case 2
                On Error Resume Next
                F_NUM = FreeFile()
                FileOpen(F_NUM, ID_STR, OpenMode.Output)
                With GRD_PROP
                    For I_COL = 0 To .ColumnCount - 1
                        If .Columns(I_COL).Visible Then
                            COL_WIDTH = .Columns(I_COL).Width
                        Else
                            COL_WIDTH = 0
                        End If
                        PrintLine(F_NUM, COL_WIDTH)
                    Next I_COL
                End With
                FileClose(F_NUM)
                On Error GoTo 0

            ' Reads the widths back in column order. Because errors are ignored, a file with fewer
            ' lines than the grid has columns does not raise an error.
            Case 1
                If File_Ck(ID_STR, 0) Then
                    On Error Resume Next
                    F_NUM = FreeFile()
                    FileOpen(F_NUM, ID_STR, OpenMode.Input)
                    With GRD_PROP
                        For I_COL = 0 To .ColumnCount - 1
                            Input(F_NUM, COL_WIDTH)
                            ' A stored 0 hides the column, except for column 0, which is
                            ' auto-sized instead; the first column therefore always stays visible.
                            If COL_WIDTH = 0 Then
                                If I_COL Then
                                    .Columns(I_COL).Visible = 0
                                Else
                                    .AutoResizeColumn(I_COL)
                                End If
                            Else
                                .Columns(I_COL).Visible = -1
                                .Columns(I_COL).Width = COL_WIDTH
                            End If
                        Next I_COL
                    End With
                    FileClose(F_NUM)
                    On Error GoTo 0
                Else
                    ' With no ini file, this gives the same result as STYLE 0.
                    With GRD_PROP
                        For I_COL = 0 To .ColumnCount - 1
                            .Columns(I_COL).Visible = -1
                            .AutoResizeColumn(I_COL)
                        Next I_COL
                    End With
                End If
            Case 0
                With GRD_PROP
                    For I_COL = 0 To .ColumnCount - 1
                        .Columns(I_COL).Visible = -1
                        .AutoResizeColumn(I_COL)
                    Next I_COL
                End With
            Case Else
        End Select

    End Sub

	''' <summary>
	''' Closes the in-place editor. A nonzero SAVE_OK writes its text back into the grid, and a zero
	''' SAVE_OK restores OLD_VAL into the editor. Both editors are then hidden and CHANGE_MADE is
	''' set from this call.
	''' </summary>
	Public Sub Hide_Edit(ByRef SAVE_OK As Short)

		On Error Resume Next
		' Resetting HILIT_COL here is why the header right-click handler stores its column only
		' after it calls this method.
		HILIT_COL = 99
		Dim EDIT_CHG As Short
		EDIT_CHG = 0

		On Error Resume Next
		' Nothing is written unless FORM_SAVE_OK is also nonzero. The text box DAT_PROP takes
		' priority over the list LST_PROP. If neither is visible, the method exits with
		' CHANGE_MADE unchanged.
		If SAVE_OK Then
			If FORM_SAVE_OK Then
				With GRD_PROP
					If DAT_PROP.Visible Then
						.Rows(EDIT_ROW).Cells(EDIT_COL).Value = MakeStr(DAT_PROP.Text)
						EDIT_CHG = 1
					ElseIf LST_PROP.Visible Then
						.Rows(EDIT_ROW).Cells(EDIT_COL).Value = MakeStr(LST_PROP.Text)
						EDIT_CHG = 1
					Else
						Exit Sub
					End If
				End With
				' For table 0, an edit to OD or WALL_T calls Update_ID for that row, because
				' another value in the row depends on them. The edited column is then auto-sized
				' to fit the new text.
				If TBL_IDX = 0 Then
					If EDIT_ROW > -1 And EDIT_ROW <= GRD_PROP.RowCount Then
						If EDIT_COL > -1 And EDIT_COL <= GRD_PROP.ColumnCount Then
							Select Case GRD_PROP.Columns(EDIT_COL).Name
								Case "OD", "WALL_T"
									Call Update_ID(EDIT_ROW)
								Case "MATERIAL"
							End Select
							GRD_PROP.AutoResizeColumn(EDIT_COL)
						End If
					End If
				End If
			End If
		Else
			' Cancel path. Puts OLD_VAL back into whichever editor is showing, using Set_List for
			' the list.
			If DAT_PROP.Visible Then
				DAT_PROP.Text = OLD_VAL
			Else
				Call Set_List(LST_PROP, OLD_VAL)
			End If
		End If
		LST_PROP.Visible = False
		DAT_PROP.Visible = False
		' EDIT_CHG is 1 only when a value was written back above. Any other path that reaches this
		' line sets CHANGE_MADE to 0.
		CHANGE_MADE = EDIT_CHG
		On Error GoTo 0

	End Sub

	''' <summary>
	''' Gives every editable cell the typing hint as its tooltip each time the cell is formatted.
	''' The late-bound Object access lets this run on any grid that raises the event.
	''' </summary>
	Private Sub GRD_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GRD_PROP.CellFormatting

		Dim CELL_PROP As Object
		CELL_PROP = sender.ROWS(e.RowIndex).CELLS(e.ColumnIndex)
		If CELL_PROP.readonly = False Then CELL_PROP.TOOLTIPTEXT = "Click In A Data Cell To Type A Value"

	End Sub

	''' <summary>
	''' Commits the edit first, because Hide_Edit resets HILIT_COL. A right-click on a header then
	''' records that column index in HILIT_COL.
	''' </summary>
	Private Sub GRD_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GRD_PROP.ColumnHeaderMouseClick

		Call Hide_Edit(1)
		Select Case e.Button
			Case System.Windows.Forms.MouseButtons.Right
				HILIT_COL = e.ColumnIndex
		End Select

	End Sub

	''' <summary>
	''' Marking Return as handled stops the grid from moving to the next row, so the KeyPress
	''' handler can open the editor for the current cell. Tab is matched but has no action.
	''' </summary>
	Private Sub GRD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GRD_PROP.KeyDown

		Select Case e.KeyCode
			Case System.Windows.Forms.Keys.Tab
			Case System.Windows.Forms.Keys.Return
				e.Handled = True
		End Select

	End Sub

	Private Sub GRD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GRD_PROP.KeyPress

		If LOCKED Then
			Beep()
		Else
			' Asc of the Enter character is 13, the same value as Keys.Enter. When the table is
			' not LOCKED, Enter opens the editor for the current cell through Grid_Edit_Style;
			' when LOCKED is set, every key press beeps.
			Select Case Asc(e.KeyChar)
				Case System.Windows.Forms.Keys.Enter
					Call Grid_Edit_Style(GRD_PROP, DAT_PROP, LST_PROP)
					e.Handled = True
			End Select
		End If

	End Sub

	Private Sub GRD_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles GRD_PROP.Scroll

		' Any scroll commits and hides the open editor.
		Call Hide_Edit(1)

	End Sub

	''' <summary>
	''' Sizes the form to fill the client area of the main LantaNia form, placed at 0,0.
	''' </summary>
	Private Sub _IMG_0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_MAX.Click

		Call Hide_Edit(1)

		Me.Left = 0
		Me.Top = 0
		Me.Width = My.Forms.LantaNia.ClientRectangle.Width
		Me.Height = My.Forms.LantaNia.ClientRectangle.Height

	End Sub

	Private Sub _IMG_1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_MIN.Click

		Dim I As Short

		Call Hide_Edit(1)
		I = -1
		' Restores the stored default position and size from DFLT_TOP, DFLT_LEFT, DFLT_W and
		' DFLT_H.
		Me.Top = DFLT_TOP
		Me.Left = DFLT_LEFT
		Me.Width = DFLT_W
		Me.Height = DFLT_H
		I = 0

	End Sub

	Private Sub _IMG_2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_FIND.Click
		Call Hide_Edit(1)

		' Sets the shared search state before opening FindValue as a modal dialog. The search uses
		' the ST_CODE column and starts at the current row.
		SEARCH_FORM = Me
		SEARCH_TABLE = GRD_PROP
        SEARCH_COL = GRD_PROP.Columns("ST_CODE").Index
		SEARCH_REC = GRD_PROP.CurrentCell.RowIndex

		FindValue.FRM.Text = "Size/Type Code..."
        FindValue.ShowDialog()
	End Sub

	Private Sub IMG_EXTRACT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_EXTRACT.Click

		Call Hide_Edit(1)
		Call Extract_Record(TBL_IDX)

	End Sub

	''' <summary>
	''' A nonzero APP_CANCEL after the SetPrint dialog skips printing.
	''' </summary>
	Private Sub IMG_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_PRINT.Click

		Call Hide_Edit(1)
        SetPrint.ShowDialog()
        If APP_CANCEL Then Exit Sub

        ' PRINTING stays 1 for as long as Print_Calc runs, and during that time the close handler
        ' refuses to close the form.
        PRINTING = 1
        Call Print_Calc(Me)
        PRINTING = 0
    End Sub

	''' <summary>
	''' Prints only when Do_Print_Vars returns true. Print_Handler is attached to PRINT_DOC only for
	''' this one Print call.
	''' </summary>
	Public Sub Print_Start()
		If Do_Print_Vars() Then
			' Any exception from Print is caught and dropped, so the handler is still removed
			' afterwards.
			AddHandler PRINT_DOC.PrintPage, New System.Drawing.Printing.PrintPageEventHandler(AddressOf Print_Handler)
			Try
				PRINT_DOC.Print()
			Catch EX As System.Exception
			End Try
			' A new delegate for the same method and target is equal to the one added, so this
			' removes the handler attached above.
			RemoveHandler PRINT_DOC.PrintPage, New System.Drawing.Printing.PrintPageEventHandler(AddressOf Print_Handler)
		End If
	End Sub

	''' <summary>
	''' Offers to save unsaved changes (the same 3 = YesNoCancel style), then reloads the table with
	''' Lookup_IO mode 1 and clears CHANGE_MADE. Cancel stops before the reload, and No reloads
	''' without saving.
	''' </summary>
	Private Sub IMG_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_OPEN.Click

		Dim ANS As MsgBoxResult

		Call Hide_Edit(1)
		If CHANGE_MADE Then
			ANS = MsgBox("Save Changes To Property Table.", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, "LantaNia Message...")
			Select Case ANS
				Case MsgBoxResult.Cancel
					Exit Sub
				Case MsgBoxResult.Yes
					Call Lookup_IO(0, TBL_IDX, -1, "")
			End Select
		End If
		Call Lookup_IO(1, TBL_IDX, -1, "")
		CHANGE_MADE = 0

	End Sub

	''' <summary>
	''' Saves with Lookup_IO mode 2 and clears CHANGE_MADE only when APP_CANCEL comes back 0. A
	''' cancelled save keeps the close and open prompts active.
	''' </summary>
	Private Sub IMG_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_SAVE.Click

		Call Hide_Edit(1)
		Call Lookup_IO(2, TBL_IDX, 1, "")
		If APP_CANCEL = 0 Then CHANGE_MADE = 0

	End Sub

	Private Sub IMG_SETNO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

		Call Hide_Edit(1)
		Call Swap_Yes()

	End Sub

	Private Sub IMG_ADD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_ADD.Click

		Call Hide_Edit(1)
		Call Add_Record(0)

	End Sub

	Private Sub IMG_INSERT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_INSERT.Click

		Call Hide_Edit(1)
		Call Add_Record(1)

	End Sub

	Private Sub IMG_DEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_DEL.Click

		Call Hide_Edit(1)
		Call Del_Record()

	End Sub

	Private Sub IMG_SWAPYN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

		Call Hide_Edit(1)
		Call Swap_YesNo()

	End Sub

	''' <summary>
	''' Resets every column to visible and auto-sized. For TBL_IDX 5, which Set_Columns maps to
	''' fitting, it then hides MAX_ID, MIN_ID, SIZE_GRP and SIZE_TYPE again.
	''' </summary>
	Private Sub IMG_SETDEFW_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_SETDEFW.Click

		Call Hide_Edit(1)
		Call Set_Columns(TBL_IDX, 0)
		If TBL_IDX = 5 Then
			GRD_PROP.Columns("MAX_ID").Visible = 0
			GRD_PROP.Columns("MIN_ID").Visible = 0
			GRD_PROP.Columns("SIZE_GRP").Visible = 0
			GRD_PROP.Columns("SIZE_TYPE").Visible = 0
		End If

	End Sub

	Private Sub IMG_MOVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_MOVE.Click

		Call Hide_Edit(1)
		Call Move_Record()

	End Sub

	Private Sub IMG_SETCOLS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_SETCOLS.Click

		Call Hide_Edit(1)
        COL_SET = 40
		SEARCH_FORM = Me
        SEARCH_TABLE = GRD_PROP
        SetColumns.ShowDialog()

    End Sub

	Private Sub IMG_MERGE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_MERGE.Click

		Call Hide_Edit(1)
		Call Merge_Table(TBL_IDX)

	End Sub

	Private Sub IMG_CURRENT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_CURRENT.Click

		Call Hide_Edit(1)
		Call Set_Current(TBL_IDX)

	End Sub

	Private Sub IMG_SPEC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_SPEC.Click

		Call Hide_Edit(1)
		Call View_Spec(TBL_IDX)

	End Sub

	Private Sub IMG_COPY_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_COPY.Click

		Call Hide_Edit(1)
		Call Save_To_Clipboard()

	End Sub

	Private Sub IMG_PASTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_PASTE.Click

		Call Hide_Edit(1)
		Call Paste_From_Clipboard(TBL_IDX)

	End Sub

	Private Sub IMG_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_HELP.Click

		Call Hide_Edit(1)
        Call Show_Help_PDF(Me.Name)

    End Sub

	Private Sub IMG_EXPORT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IMG_EXPORT.Click

		Call Hide_Edit(1)
		' Export_Table takes its index ByRef, so the shared TBL_IDX itself is passed in.
		Call Export_Table(TBL_IDX)

	End Sub

End Class
