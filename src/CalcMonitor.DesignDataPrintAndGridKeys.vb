Partial Class CalcMonitor
    Inherits System.Windows.Forms.Form

    '--- PRINT ROUTINE ---
    Private Sub Print_Design_Data(ByVal PG_CNT As Int16)
        ' Both tables fill slots 1 to NUM_COL of these arrays, so slot 0 is never used.
        Dim CI, CJ As Int16
        Dim NUM_COL As Int16 = 5
        Dim DataToPrint(NUM_COL) As String
        Dim TXT_LINE(NUM_COL) As String
        Dim TXT_WIDTH(NUM_COL) As Single
        '------------------------------------------------------------------
        PRINT_Y += PRINT_LSPACE
        'Print The Request Limits Table
        Do_Print_Notes("Intended Operational Limits...", 0, PG_CNT, 0)
        ' Every column's TXT_LINE starts empty before the header row goes to Do_Print_X_Line.
        For CI = 1 To NUM_COL
            TXT_LINE(CI) = ""
        Next
        ' The widths for this five-column limits table add up to 65.
        DataToPrint(1) = "   Item" : TXT_WIDTH(1) = 20
        DataToPrint(2) = "Min/Max" : TXT_WIDTH(2) = 15
        DataToPrint(3) = "Calculated" : TXT_WIDTH(3) = 10
        DataToPrint(4) = "Units" : TXT_WIDTH(4) = 10
        DataToPrint(5) = "% Of Max" : TXT_WIDTH(5) = 10
        Do_Print_X_Line(NUM_COL, DataToPrint, TXT_LINE, PG_CNT, TXT_WIDTH)
        With GRD_LIMITS
            For CI = 0 To .RowCount - 1
                ' Grid cell 0 is the item name, indented three spaces to sit under the indented
                ' "Item" header.
                DataToPrint(1) = "   " & .Rows(CI).Cells(0).Value
                ' Cells 1 and 2 are joined into one column, so min 10 and max 50 print as "10/50".
                DataToPrint(2) = .Rows(CI).Cells(1).Value & "/" & .Rows(CI).Cells(2).Value
                ' Cells 3 to 5 go to the same-numbered print columns, so this grid needs at least
                ' six cells per row.
                For CJ = 3 To NUM_COL
                    DataToPrint(CJ) = .Rows(CI).Cells(CJ).Value
                Next
                Do_Print_X_Line(NUM_COL, DataToPrint, TXT_LINE, PG_CNT, TXT_WIDTH)
            Next CI
        End With
        '------------------------------------------------------------------
        'Conitinue On Page
        PRINT_Y += PRINT_LSPACE
        ' The drawing file name is printed between the two tables.
        Do_One_Line("Station Drawing File", DAT_DRAW.Text, PG_CNT, 0)
        '------------------------------------------------------------------
        'Conitinue On Page
        'Print Strength And Rating
        NUM_COL = 7
        ' ReDim without Preserve empties all three arrays, so the seven headers, widths and blank
        ' lines below must all be set again.
        ReDim DataToPrint(NUM_COL), TXT_LINE(NUM_COL), TXT_WIDTH(NUM_COL)
        PRINT_Y += PRINT_LSPACE
        Do_Print_Notes("Minimum Pipe Strength & Flange-Body Rating Requirements...", 0, PG_CNT, 0)
        For CI = 1 To NUM_COL
            TXT_LINE(CI) = ""
        Next
        ' The widths for this seven-column table add up to 77.
        DataToPrint(1) = "   Segment" : TXT_WIDTH(1) = 12
        DataToPrint(2) = "Item" : TXT_WIDTH(2) = 10
        DataToPrint(3) = "Dsgn Fact" : TXT_WIDTH(3) = 8
        DataToPrint(4) = "Specification" : TXT_WIDTH(4) = 15
        DataToPrint(5) = "Min Req Rtg" : TXT_WIDTH(5) = 8
        DataToPrint(6) = "Str-P Rtg" : TXT_WIDTH(6) = 12
        DataToPrint(7) = "Req/Rtd Ratio" : TXT_WIDTH(7) = 12
        Do_Print_X_Line(NUM_COL, DataToPrint, TXT_LINE, PG_CNT, TXT_WIDTH)
        With GRD_REQS
            For CI = 0 To .RowCount - 1
                DataToPrint(1) = "   " & .Rows(CI).Cells(0).Value
                ' Print column CJ takes grid cell CJ-1, so columns 2 to 7 come from cells 1 to 6,
                ' with Item in cell 1.
                For CJ = 2 To NUM_COL
                    DataToPrint(CJ) = .Rows(CI).Cells(CJ - 1).Value
                Next
                Do_Print_X_Line(NUM_COL, DataToPrint, TXT_LINE, PG_CNT, TXT_WIDTH)
            Next CI
        End With
    End Sub

    '*** HELP ***
    Private Sub CMD_HELP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_HELP.Click
        ' The form's Name chooses which help document is shown.
        Show_Help_PDF(Me.Name)
    End Sub

    '*** FORM LOAD ***
    Private Sub CalcMonitor_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Runs the tab-change handler once on first show, with TAB as sender, as if the user had
        ' picked the current tab.
        TB_SelectedIndexChanged(TAB, New System.EventArgs)
    End Sub

    Private Sub GRD_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GRD_REQS.CellFormatting, _
        GRD_LIMITS.CellFormatting
        Dim DGV_CELL As Object
        ' sender is used late-bound as an Object, and the cell's properties are looked up at run
        ' time.
        DGV_CELL = sender.ROWS(e.RowIndex).CELLS(e.ColumnIndex)
        ' Only editable cells get the edit hint, and read-only cells keep their tooltip.
        If DGV_CELL.readonly = False Then DGV_CELL.TOOLTIPTEXT = "Select A Cell To Edit A Value"
    End Sub

    Private Sub GRD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GRD_REQS.KeyDown, _
        GRD_LIMITS.KeyDown
        ' Tab leaves the grid: Shift+Tab goes to the previous control and Tab to the next. Only
        ' tab stops are used, nested controls are included, and the search wraps at the ends.
        Select Case e.KeyCode
            Case Keys.Tab
                If e.Shift Then
                    Me.SelectNextControl(sender, False, True, True, True)
                Else
                    Me.SelectNextControl(sender, True, True, True, True)
                End If
                e.Handled = True
            ' Enter is marked handled here so the grid does not move to the next row; KeyPress
            ' then opens the editor.
            Case Keys.Enter : e.Handled = True
            ' Arrow keys match this empty case, so the grid keeps its own cell navigation.
            Case Keys.Left To Keys.Down
        End Select
    End Sub

    Private Sub GRD_REQS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GRD_REQS.KeyPress
        Select Case Asc(e.KeyChar)
            Case 13 'ENTER
                ' Enter opens editing on GRD_REQS with argument 1, and GRD_LIMITS uses 0.
                GRD_Click(1)
                e.Handled = True
        End Select
    End Sub

    Private Sub GRD_LIMITS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GRD_LIMITS.KeyPress
        Select Case Asc(e.KeyChar)
            Case 13 'ENTER
                GRD_Click(0)
                e.Handled = True
        End Select
    End Sub

    '*** DATA VALUE EDIT ***
    Private Sub EDIT_DAT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DAT_LIMITS.KeyDown, DAT_REQS.KeyDown, LST_REQS.KeyDown
        Select Case e.KeyCode
            ' Tab is left to its default here, while Enter is handled so it does not go on to the
            ' editor.
            Case Keys.Tab
            Case Keys.Enter : e.Handled = True
        End Select
    End Sub
    Private Sub EDIT_DAT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_LIMITS.LostFocus, DAT_REQS.LostFocus, LST_REQS.LostFocus
        ' Whichever of the three editors loses focus, the editor is hidden with argument 1.
        Hide_Edit(1)
    End Sub
    Private Sub EDIT_DAT_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_LIMITS.Enter, DAT_REQS.Enter, LST_REQS.Enter
        Form_Got_Focus(sender)
    End Sub

    '*** SELECTION LIST EDIT ***
    Private Sub LST_CODE_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LST_CODE.SelectedIndexChanged
        ' Choosing another entry in LST_CODE clears the form's data.
        Clear_Form()
    End Sub

    '*** FILE PARSE ROUTINE ***
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Int16
        ' Returns 0 for CANCEL, -1 for an unknown tag and 1 once a reader has run. For example,
        ' "GC52_MON" calls Get_GC50 with 2 and returns 1.
        File_Router = 0
        Select Case ver_str
            Case VER_NO : Get_GC60(filename, 61)
            Case "GC60_MON" : Get_GC60(filename, 60)
            Case "GC55_MON" : Get_GC50(filename, 5)
            Case "GC54_MON" : Get_GC50(filename, 4)
            Case "GC53_MON" : Get_GC50(filename, 3)
            Case "GC52_MON" : Get_GC50(filename, 2)
            Case "GC51_MON" : Get_GC50(filename, 1)
            Case "GC50_MON" : Get_GC50(filename, 0)
            ' All GC4x tags share one reader, which gets no version number.
            Case "GC40_MON", "GC41_MON", "GC42_MON", "GC43_MON", "GC44_MON" : Get_GC40(filename)
            Case "CANCEL" : Exit Function 'IGNORE SELECTED - SO NOT OPEN A DUPLICATE FORM
            Case Else : Return -1
        End Select
        Return 1
    End Function

    Private Sub CMD_CON_MEN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_CON_MEN.Click
        ' The menu is shown in relation to the button that was clicked.
        Show_Context_Menu(CON_MEN, sender)
    End Sub

    '*** FILE MENUS  ***
    Private Sub MENU_OPEN_DUP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MENU_OPEN_DUP.Click
        ' A new, separate CalcMonitor instance is passed with this form to Open_Duplicate_Form.
        Dim NEW_FORM As New CalcMonitor
        Open_Duplicate_Form(Me, NEW_FORM)
    End Sub
End Class
