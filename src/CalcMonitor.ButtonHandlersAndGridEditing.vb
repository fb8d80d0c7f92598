Imports vb = Microsoft.VisualBasic

Partial Friend Class CalcMonitor
	Inherits System.Windows.Forms.Form
	
#Region "Windows Form Designer generated code "
#End Region 

''' <summary>
''' Late-bound handler that uses row and column members through Object. Clicking a fixed row calls
''' Hilit_Row with 1 and stops. Otherwise it records the current row and column, commits any open
''' editor with Hide_Edit(1), then puts the recorded position back. It returns early on a fixed
''' column.
''' </summary>
Private Sub Grid_Edit(ByVal GRD As Object)
	Dim COL As Short
	Dim ROW_NUM As Short
	
    With GRD
		If .MouseRow < .FixedRows Then
            Hilit_Row(GRD, CShort(1))
            Exit Sub
		Else
            Hilit_Row(GRD, CShort(0))
            ROW_NUM = .row
			COL = .COL
            Hide_Edit(CShort(1))
            .row = ROW_NUM
			.COL = COL
			If .MouseCol < .FixedCols Then Exit Sub
            ' A cell whose back colour converts to the OLE value &HFFFF is not opened for editing.
            If System.Drawing.ColorTranslator.ToOle(.CellBackColor) = &HFFFF Then Exit Sub
		End If
	End With
End Sub

''' <summary>
''' Both grids are switched to full-row selection, whichever grid or flag is passed in.
''' </summary>
Sub Hilit_Row(ByVal GRD As Object, ByRef CLEAR_ONLY As Short)
    GRD_LIMITS.SelectionMode = DataGridViewSelectionMode.FullRowSelect
    GRD_REQS.SelectionMode = DataGridViewSelectionMode.FullRowSelect
End Sub

''' <summary>
''' Return commits the editor and Escape discards it. The local CANCEL_OK hides the form field of
''' the same name, so the form's value is never touched here. Keys.Return is compared with the
''' character code, which matches 13.
''' </summary>
Private Sub EDIT_LST_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
    Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
	Dim CANCEL_OK As Short
	
    CHANGE_MADE = 1
	Select Case KeyAscii
		Case System.Windows.Forms.Keys.Return
			' Zeroing the code makes the lines below set Handled, so Return is swallowed. Escape
			' keeps its code and is passed on.
			KeyAscii = 0
            CANCEL_OK = 1
            Hide_Edit(CANCEL_OK)
        Case System.Windows.Forms.Keys.Escape
            CANCEL_OK = 0
            Hide_Edit(CANCEL_OK)
	End Select
	
    eventArgs.KeyChar = Chr(KeyAscii)
    If KeyAscii = 0 Then eventArgs.Handled = True
End Sub

''' <summary>
''' Picking an entry from the list commits it straight away, with no Return needed.
''' </summary>
Private Sub EDIT_LST_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs)
    Dim CANCEL_OK As Short
	
    CANCEL_OK = 1
    Hide_Edit(CANCEL_OK)
End Sub

''' <summary>
''' Stores the cell's indices for Hide_Edit and overlays the editor on the cell. Cell coordinates
''' are relative to the grid, so the grid's Left and Top are added: a cell at (40,22) in a grid at
''' (10,100) puts the editor at (50,122). Only the width is matched, not the height. STYLE 0 selects
''' the matching list entry through Set_List, and STYLE 1 loads the trimmed cell text.
''' </summary>
Sub Place_Edit(ByVal GRD As DataGridView, ByRef GRD_CELL As DataGridViewCell, ByRef EDIT_DAT As System.Windows.Forms.Control, ByRef STYLE As Short)
    With GRD_CELL
        EDIT_ROW = .RowIndex
        EDIT_COL = .ColumnIndex

        ' Passing True returns only the visible part of the cell. For a cell scrolled out of view
        ' the rectangle is empty, so the editor lands on the grid's corner with zero width.
        Dim celldetails As Rectangle = GRD.GetCellDisplayRectangle(EDIT_COL, EDIT_ROW, True)

        With EDIT_DAT
            ' Positioning errors are ignored so that the editor is still filled, shown and
            ' focused.
            On Error Resume Next
            .Left = celldetails.Location.X + GRD.Left
            .Top = celldetails.Location.Y + GRD.Top
            .Width = celldetails.Width
            On Error GoTo 0

            Select Case STYLE
                Case 0
                    Set_List(EDIT_DAT, GRD_CELL.Value)
                Case 1
                    .Text = Trim(GRD_CELL.Value)
            End Select
            .Visible = True
            .Focus()
        End With
    End With
End Sub

''' <summary>
''' Chooses the grid and editor from EDIT_IDX. For the requirements grid, the list is used if it is
''' visible, otherwise the text box. When the editor is visible and SAVE_OK is nonzero, the text
''' goes through MakeStr into the cell at EDIT_ROW/EDIT_COL. The editor is then hidden whether or
''' not anything was saved. On Error Resume Next lets a failed write still reach the hide.
''' </summary>
Sub Hide_Edit(ByRef SAVE_OK As Short)
    Dim GRD As DataGridView
    Dim EDIT_DAT As Control
    Dim CHANGE_MADE As Short

    CHANGE_MADE = False

    On Error Resume Next

    Select Case EDIT_IDX

        Case 0 'GRD_LIMITS
            GRD = GRD_LIMITS
            EDIT_DAT = DAT_LIMITS

        Case 1 'GRD_REQS
            GRD = GRD_REQS
            If LST_REQS.Visible Then
                EDIT_DAT = LST_REQS
            Else
                EDIT_DAT = DAT_REQS
            End If
        Case Else
            Exit Sub
    End Select

    If EDIT_DAT.Visible Then
        If SAVE_OK Then
            With GRD.Rows(EDIT_ROW).Cells(EDIT_COL)
                .Value = MakeStr(EDIT_DAT.Text)
                ' Column 3 is the only column whose list choice also records item data. CVal
                ' converts it into the PRTG slot for that row.
                If EDIT_COL = 3 AndAlso EDIT_DAT Is LST_REQS Then
                    PRTG(EDIT_ROW) = CVal(Get_List_Itemdata(LST_REQS))
                End If
            End With
            CHANGE_MADE = True
            Me.CHANGE_MADE = True
        End If
        EDIT_DAT.Visible = False
    End If
    On Error GoTo 0
End Sub

    Private Sub CMD_CALC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CALC.Click
        ' Old results are cleared before CALC_OK is set and Calculate runs.
        Clear_Form()

        CALC_OK = 1
        Calculate()
    End Sub

    Private Sub CMD_ADD_S_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_ADD_S.Click
        ' Clear_Form runs only when Comp_Add returns 0. The add, delete and insert handlers for
        ' every list below follow the same rule.
        If Comp_Add(COMP_SUPPLY, 1, 1) = 0 Then
            Clear_Form()
        End If
    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Clear_All()
    End Sub

    Private Sub CMD_CLOSE_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
        ' And evaluates both sides, and any nonzero CHANGED counts as true. Cancel leaves the form
        ' open. Yes saves to the current file. Every other answer closes without saving.
        If FILENAME <> "" And CHANGED Then
            Select Case vb.MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.Question + MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore, "LantaNia Message...")
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    Save_Data(FILENAME)
            End Select
        End If

        ' 0 marks a close through the Close button, as opposed to Cancel.
        CANCEL_OK = 0
        Me.Close()
    End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        CANCEL_OK = 1
        Me.Close()
    End Sub

    Private Sub CMD_NOTE_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub

    Private Sub CMD_OPEN_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
        ' When a file is chosen, CALC_OK is reset so results from before the load are not treated
        ' as current. The title then shows the lowercased name.
        If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            CALC_OK = 0
            Clear_Form()
            CHANGED = False
            Me.Text = "Regulator & Monitor System - " & LCase(FILENAME) & "..."
        End If
    End Sub

    Private Sub CMD_SAVE_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        ' The string "CANCEL" aborts. Any other return value saves to FILENAME and retitles the
        ' window.
        Select Case File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1)
            Case "CANCEL"
                Exit Sub
            Case Else
                Call Save_Data(FILENAME)
                Me.Text = "Regulator & Monitor System - " & LCase(FILENAME) & "..."
        End Select
    End Sub

    Private Sub CMD_PRINT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_PRINT.Click
        ' Cancelling SetPrint leaves the whole handler. Cancelling SetOutput loops back to
        ' SetPrint. PRINT_OUTPUT_STYLE is reset to 0 each time, so standard output is the default.
        Do
            SetPrint.ShowDialog()
            If APP_CANCEL Then Exit Sub
            PRINT_OUTPUT_STYLE = 0
            SetOutput.ShowDialog()
        Loop While APP_CANCEL

        If Do_Print_Vars Then
            ' Style 2 prints the inspection layout, 1 the short layout and 0 the standard layout.
            ' Each page routine is attached for one Print call only and then detached, so the
            ' shared PRINT_DOC never fires two routines at once. Print errors are shown rather
            ' than raised.
            Select Case PRINT_OUTPUT_STYLE
                Case 2
                    AddHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Inspection
                    Try
                        PRINT_DOC.Print()
                    Catch ex As Exception
                        vb.MsgBox(ex.Message)
                    End Try
                    RemoveHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Inspection

                Case 1
                    AddHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Short
                    Try
                        PRINT_DOC.Print()
                    Catch ex As Exception
                        vb.MsgBox(ex.Message)
                    End Try
                    RemoveHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Short

                Case 0
                    AddHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Standard
                    Try
                        PRINT_DOC.Print()
                    Catch ex As Exception
                        vb.MsgBox(ex.Message)
                    End Try
                    RemoveHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Standard

            End Select
        End If

        ' Runs after every path, including when Do_Print_Vars is false.
        PRINT_DOC.Dispose()

    End Sub

    Private Sub CMD_BCOND_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_BASE.Click
        Dim BASE_STYLE As Short

        ' False stored in a Short is 0, and that value is passed to both base-property calls.
        BASE_STYLE = False

        ' Changes are read back into GP, applied to the atmospheric-pressure method and followed
        ' by clearing the results, but only when the dialog was not cancelled.
        Set_Base_Props(BASE_STYLE, GP)
        If APP_CANCEL = False Then
            BASE_STYLE = False
            Get_Base_Props(BASE_STYLE, GP)
            Set_Patm(GP.PATM_METHOD)
            Clear_Form()
        End If
    End Sub

    Private Sub CMD_BACK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_BACK1.Click, CMD_BACK2.Click, CMD_BACK3.Click, CMD_BACK4.Click, CMD_BACK5.Click, CMD_BACK6.Click, CMD_BACK7.Click, CMD_BACK8.Click, CMD_BACK9.Click

        ' Nine Back buttons share this handler. On the first tab it wraps round to the last tab.
        If TAB.SelectedIndex > 0 Then
            TAB.SelectedIndex = TAB.SelectedIndex - 1
        Else
            TAB.SelectedIndex = TAB.TabPages.Count - 1
        End If

    End Sub

    Private Sub CMD_NEXT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_NEXT1.Click, CMD_NEXT2.Click, CMD_NEXT3.Click, CMD_NEXT4.Click, CMD_NEXT5.Click, CMD_NEXT6.Click, CMD_NEXT7.Click, CMD_NEXT8.Click, CMD_NEXT9.Click

        ' On the last tab, Next wraps back to tab 0.
        If TAB.SelectedIndex < TAB.TabPages.Count - 1 Then
            TAB.SelectedIndex = TAB.SelectedIndex + 1
        Else
            TAB.SelectedIndex = 0
        End If

    End Sub

    Private Sub CMD_DEL_S_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_DEL_S.Click
        If Comp_Del(COMP_SUPPLY) = 0 Then
            Clear_Form()
        End If
    End Sub

    Private Sub CMD_INS_S_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_INS_S.Click
        If Comp_Insert(COMP_SUPPLY, 1, 1) = 0 Then
            Clear_Form()
        End If
    End Sub

    Private Sub CMD_CLR_S_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CLR_S.Click
        COMP_SUPPLY.Items.Clear()
        Clear_Form()
    End Sub

    Private Sub CMD_ADD_D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_ADD_D.Click
        If Comp_Add(COMP_DOWN, 1, 1) = 0 Then
            Clear_Form()
        End If
    End Sub

    Private Sub CMD_DEL_D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_DEL_D.Click
        If Comp_Del(COMP_DOWN) = 0 Then
            Clear_Form()
        End If
    End Sub

    Private Sub CMD_INS_D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_INS_D.Click
        If Comp_Insert(COMP_DOWN, 1, 1) = 0 Then
            Clear_Form()
        End If
    End Sub

    Private Sub CMD_CLR_D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CLR_D.Click
        COMP_DOWN.Items.Clear()
        Clear_Form()
    End Sub

    Private Sub CMD_ADD_I_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_ADD_I.Click
        If Comp_Add(COMP_INT, 1, 1) = 0 Then
            Clear_Form()
        End If
    End Sub

    Private Sub CMD_DEL_I_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_DEL_I.Click
        If Comp_Del(COMP_INT) = 0 Then
            Clear_Form()
        End If
    End Sub

    Private Sub CMD_INS_I_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_INS_I.Click
        If Comp_Insert(COMP_INT, 1, 1) = 0 Then
            Clear_Form()
        End If
    End Sub

    Private Sub CMD_CLR_I_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CLR_I.Click
        COMP_INT.Items.Clear()
        Clear_Form()
    End Sub

    Private Sub CMD_ADD_O_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_ADD_O.Click
        If Comp_Add(COMP_OUT, 1, 1) = 0 Then
            Clear_Form()
        End If
    End Sub

    Private Sub CMD_DEL_O_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_DEL_O.Click
        If Comp_Del(COMP_OUT) = 0 Then
            Clear_Form()
        End If
    End Sub

    Private Sub CMD_INS_O_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_INS_O.Click
        If Comp_Insert(COMP_OUT, 1, 1) = 0 Then
            Clear_Form()
        End If
    End Sub

    Private Sub CMD_CLR_O_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CLR_O.Click
        COMP_OUT.Items.Clear()
        Clear_Form()
    End Sub

    Private Sub CMD_SEL_UP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_SEL_UP.Click
        ' The picker starts from the code currently shown. The chosen code is only applied to the
        ' list when the picker was not cancelled.
        DEV_SELECT_STYLE = 0
        DEV_SELECT_LAST_CODE = DAT_LST_UPREG.Text

        SelectDevice.ShowDialog()
        If APP_CANCEL = 0 Then Set_List(DAT_LST_UPREG, DEV_SELECT_LAST_CODE)

    End Sub

    Private Sub CMD_SEL_DN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_SEL_DN.Click
        DEV_SELECT_STYLE = 0
        DEV_SELECT_LAST_CODE = DAT_LST_DNREG.Text

        SelectDevice.ShowDialog()
        If APP_CANCEL = 0 Then Set_List(DAT_LST_DNREG, DEV_SELECT_LAST_CODE)

    End Sub

    Private Sub CMD_UP_INFO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_UP_INFO.Click
        Dim ID_CODE As Long

        ID_CODE = Get_List_Itemdata(DAT_LST_UPREG)
        ' An item data value of -1 means the entry has no device record, so a warning is shown
        ' instead of the details.
        If ID_CODE <> -1 Then
            Show_Device(1, 0, ID_CODE, "", "", "", "", "")
        Else
            vb.MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If
    End Sub

    Private Sub CMD_DN_INFO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_DN_INFO.Click
        Dim ID_CODE As Long

        ID_CODE = Get_List_Itemdata(DAT_LST_DNREG)
        If ID_CODE <> -1 Then
            Show_Device(1, 0, ID_CODE, "", "", "", "", "")
        Else
            vb.MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If
    End Sub

    Private Sub CMD_BROWSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_BROWSE.Click
        Dim DWG_FILE As String

        DWG_FILE = Get_DWG_File(DAT_DRAW.Text)
        ' The returned path replaces the drawing field only when the browse dialog was not
        ' cancelled.
        If APP_CANCEL = False Then DAT_DRAW.Text = DWG_FILE

    End Sub

    Private Sub LST_MDL_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LST_MDL.SelectedIndexChanged
        Clear_Form()
    End Sub

    Private Sub LST_STYLE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LST_MODE.SelectedIndexChanged
        ' Mode item data 1 disables the maximum-capacity label. Every other mode enables it. The
        ' configuration handler is then re-run so controls that depend on it follow the new mode,
        ' and old results are cleared.
        Select Case Get_List_Itemdata(LST_MODE)
            Case 1
                LBL_MAXCAP.Enabled = False
            Case Else
                LBL_MAXCAP.Enabled = True
        End Select

        Call DAT_LST_CONFIG_SelectedIndexChanged(LST_CONFIG, New System.EventArgs)
        Call Clear_Form()
    End Sub

    Private Sub TMR_0_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TMR_0.Tick
        On Error Resume Next

        ' Alternates TMR_OBJ between hidden and shown on each tick to make it blink. DoEvents
        ' repaints it immediately, and errors are ignored.
        If TMR_CNT(0) Then
            TMR_OBJ.Visible = False
            TMR_CNT(0) = 0
        Else
            TMR_OBJ.Visible = True
            TMR_CNT(0) = 1
        End If

		System.Windows.Forms.Application.DoEvents()
        On Error GoTo 0
    End Sub

    Private Sub TMR_1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TMR_1.Tick
        Dim IDX As Short

        On Error Resume Next

        ' Every tab flagged in TB_BAD swaps between its saved caption and "***Error***" on each
        ' tick. Tabs that are not flagged keep their caption.
        If TMR_CNT(1) Then
            With TAB
                For IDX = 0 To .TabPages.Count - 1
                    If TB_BAD(IDX) Then .TabPages(IDX).Text = TB_CAP(IDX)
                Next IDX
            End With
            TMR_CNT(1) = 0
        Else
            With TAB
                For IDX = 0 To .TabPages.Count - 1
                    If TB_BAD(IDX) Then .TabPages(IDX).Text = "***Error***"
                Next IDX
            End With
            TMR_CNT(1) = 1
        End If

		System.Windows.Forms.Application.DoEvents()
        On Error GoTo 0
    End Sub

    Private Sub LBL_SUPPLY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBL_SUPPLY.Click
        ' Each diagram label jumps to the tab that edits that part of the system, from 1 for
        ' supply through 6 for outlets.
        TAB.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' The upstream regulator images share this handler, so clicking any of them also opens tab 2.
    ''' </summary>
    Private Sub LBL_UPREG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBL_UPREG.Click, IMG_UP_CTRL.Click, IMG_UP_FAIL.Click, IMG_UP_CMON.Click, IMG_UP_WMON.Click, IMG_UP_PMON.Click
        TAB.SelectedIndex = 2
    End Sub

    Private Sub LBL_INT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBL_INT.Click
        TAB.SelectedIndex = 3
    End Sub

    Private Sub LBL_DNREG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBL_DNREG.Click, IMG_DN_FAIL.Click, IMG_DN_CMON.Click, IMG_DN_PMON.Click, IMG_DN_CTRL.Click
        TAB.SelectedIndex = 4
    End Sub

    Private Sub LBL_DNPIPE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBL_DNPIPE.Click
        TAB.SelectedIndex = 5
    End Sub

    Private Sub LBL_OUTLET_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBL_OUTLET.Click
        TAB.SelectedIndex = 6
    End Sub

    Private Sub GRD_LIMITS_CLICK(ByRef SAVE_OK As Short)

    End Sub

    Private Sub GRD_REQS_CLICK(ByRef SAVE_OK As Short)

    End Sub

''' <summary>
''' Always works on the limits grid and its text box. The value is written only when SAVE_OK is
''' nonzero and the editor is visible. The editor is hidden in every case. The result is copied into
''' the form's CHANGE_MADE, which ends as -1 after a save and 0 otherwise.
''' </summary>
Sub Hide_Edit_GRD_LIMITS(ByRef SAVE_OK As Short)
		Dim GRD As Object
		Dim EDIT_DAT As Object
		Dim CHANGE_MADE As Short
		
		CHANGE_MADE = False
		
        GRD = GRD_LIMITS
        EDIT_DAT = DAT_LIMITS

        On Error Resume Next
		
		If SAVE_OK Then
			If EDIT_DAT.Visible Then
                GRD.ROWS(EDIT_ROW).Cells(EDIT_COL).Value = MakeStr(EDIT_DAT.Text)
                CHANGE_MADE = True
			End If
		
			' Processes pending messages after a possible write, before the editor is hidden.
			System.Windows.Forms.Application.DoEvents()
		
            If EDIT_ROW > - 1 And EDIT_ROW <= GRD.rowCOUNT Then
                If EDIT_COL > - 1 And EDIT_COL <= GRD.ColUMNCOUNT Then
                End If
            End If
		End If
		
        EDIT_DAT.Visible = False
        Me.CHANGE_MADE = CHANGE_MADE
		
		On Error GoTo 0
	End Sub
End Class
