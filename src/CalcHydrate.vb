''' <summary>
''' Estimates gas hydrate conditions: the form reads pressure, temperature, an elevation or
''' atmospheric pressure, a correlation choice and eight additive weight percents, then calls
''' FNCT_HYDRATE.Calc_Hydrate to fill in whichever of temperature or pressure is marked as the
''' calculated item. Clicking a red label sets CALC_ITEM through Calc_Click, and almost every input
''' change goes through Clear_Form, which resets CALC_DONE, restores the starred Calculate caption
''' and closes any open table window. Grid values are typed into a floating EDIT_DAT text box that
''' Place_Edit lays over a cell; Hide_Edit and Save_Edit copy the text back. Save_Data writes fields
''' in a fixed order that Get_GC60 reads back in the same order, and File_Router picks the reader
''' from the file's header string. Closing with Close, rather than Cancel, also writes the current
''' state to an .ini file.
''' </summary>
Friend Class CalcHydrate
    ''' <summary>
    ''' Which value is the output: CALC_ITEM_T (0) or CALC_ITEM_P (1), copied from the clicked
    ''' label's Tag. The text box holding the output does not clear results when its text changes.
    ''' </summary>
    Private CALC_ITEM As Short
    ''' <summary>
    ''' Empty until a file is opened or saved; Close offers to save only when this is non-empty and
    ''' CHANGED is set.
    ''' </summary>
    Private FILENAME As String
    Private FIRST_PAINT As Short
    Private LOCAL_NOTES As String
    Private LOCAL_TITLE As String
    ''' <summary>
    ''' Gates CK_Calc so Enter in an input recalculates only after Calculate has been used; Open,
    ''' Clear and Load reset it.
    ''' </summary>
    Private CALC_OK As Short
    Private PATM_METHOD As Short
    ''' <summary>
    ''' Atmospheric pressure from the last Calculate call, in the converted pressure units; zero for
    ''' absolute pressure units. Print_Handler reuses it, so it stays zero until a calculation runs.
    ''' </summary>
    Private PATM As Single
    ''' <summary>
    ''' Set to 1 at load and otherwise only passed to Print_Base_Props.
    ''' </summary>
    Private ZF As Single
    Private LOCAL_PROJECT As String
    Private LOCAL_PREPARED As String
    Private LOCAL_REVIEWED As String
    ''' <summary>
    ''' Set to 1 only after a successful single-point calculation; Print_Handler prints a
    ''' not-completed note while it is 0.
    ''' </summary>
    Private CALC_DONE As Short
    ''' <summary>
    ''' 1 after Cancel, which makes FormClosed skip writing the .ini file.
    ''' </summary>
    Private CANCEL_OK As Short
    Private FRM_INI_PATH As String
    ''' <summary>
    ''' While set, Clear_Form returns early, so the control events fired during load do not touch
    ''' the results state.
    ''' </summary>
    Private FORM_LOADING As Short
    ''' <summary>
    ''' Set by every Clear_Form call, even during load, which is why Load clears it again at the
    ''' end.
    ''' </summary>
    Private CHANGED As Short
    ''' <summary>
    ''' Grid column and row under the floating editor; Save_Edit writes back to this cell and
    ''' Next_Cell advances from it.
    ''' </summary>
    Private EDIT_COL As Short
    Private EDIT_ROW As Short
    ''' <summary>
    ''' Set when a key other than Enter or Esc is typed into EDIT_DAT, so losing focus commits the
    ''' edit only if something was typed.
    ''' </summary>
    Private grd_change As Short
    Private GP As FNCT_PROP.BASE_PROP
    ''' <summary>
    ''' Late-bound reference to the table window; calls on it sit inside Try blocks, so closing when
    ''' no table exists has no effect.
    ''' </summary>
    Private form_calc_table

    ''' <summary>
    ''' These values match the Tag strings "0" and "1" on the temperature and pressure labels.
    ''' </summary>
    Private Const CALC_ITEM_T As Short = 0
    Private Const CALC_ITEM_P As Short = 1

    ''' <summary>
    ''' First line of every saved file; File_Router matches it to pick the reader.
    ''' </summary>
    Private Const VER_NO As String = "GC61_HYDRATE"

    Private Const FORMNO As Short = 107
    Private Const FORM_TITLE As String = "Hydrate Formation"
    Private Const FILE_EXT As String = "hyd"

    '*** BASE CONDITIONS ***
    Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click
        Dim DIALOG_TYPE As Short
        DIALOG_TYPE = 0
        ' After the base-properties routine returns, the global APP_CANCEL flag is tested; only
        ' when it is zero are the properties read back into GP, the elevation controls rebuilt for
        ' the atmospheric-pressure method, and results cleared.
        Call FNCT_BASE.Set_Base_Props(DIALOG_TYPE, GP)
        If APP_CANCEL = 0 Then
            DIALOG_TYPE = 0
            Call FNCT_BASE.Get_Base_Props(DIALOG_TYPE, GP)
            Call Set_Patm(GP.PATM_METHOD)
            Call Clear_Form()
        End If
    End Sub

    '*** CALCULATE ***
    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        ' Clearing first restores the starred caption and closes any table, and CALC_OK lets later
        ' Enter presses recalculate directly.
        Call Clear_Form()
        CALC_OK = TRUE_
        Call Calculate(0)
    End Sub

    '*** CLEAR ***
    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Call Clear_All()
    End Sub

    '*** CLOSE ***
    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
        ' The prompt appears only for a calculation that has a file name and has changed since
        ' load; a Cancel result aborts the close, and a Yes result writes to the current file.
        If FILENAME <> "" And CHANGED <> 0 Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", CShort(MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question), "LantaNia Message...")
                Case MsgBoxResult.Cancel
                    Exit Sub
                    'CANCELED BY USER - EXIT SUB
                Case MsgBoxResult.Yes
                    Call Save_Data(FILENAME)
            End Select
        End If
        ' Zero lets FormClosed write the current state to the .ini file.
        CANCEL_OK = 0
        Me.Close()
    End Sub

    '*** CANCEL - CLEANUP & EXIT ***
    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        ' Marks the close as cancelled so FormClosed skips the .ini save; the form position is
        ' still saved.
        CANCEL_OK = 1
        Me.Close()
    End Sub

    '*** HELP ***
    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        Call Show_Help_PDF(Me.Name)
    End Sub

    '*** SHOW THE NOTES FOR THIS CALCULATION ***
    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        Call FNCT_APP.Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub

    '*** OPEN A CALCULATION ***
    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
        Dim SET_OK As Short
        ' A nonzero result means a file was chosen and read; the results are then cleared and the
        ' Enter-key shortcut is disabled until Calculate is clicked.
        SET_OK = FNCT_FILE.Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE)
        If SET_OK Then
            CALC_OK = 0
            Call Clear_Form()
            Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
        End If
    End Sub

    '*** PRINT ***
    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
        My.Forms.SetPrint.ShowDialog() 'Open Print Settings Form
        ' The print settings dialog reports a cancel through the global APP_CANCEL flag.
        If APP_CANCEL Then Exit Sub
        Call FNCT_PRINT.Print_Calc(Me)
    End Sub

    '*** SAVE THE CURRENT DATA TO A FILE ***
    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        Dim SAVE_OK As String
        ' File_IO returns "CANCEL" when the user backs out; otherwise the data is written to
        ' FILENAME as it stands after the call.
        SAVE_OK = FNCT_APP.File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1)
        If SAVE_OK <> "CANCEL" Then
            Call Save_Data(FILENAME)
            Me.Text = FORM_TITLE & " - " & LCase(FILENAME) & "..."
        End If
    End Sub

    '*** KEY DOWN HANDLER - TAB TO NEXT FIELD TO END EDIT ***
    Private Sub EDIT_DAT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EDIT_DAT.KeyDown
        ' Tab commits the edit and moves focus onward; Enter is swallowed here because the
        ' KeyPress handler does the commit and advance.
        Select Case e.KeyCode
            Case Keys.Tab
                Call Hide_Edit(TRUE_)
                Call Me.SelectNextControl(sender, True, True, True, True)
                e.Handled = True
            Case Keys.Enter
                e.Handled = True
        End Select
    End Sub

    '*** PLACE THE EDIT BOX INSIDE GRID CELL ***
    Private Sub Place_Edit(ByRef GRD_CELL As DataGridViewCell)
        ' The cell position is kept for Save_Edit and Next_Cell after the editor moves.
        EDIT_ROW = GRD_CELL.RowIndex
        EDIT_COL = GRD_CELL.ColumnIndex
        Dim RC As Rectangle
        ' The cell rectangle is relative to the grid, so the grid's own offset is added; EDIT_DAT
        ' and GRD share the FRM_ADD group box.
        RC = GRD.GetCellDisplayRectangle(EDIT_COL, EDIT_ROW, True)
        With EDIT_DAT
            ' Positioning errors are ignored so the editor still opens with the cell text.
            On Error Resume Next
            .Left = RC.Location.X + GRD.Left
            .Top = RC.Location.Y + GRD.Top
            .Width = RC.Width
            On Error GoTo 0
            .Text = GRD_CELL.Value
            .SelectionStart = 0
            ' A length far beyond any entry selects the whole text, so typing replaces the old
            ' value.
            .SelectionLength = 32000
            .Visible = True
            .Focus()
        End With
    End Sub

    '*** ON SCROLLING, HIDE THE EDIT BOX ***
    Private Sub GRD_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles GRD.Scroll
        'Hide The Edit Box And Save The Edits On Scrolling
        Call Hide_Edit(TRUE_)
    End Sub

    '*** CALCULATE - PRES ***
    Private Sub CALC_LBL_P_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_P.Click
        ' Marks pressure as the output and clears results.
        Call Calc_Click(CALC_LBL_P, DAT_P)
    End Sub

    '*** CALCULATE - TEMP ***
    Private Sub CALC_LBL_T_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_T.Click
        Call Calc_Click(CALC_LBL_T, DAT_T)
    End Sub

    ''' <summary>
    ''' Any change to the elevation or atmospheric pressure value invalidates the shown result.
    ''' </summary>
    Private Sub DAT_Z_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.TextChanged
        Call Clear_Form()
    End Sub

    ''' <summary>
    ''' Each keystroke in the grid editor invalidates the result before the value is even committed
    ''' to the cell.
    ''' </summary>
    Private Sub DAT_ADD_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EDIT_DAT.TextChanged
        Call Clear_Form()
    End Sub

    Private Sub DAT_P_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P.TextChanged
        ' Skipped when pressure is the output, so Calculate writing its result into DAT_P does not
        ' at once undo CALC_DONE and the caption reset.
        If CALC_ITEM <> CALC_ITEM_P Then Call Clear_Form()
    End Sub

    Private Sub DAT_T_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_T.TextChanged
        ' Same rule for temperature: the result written into DAT_T must not clear itself.
        If CALC_ITEM <> CALC_ITEM_T Then Call Clear_Form()
    End Sub

    Private Sub DAT_Z_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_Z.Enter
        ' Selecting all text on entry lets a new value overwrite the old one.
        DAT_Z.SelectionStart = 0
        DAT_Z.SelectionLength = 32000
    End Sub

    Private Sub DAT_ADD_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EDIT_DAT.Enter
        EDIT_DAT.SelectionStart = 0
        EDIT_DAT.SelectionLength = 32000
    End Sub

    Private Sub DAT_P_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P.Enter
        DAT_P.SelectionStart = 0
        DAT_P.SelectionLength = 32000
    End Sub

    Private Sub DAT_T_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_T.Enter
        DAT_T.SelectionStart = 0
        DAT_T.SelectionLength = 32000
    End Sub

    Private Sub DAT_Z_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_Z.KeyPress
        ' Form_Key_Press_Clear returns the key code; 13 is Enter, which recalculates only if
        ' CALC_OK is already set.
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, TRUE_)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_P_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, TRUE_)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub

    Private Sub DAT_T_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_T.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, TRUE_)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub

    '*** FORM LOAD ***
    Private Sub CalcHydrate_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim I As Integer

        ' Enter-key recalculation stays off until Calculate is clicked once.
        CALC_OK = FALSE_
        ' Global flag raised while this form is open and lowered again in FormClosed.
        BASE_BLOCK = 1
        ZF = 1

        '*** INITIALIZE
        FORM_LOADING = 1
        grd_change = FALSE_
        CALC_DONE = FALSE_
        CMD_CALC.Text = "*** Ca&lculate ***"
        ' Position and style come from the shared form table entry for this form number.
        Call Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
        APPFORM(FORMNO).STYLE = 9
        Call Enable_Help_CMD(Me.Name, CMD_HELP)

        '*** MAKE THE UNIT LISTS
        Call Make_List_Units(UNIT_LST_TUS, "TUS", -1)
        ' The pressure list is filled from "PUS" and then "PUS_ABS", so gauge and absolute units
        ' are both offered; Pus_Is_Abs later tells them apart.
        Call Make_List_Units(UNIT_LST_PUS, "PUS", -1)
        Call Make_List_Units(UNIT_LST_PUS, "PUS_ABS", 0)
        With LST_METHOD
            .Items.Clear()
            ' Item data 0 and 1 identify the correlation; SelectedIndexChanged enables the
            ' additive grid only when the item data is nonzero, so the grid is greyed for the
            ' first entry.
            .Items.Add(New LISTITEM("M. Motiee, 1991", 0&))
            .Items.Add(New LISTITEM("S. Ameripour & M. Barrufet, 2009", 1&))
        End With

        'LAY OUT THE GRID
        With GRD
            ' Exactly eight rows, one per additive; Calculate, Print_Handler and Clear_All all
            ' loop 0 To 7 and map rows by position.
            .ColumnCount = 2
            .RowCount = 8
            .DefaultCellStyle.SelectionBackColor = FNCT_COLOR.ROW_HILIT_SYS
            .DefaultCellStyle.SelectionForeColor = FNCT_COLOR.Set_VB_Color(&H80000008)
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .RowHeadersVisible = False

            'SET COLUMN PROGRAMMATIC SORT MODE
            For I = 0 To .Columns.Count - 1
                ' Programmatic sort keeps header clicks from reordering rows, which would break
                ' the row-to-additive mapping.
                .Columns(I).SortMode = DataGridViewColumnSortMode.Programmatic
            Next I

            'NAME THE COLUMN HEADERS
            .Columns(0).Name = "ADD"
            .Columns(0).HeaderText = "Additive"
            .Columns(0).Frozen = True
            ' Names are fixed; only the weight percent column is edited, and GRD_CellFormatting
            ' adds the edit tooltip just to editable cells.
            .Columns(0).ReadOnly = True 'makes cell un-editable
            .Columns(1).Name = "WT_PCT"
            .Columns(1).HeaderText = "Weight Percent (%)"

            'TYPE IN ADDITIVES
            .Rows(0).Cells(0).Value = "Sodium Chloride (NaCl)"
            .Rows(1).Cells(0).Value = "Potassium Chloride (KCl)"
            .Rows(2).Cells(0).Value = "Calcium Chloride (CaCl)"
            .Rows(3).Cells(0).Value = "Ethylene Glycol (C2H6O2)"
            .Rows(4).Cells(0).Value = "Diethylene Glycol (C4H10O3)"
            .Rows(5).Cells(0).Value = "Triethylene Glycol (C6H14O4)"
            .Rows(6).Cells(0).Value = "Tetraethylene Glycol (C6H18O5)"
            .Rows(7).Cells(0).Value = "Methanol (CH3OH)"

        End With

        ' Loads the last saved state for this form, which fires the change events that
        ' FORM_LOADING suppresses.
        Call Form_Initialize(Me, VER_NO, FRM_INI_PATH)
        FIRST_PAINT = True
        FORM_LOADING = FALSE_
        ' Clear_Form calls during load set CHANGED, so it is reset here to start unchanged.
        CHANGED = FALSE_
    End Sub

    '*** SAVE INI INFO - FORM CLOSED ***
    Private Sub CalcHydrate_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' A normal close saves the whole calculation as "<FRM_INI_PATH><form name>.ini" in the
        ' Save_Data format.
        If CANCEL_OK = FALSE_ Then
            Dim FILE As String = FRM_INI_PATH & Me.Name & ".ini"
            Call Save_Data(FILE)
        End If
        Call Save_Form(Me, FORMNO, 0, 1)
        BASE_BLOCK = FALSE_
        'CLOSE CALC TABLE
        Try
            ' Closes any open table window; the Try absorbs the case where none was opened.
            form_calc_table.close()
        Catch ex As Exception
        End Try
    End Sub

    '*** SAVE THE FILE ***
    Public Sub Save_Data(ByRef FILE As String)
        Dim F As Short
        Dim RC As Short

        ' Any file error stops the write, closes the file and shows a message.
        Try
        F = FreeFile()
        FileOpen(F, FILE, OpenMode.Output)
        ' Two header lines: VER_NO, which File_Router checks, then the program version, which the
        ' reader skips.
        PrintLine(F, VER_NO)
        PrintLine(F, PRGM_VER)

        ' Values are written as numbers through CVal, so blank boxes are stored as whatever CVal
        ' gives for empty text.
        WriteLine(F, CVal(DAT_T.Text)) 'Temp
        WriteLine(F, CVal(DAT_P.Text)) 'Press
        WriteLine(F, CVal(DAT_Z.Text)) 'ELEV
        WriteLine(F, UNIT_LST_TUS.Text) 'TUS
        WriteLine(F, UNIT_LST_PUS.Text) 'PUS
        WriteLine(F, UNIT_LST_ZUS.Text) 'ZUS

        'Write Grid
        With GRD
            ' The stored count is the last row index, not the row count: eight rows store 7, and
            ' Get_GC60 reads rows 0 To 7, that is eight values.
            RC = .RowCount - 1
            WriteLine(F, RC)
            For I As Short = 0 To RC
                WriteLine(F, GRD.Rows(I).Cells(1).Value)
            Next
        End With

        ' Everything after the grid must stay in this order, since Get_GC60 reads it back field by
        ' field.
        PrintLine(F, Get_List_Itemdata(LST_METHOD))

        PrintLine(F, CALC_ITEM)  'Calculated Item - Pressure/Temperature...
        Call Write_GP(F, GP) 'Write The Global Properties
        PrintLine(F, LOCAL_TITLE)   'Title For This Calculation
        PrintLine(F, LOCAL_PROJECT) 'Project Name
        PrintLine(F, LOCAL_PREPARED) 'Prepared By
        PrintLine(F, LOCAL_REVIEWED) 'Reviewed By
        PrintLine(F, LOCAL_NOTES)   'Technical Notes
        FileClose(F)
        Catch ex As Exception
            FileClose(F)
            MsgBox("Unable To Save File - " & ex.Message, CShort(MsgBoxStyle.OkOnly + MsgBoxStyle.Critical), "LantaNia Error...")
        End Try
    End Sub

    '*** SET PATM VALUES TO THE METHOD ***
    Public Sub Set_Patm(ByRef PA_METHOD As Short)
        Dim PATM_UNIT As String
        Dim ABS_TYPE As Short

        ' The current unit is captured before the list is rebuilt so it can be selected again.
        PATM_UNIT = UNIT_LST_ZUS.Text
        ABS_TYPE = FALSE_
        ' A label starting with "A" means the box already held an atmospheric pressure, so its
        ' unit is kept; otherwise the box held an elevation and the absolute form of the pressure
        ' unit is chosen.
        If Strings.Left(LBL_Z.Text, 1) = "A" Then ABS_TYPE = TRUE_

        Select Case PA_METHOD
            ' Method 0 greys the elevation controls; their value is still saved and printed.
            Case 0
                LBL_Z.Enabled = False
                DAT_Z.Enabled = False
                UNIT_LST_ZUS.Enabled = False
            ' Method 11 turns the box into an atmospheric pressure entry with absolute pressure
            ' units.
            Case 11 'ATMOSPHERIC PRESSURE
                LBL_Z.Text = "Atm Press:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                Call Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
                If ABS_TYPE Then
                    Call Set_List(UNIT_LST_ZUS, PATM_UNIT)
                Else
                    Call Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If
            Case Else 'ELEVATION
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                ' Any other method uses an elevation with length units, selecting the previous
                ' unit text again.
                Call Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                Call Set_List(UNIT_LST_ZUS, PATM_UNIT)
        End Select
    End Sub

    '*** WHEN THE METHOD IS CHANGED - CLEAR THE PRIOR RESULTS ***
    Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
        ' Nonzero item data enables the additive grid; otherwise it is greyed, any open edit is
        ' dropped without saving, and the selection cleared.
        If Get_List_Itemdata(LST_METHOD) <> FALSE_ Then
            GRD.Enabled = True
            FRM_ADD.ForeColor = System.Drawing.SystemColors.ControlText
            GRD.ForeColor = System.Drawing.SystemColors.ControlText
        Else
            GRD.Enabled = False
            FRM_ADD.ForeColor = System.Drawing.SystemColors.GrayText
            GRD.ForeColor = System.Drawing.SystemColors.GrayText
            Call Hide_Edit(FALSE_)
            GRD.ClearSelection()
        End If
        Call Clear_Form()
    End Sub

    '*** CALCULATION METHOD ENTER KEY PRESS HANDLER ***
    Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress
        ' Enter in the method list recalculates when CALC_OK is set.
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, TRUE_)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub

    '*** GET GC60 FILE ***
    Public Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)
        Dim F, J As Short
        Dim Temp_In As Single
        Dim STR1 As String = ""
        Dim STR2 As String = ""

        ' Read errors are ignored, so a short or odd file leaves the remaining fields unchanged.
        On Error Resume Next
        CALC_OK = FALSE_
        F = FreeFile()
        FileOpen(F, DATAFILE, OpenMode.Input)
        ' Reads the header field, then LineInput skips the program version line written by
        ' Save_Data.
        Input(F, STR1)  'Program Name & Version
        STR1 = LineInput(F)

        Input(F, Temp_In) 'Temp
        DAT_T.Text = Format(Temp_In, "0.##########")
        Input(F, Temp_In) 'Press
        DAT_P.Text = Format(Temp_In, "0.##########")
        Input(F, Temp_In) 'ELEV
        DAT_Z.Text = Format(Temp_In, "0.##########")
        Input(F, STR1) 'TUS
        Call Set_List(UNIT_LST_TUS, STR1)
        Input(F, STR1) 'PUS
        Call Set_List(UNIT_LST_PUS, STR1)
        ' The elevation unit is held in STR2 and applied only after Set_Patm rebuilds that list
        ' for the stored method.
        Input(F, STR2) '*** LEAVE THIS VARIABLE HERE FOR RE-UPDATING GC60 AND EARLIER FILES ***
        'ZUS

        'Get Grid
        Input(F, J)
        ' Reads J+1 values into rows 0 To J; J is the last index stored by Save_Data.
        For I As Short = 0 To J
            Input(F, STR1)
            GRD.Rows(I).Cells(1).Value = STR1
        Next

        Input(F, J)
        Call Set_List_Itemdata(LST_METHOD, J)
        ' After reading the output choice, Calc_Click restores the underline and tooltip on the
        ' matching label and box.
        Input(F, CALC_ITEM) 'Calculated Item - Pressure/Temperature...
        Select Case CALC_ITEM
            Case CALC_ITEM_T
                Call Calc_Click(CALC_LBL_T, DAT_T)
            Case CALC_ITEM_P
                Call Calc_Click(CALC_LBL_P, DAT_P)
        End Select

        ' File_Router passes 61 for the current header and 60 for the older one, so the GP reader
        ' gets a different flag for each.
        If verno > 60 Then
            Call Read_GP_GC60(F, GP, 1)
        Else
            Call Read_GP_GC60(F, GP, 0)
        End If

        ' Rebuilds the elevation controls for the loaded method before the stored unit is
        ' selected.
        Call Set_Patm(GP.PATM_METHOD)
        LOCAL_TITLE = LineInput(F) 'Title
        LOCAL_PROJECT = LineInput(F) 'Project
        LOCAL_PREPARED = LineInput(F) 'Prepared
        LOCAL_REVIEWED = LineInput(F) 'Reviewed
        ' The notes field is read by CalcNotes.Notes_IO rather than a single LineInput.
        LOCAL_NOTES = My.Forms.CalcNotes.Notes_IO(F)    'Notes
        FileClose(F)
        On Error GoTo 0

        ' Now that the list matches the loaded method, the saved unit text can be selected.
        Call Set_List(UNIT_LST_ZUS, STR2)
        Call Clear_Form()
    End Sub

    '*** CALCULATE ***
    Public Sub Calculate(ByRef calc_type As Short)
        Dim T, P, Z, ZL As Single
        Dim PB, TB, SG, MU, CPCV, HV As Single
        Dim TUS, PUS, ZUS As String
        Dim PF As Single
        Dim PATM_METHOD As Short
        Dim Z_METHOD As Short
        Dim HYD_X(8) As Single
        Dim I As Short
        Dim PRP As String = ""

        '*** GET THE DATA ***
        TUS = UNIT_LST_TUS.Text
        T = CVal(DAT_T.Text)
        PUS = UNIT_LST_PUS.Text
        ' PF converts entered pressure into calculation units, and a calculated pressure is
        ' divided by it again: with PF 2, an entry of 100 becomes 200, and a result of 300 shows
        ' as 150.
        PF = Calc_Fact("PUS", PUS, 0)
        P = CVal(DAT_P.Text) * PF
        Z = CVal(DAT_Z.Text)
        ZUS = UNIT_LST_ZUS.Text
        ' ZL is the elevation converted with the length factor of the chosen unit, used only when
        ' the method derives atmospheric pressure from elevation.
        ZL = Z * Calc_Fact("LUS", ZUS, 0)

        'GET GAS SPECIFIC GRAVITY
        If Get_GP_Calc_Values(GP, PB, TB, SG, MU, CPCV, HV, PRP, PATM_METHOD, Z_METHOD, 0) < 0 Then
            MsgBox("Unable To Calculate - Check Base Conditions.", CShort(MsgBoxStyle.OkOnly + MsgBoxStyle.Critical), "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If

        'GET PATM
        If Pus_Is_Abs(PUS) Then
            PATM = 0
        Else
            ' With method 11 the box holds atmospheric pressure itself, converted with the
            ' pressure factor of its own unit; other methods compute it from the elevation.
            If PATM_METHOD = 11 Then 'ATMOSPHERIC PRESSURE ENTERED
                PATM = Z * Calc_Fact("PUS", ZUS, 0)
            Else
                PATM = Calc_Patm(ZL, ZL, PATM_METHOD)
            End If
        End If

        ' A negative atmospheric pressure stops the calculation before any result is shown.
        If PATM < 0 Then
            MsgBox("Unacceptable Atmospheric Pressure Value.", CShort(MsgBoxStyle.OkOnly + MsgBoxStyle.Critical), "LantaNia Error...")
            DAT_Z.Focus()
            Exit Sub
        End If

        'CK METHOD
        Dim METHOD_TEMP
        ' A negative item data is taken as no correlation selected.
        METHOD_TEMP = Get_List_Itemdata(LST_METHOD)
        If METHOD_TEMP < 0 Then
            MsgBox("No Calculation Method Selected.", CShort(MsgBoxStyle.OkOnly + MsgBoxStyle.Critical), "LantaNia Error...")
            LST_METHOD.Focus()
            Exit Sub
        End If

        'DO NOT CHK PRESSURE IF CALCULATING PRESSURE 
        If P < 0 And CALC_ITEM <> CALC_ITEM_P Then
            MsgBox("Unacceptable Pressure Value.", CShort(MsgBoxStyle.OkOnly + MsgBoxStyle.Critical), "LantaNia Error...")
            DAT_P.Focus()
            Exit Sub
        End If

        'GET HYDRATE INHIBITOR AMOUNT VALUES FROM THE GRID
        For I = 0 To 7
            HYD_X(I + 1) = CVal(GRD.Rows(I).Cells(1).Value)
        Next
 
        Select Case calc_type
            Case 1 ' GET TABLE OF VALUES
                ' Table mode hands the inputs to shared FNCT_TABLE fields and opens a CalcTable
                ' window, then exits before CALC_DONE, so the Calculate caption keeps its stars.
                FNCT_TABLE.calc_tbl_calc_method = METHOD_TEMP
                FNCT_TABLE.calc_tbl_patm = PATM
                FNCT_TABLE.calc_tbl_sg = SG
                FNCT_TABLE.calc_tbl_calc_item = Format(CALC_ITEM, "")
                FNCT_TABLE.calc_tbl_hydrate_x = HYD_X
                FNCT_TABLE.calc_tbl_prp = PRP
                FNCT_TABLE.calc_tbl_calc_method_str = LST_METHOD.Text
                FNCT_TABLE.calc_tbl_gp = GP
                FNCT_TABLE.calc_table_idx = CALC_TABLE_HYDRATE
                ' Tells the table whether the pressure unit is absolute, using the same test as
                ' the atmospheric pressure step.
                FNCT_TABLE.calc_tbl_units_are_abs = False
                If Pus_Is_Abs(UNIT_LST_PUS.Text) Then FNCT_TABLE.calc_tbl_units_are_abs = True
                form_calc_table = New CalcTable
                form_calc_table.show()
                Exit Sub

            Case Else ' CALC A SINGLE HIT AT THIS STATE

                ' A return of 1 is success; the result comes back in T or P depending on
                ' CALC_ITEM.
                Select Case FNCT_HYDRATE.Calc_Hydrate(METHOD_TEMP, P, T, TUS, PATM, SG, CALC_ITEM, HYD_X, PRP, 1)
                    'T = 0 , P = 1
                    Case 1 'SUCCESSFUL CALCULATION
                        'PRINT CALCULATIONS
                        Select Case CALC_ITEM
                            Case CALC_ITEM_T
                                ' The calculated temperature is converted from the "F" unit into
                                ' the chosen unit before display.
                                DAT_T.Text = Format(Calc_T("F", TUS, T), DEC(13).FORMAT_STR)
                            Case CALC_ITEM_P
                                DAT_P.Text = Format(P / PF, DEC(10).FORMAT_STR)
                        End Select

                    ' Out-of-range results send focus to the pressure box, since pressure drives
                    ' the temperature here.
                    Case -1
                        MsgBox("Calculated Temperature Is Below Acceptable Range - Check Pressure Value.", CShort(MsgBoxStyle.OkOnly + MsgBoxStyle.Critical), "LantaNia Error...")
                        DAT_P.Focus()
                        Exit Sub
                    Case -2
                        MsgBox("Calculated Temperature Is Above Acceptable Range - Check Pressure Value.", CShort(MsgBoxStyle.OkOnly + MsgBoxStyle.Critical), "LantaNia Error...")
                        DAT_P.Focus()
                        Exit Sub
                    ' Any other return leaves quietly, without marking the calculation done.
                    Case Else
                        Exit Sub
                End Select
        End Select


        ' Only a successful single calculation sets CALC_DONE and removes the stars from the
        ' caption.
        CALC_DONE = 1

        'CHANGE TEXT TO 'CALCULATE'
        CMD_CALC.Text = "Ca&lculate"
    End Sub

    '*** CLEAR THE FORM OF ALL RESULTS ***
    Public Sub Clear_Form()
        ' CHANGED is set even while loading, before the early return.
        CHANGED = 1
        If FORM_LOADING Then Exit Sub
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
        'CLOSE CALC TABLE
        Try
            ' Any table window is closed because its inputs no longer match the form.
            form_calc_table.close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UNIT_LST_ZUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        Call Clear_Form()
    End Sub

    Private Sub UNIT_LST_TUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_TUS.SelectedIndexChanged
        Call Clear_Form()
    End Sub


    '*** PRINT HANDLER ***
    Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim TEMP_NOTE As String
        Dim TEMP_DBL As Single
        Dim DO_COM As String
        Dim CANCEL_PRINT As Short
        Dim I As Short
        Dim NOT_REPORTED_COM As Short
        Dim METHOD_TEMP As Short
        Dim verify_props As BASE_PROP_OK

        'INITIALIZE
        APP_CANCEL = FALSE_
        CANCEL_PRINT = 0
        SKIP_DATE = FALSE_
        NOT_REPORTED_COM = 0
        PRINT_EVENT = e
        ' Any print error jumps to PrintError, which offers Retry or Cancel.
        On Error GoTo PrintError

        Calc_Line_Height(PRINT_EVENT)

        Do_Print_Title("Hydrate Formation Calculation", LOCAL_TITLE, TRUE_)

        Do_Print_Project(TRUE_, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, TRUE_)

        Do_Print_Filename(FILENAME, TRUE_)
        Do_Print_Calc_Title(0, TRUE_, "")
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_One_Line("Calculation Method", LST_METHOD.Text, TRUE_, 0)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Data Values...", 0#, TRUE_, 0)
        Call Do_One_Line("  Pressure", DAT_P.Text & " " & UNIT_LST_PUS.Text, TRUE_, 0)
        Call Do_One_Line("  Temperature", DAT_T.Text & " " & UNIT_LST_TUS.Text, TRUE_, 0)
        Call Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, TRUE_)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Electrolytes & Inhibitors...", 0#, TRUE_, 0)
        For I = 0 To 7
            ' Only additive rows with a value are printed; the count decides whether the
            ' no-additives note is printed.
            If GRD.Rows(I).Cells(1).Value <> "" Then
                Call Do_One_Line("  " & GRD.Rows(I).Cells(0).Value, GRD.Rows(I).Cells(1).Value & "%" & " By Weight", TRUE_, 0)
                NOT_REPORTED_COM = NOT_REPORTED_COM + 1
            End If
        Next I
        If NOT_REPORTED_COM = 0 Then
            Call Do_Print_Notes("  No Electrolytes or Inhibitors were added to the gas.", 0#, TRUE_, 0)
        End If

        'PRINT BASE PROPERTIES
        verify_props.PB = FALSE_
        verify_props.TB = FALSE_
        verify_props.V = FALSE_
        verify_props.SG = TRUE_
        verify_props.CPCV = FALSE_
        verify_props.HV = FALSE_
        verify_props.PRP = TRUE_
        verify_props.PATM = TRUE_
        verify_props.PATM_METHOD = TRUE_
        verify_props.ZF = FALSE_
        verify_props.Z_METHOD = FALSE_
        ' PATM is the value from the last Calculate call, zero if none has run.
        Call Print_Base_Props(GP, verify_props, PATM, ZF, TRUE_, 1)

        Call Do_Print_Notes_Title(TRUE_)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' With no completed calculation, the report says so instead of naming the output.
        If CALC_DONE Then
            Select Case CALC_ITEM 'Temp or Press is Being Calculated
                Case CALC_ITEM_T
                    Call Do_Print_Notes("The Temperature value was calculated.", 0#, TRUE_, 0)
                Case CALC_ITEM_P
                    Call Do_Print_Notes("The Pressure value was calculated.", 0#, TRUE_, 0)
            End Select
        Else
            Call Do_Print_Notes("*** Calculation Not Completed ***", 0#, TRUE_, 0)
        End If
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("References:", 0#, TRUE_, 0)
        METHOD_TEMP = Get_List_Itemdata(LST_METHOD)
        Call Do_Print_Notes("Calculation Method - " & Get_Hyd_Eq_Ref(METHOD_TEMP), 0.1, TRUE_, 0)
        Call Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, TRUE_, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Calculation Notes:", 0#, TRUE_, 0)
        Call Do_Print_Notes(LOCAL_NOTES, 0.1, TRUE_, 0)

        Call Do_Print_Prgm(-TRUE_)
        ' DoEvents lets a cancel request reach APP_CANCEL before the outcome is reported.
        Application.DoEvents()
        If APP_CANCEL = True Then
            CANCEL_PRINT = -2
        Else
        End If

ExitPrint:
        ' The report is always one page.
        PRINT_EVENT.HasMorePages = False
        My.Forms.SetPrint.Close() 'Close Print Settings Form
        On Error GoTo 0
        Call Set_App_Wait(FALSE_) 'NOT WAITING FOR USER ANYMORE - TURN OFF WAIT CURSOR
        Call Do_Print_Msg(CANCEL_PRINT)
        Exit Sub

' Retry repeats the failing statement through Resume; Cancel leaves through ExitPrint with code
' -3.
PrintError:
        Dim DIALOG_RESPONSE As MsgBoxResult
        DIALOG_RESPONSE = MsgBox("Unknown Print Error.", CShort(MsgBoxStyle.RetryCancel + MsgBoxStyle.Exclamation), "LantaNia Error...")
        If DIALOG_RESPONSE = MsgBoxResult.Cancel Then
            APP_CANCEL = True
            CANCEL_PRINT = -3
            Resume ExitPrint
        End If
        Resume 'Try Again
    End Sub

    '*** CLEAR ALL DATA FIELDS ***
    Public Sub Clear_All()
        Dim I As Short
        CALC_OK = FALSE_
        'Clear Values
        DAT_Z.Text = ""
        DAT_P.Text = ""
        DAT_T.Text = ""
        ' Any open grid edit is dropped without saving before the cells are blanked.
        Call Hide_Edit(FALSE_)
        GRD.ClearSelection()
        For I = 0 To 7
            GRD.Rows(I).Cells(1).Value = ""
        Next I
        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""
        'Clear Results
        Call Clear_Form()
        'Set Defaults
        Call CALC_LBL_T_Click(CALC_LBL_T, New System.EventArgs())
        FILENAME = ""
        Me.Text = FORM_TITLE & "..."
    End Sub

    '*** CHECK AND CALCULATE ***
    Public Sub CK_Calc()
        ' Enter recalculates only once Calculate has been used; otherwise it just clears results.
        If CALC_OK Then
            Call CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Call Clear_Form()
        End If
    End Sub

    Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, TRUE_)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, TRUE_)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub

    Private Sub UNIT_LST_TUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
        Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, TRUE_)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub

    '*** HIDE THE GRID EDIT BOX ***
    Public Sub Hide_Edit(ByRef SAVE_OK As Short)
        ' Only an open editor is processed; SAVE_OK decides whether its text reaches the cell or
        ' is discarded.
        If EDIT_DAT.Visible Then 'Save Edits
            If SAVE_OK Then Call Save_Edit()
            grd_change = FALSE_
            EDIT_DAT.Visible = FALSE_
        End If
    End Sub

    '*** SAVE THE EDIT DATA TO THE CORRECT LOCATION ***
    Public Sub Save_Edit()
        ' A negative row means no cell was ever opened.
        If EDIT_ROW < 0 Then Exit Sub
        Select Case EDIT_COL
            Case 0
                'THIS COLUMN CONTAINS THE ADDITIVES UNEDITABLE
            Case 1
                ' Only the weight percent column is written, through MakeStr.
                GRD.Rows(EDIT_ROW).Cells(EDIT_COL).Value = MakeStr(EDIT_DAT.Text)
        End Select
        ' DoEvents lets the grid repaint the new value at once.
        Application.DoEvents()
    End Sub

    '*** FOR ITEM THAT IS BEING CALCULATED CHANGE FONT TO UNDERLINE ***
    '*** RESET PREVIOUS UNDERLINED ITEM TO NON-UNDERLINED FONT

    Private Sub Calc_Click(ByRef LBL As System.Windows.Forms.Label, ByRef DAT As System.Windows.Forms.TextBox)
        'RESET PREVIOUS UNDERLINED ITEM TO NON-UNDERLINED FONT
        Call Set_Font_Underline(CALC_LBL_P, FALSE_)
        Call Set_Font_Underline(CALC_LBL_T, FALSE_)
        Call Set_Calc_Tip_(CALC_LBL_P, FALSE_, TT)
        Call Set_Calc_Tip_(CALC_LBL_T, FALSE_, TT)
        Call Set_Calc(DAT_P, FALSE_, FALSE_, TT)
        Call Set_Calc(DAT_T, FALSE_, FALSE_, TT)

        'UNDERLINE CURRENT CALCULATED ITEM
        CALC_ITEM = LBL.Tag
        Call Set_Font_Underline(LBL, TRUE_)
        Call Set_Calc_Tip_(LBL, TRUE_, TT)
        Call Set_Calc(DAT, TRUE_, FALSE_, TT)
        Call Clear_Form()
    End Sub

    '*** CLICK ON A GRID CELL ***
    Private Sub GRD_CLICK(ByVal ROW As Short)
        ' Any open edit is committed before the editor moves; the editor always goes to the weight
        ' column of the row, whichever column was clicked.
        Hide_Edit(TRUE_)
        Dim GRD_C = GRD.Rows(ROW).Cells(1)
        GRD.CurrentCell = GRD_C 'Select Cell
        Call Place_Edit(GRD_C)
    End Sub

    '*** JUST CAUSE NEW EDIT NOT SUPPOSED TO BE USED ANYMORE
    Private Sub GRD_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GRD.CellClick
        ' Header clicks have RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        Call GRD_CLICK(e.RowIndex)
    End Sub
    '*** EDIT BOX ONLY CAPTURES THE ENTER KEY ***
    '*** FOR THE LAST CELL ON THE GRID MOVE TO THE CALCULATE BUTTON ***
    Private Sub EDIT_DAT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles EDIT_DAT.KeyPress
        ' Enter commits and moves down a row, Esc discards, and any other key marks the edit as
        ' changed for the LostFocus commit.
        Select Case Form_Key_Press_Clear(Me, e, TRUE_)
            Case 13 'Enter Key
                Call Hide_Edit(TRUE_)
                Call Next_Cell(EDIT_ROW, EDIT_COL)
            Case 27 'ESC
                Call Hide_Edit(FALSE_)
            Case Else
                grd_change = TRUE_
        End Select
    End Sub

    '*** PICK THE NEXT GRID CELL ***
    Public Sub Next_Cell(ByVal ROW As Short, ByVal COL As Short)
        ' Below the last row focus goes to Calculate: committing row 7 of 8 leaves the grid for
        ' the button.
        If ROW < (GRD.RowCount - 1) Then
            GRD.CurrentCell = GRD.Item(COL, ROW + 1)
            Call Place_Edit(GRD.CurrentCell)
        Else
            CMD_CALC.Focus()
        End If
    End Sub

    '*** HANDLE KEY PRESS ***
    Private Sub GRD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GRD.KeyPress
        Dim KeyAscii As Short
        ' Enter on a selected row opens the editor on its weight cell.
        KeyAscii = Form_Key_Press_Clear(Me, e, FALSE_)
        Select Case KeyAscii
            Case 13
                Call GRD_CLICK(GRD.CurrentCell.RowIndex)
        End Select
    End Sub

    Private Sub GRD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GRD.KeyDown
        Select Case e.KeyCode()
            Case System.Windows.Forms.Keys.Tab
                ' Tab leaves the grid in the direction given by Shift rather than moving between
                ' cells.
                If e.Shift Then
                    Call Me.SelectNextControl(sender, False, True, True, True)
                Else
                    Call Me.SelectNextControl(sender, True, True, True, True)
                End If
                e.Handled = True
            Case Keys.Enter
                e.Handled = True
            Case Keys.Left, Keys.Right, Keys.Up, Keys.Down
        End Select
    End Sub

    '*** EVENT HANDLER ON TEXT_LOST_FOCUS ***
    '*** SAVE THE GRID EDITS WHEN YOU CLICK OFF THE GRID ***
    Private Sub EDIT_DAT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles EDIT_DAT.LostFocus
        ' Commits only if keys were typed since the editor opened; otherwise the editor just
        ' hides.
        Hide_Edit(grd_change)
    End Sub

    '*** CELL FORMATTING - MESSES UP SAVE CHANGES WHEN TEXT CHANGED ***
    Private Sub GRD_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles GRD.CellFormatting
        ' Late-bound access to the cell; only editable cells get the edit tooltip.
        Dim VALCELL = sender.ROWS(e.RowIndex).CELLS(e.ColumnIndex)
        If VALCELL.readonly = False Then
            VALCELL.TOOLTIPTEXT = "Select A Cell To Edit A Value"
        End If
    End Sub

    '*** SHOW EXTRA FUNCTION MENU ***
    Private Sub CMD_CON_MEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CON_MEN.Click
        Call Show_Context_Menu(CON_MEN, sender)
    End Sub

    '*** CALCULATE A TABLE COMPARISON OF DATA AND ADDITIVES ***
    Private Sub MENU_CALC_TABLE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MENU_CALC_TABLE.Click
        ' Same setup as Calculate, but in table mode, which opens the table window instead of one
        ' result.
        Call Clear_Form()
        CALC_OK = 1
        Call Calculate(1)
    End Sub

    '*** ROUTE OTHER FILE TYPES TO THEIR PROGRAMS ***
    Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
        ' Returns TRUE_ when the header was read, FALSE_ for "CANCEL", and -1 for an unknown
        ' header.
        File_Router = FALSE_
        Select Case ver_str
            Case VER_NO
                Call Get_GC60(filename, 61) 'FILE CURRENT VER
                File_Router = TRUE_
            Case "GC60_HYDRATE"
                Call Get_GC60(filename, 60) 'FILE CURRENT PRIOR VER
                File_Router = TRUE_
            Case "CANCEL"
            Case Else
                File_Router = -1
        End Select
    End Function


    '*** OPEN DUPLICATE CALCULATION WINDOW ***
    Private Sub MENU_OPEN_DUP_Click(sender As Object, e As EventArgs) Handles MENU_OPEN_DUP.Click
        ' A new instance of this form is passed with this one to Open_Duplicate_Form.
        Dim f As CalcHydrate = New CalcHydrate
        Call Open_Duplicate_Form(Me, f)
    End Sub
End Class
