Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VS = Microsoft.VisualBasic.PowerPacks
Partial Friend Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

    'GC60 IO
    Public Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)

        Dim DATFILE As Short
        Dim MSG_TXT As String = ""
        Dim NEW_MSG As String = ""
        Dim ZUS_MSG As String
        Dim NUM_REC As Short
        Dim C As Short
        Dim VAL1 As Short
        Dim VAL2 As Short
        Dim VAL3 As Single

        'SET ERROR TRAP
        On Error Resume Next

        'INIT CALC COMPLETE FLAG
        CALC_OK = 0

        'SET LIST FLAG
        OK_A_LIST = 0

        'OPEN DATA FILE
        DATFILE = FreeFile()
        ' Reading is purely positional: each Input or LineInput call consumes the next field or
        ' line, so the order of every read below must match the order the file was written in. A
        ' read inserted or dropped anywhere shifts every later value into the wrong control.
        ' Because the error trap above is active, a short or malformed file does not stop the
        ' load; the failing statement is skipped and reading continues.
        FileOpen(DATFILE, DATAFILE, OpenMode.Input)

        'READ BASE DATA CONSTANTS
        Input(DATFILE, MSG_TXT)
        ' Input took the first comma-delimited field of the header line, and LineInput then
        ' consumes whatever remains of that line. Neither value is kept; MSG_TXT is overwritten by
        ' later reads.
        MSG_TXT = LineInput(DATFILE)

        'READ DATA
        Input(DATFILE, VAL3)
        ' Each numeric field is read as a Single and shown with up to ten decimals and no trailing
        ' zeros, so 12.5 shows as "12.5", 3 as "3" and 0.25 as "0.25". If a read fails under the
        ' error trap, VAL3 keeps the previous value.
        DAT_EFF_SUP1.Text = Format(VAL3, "0.##########")
        Input(DATFILE, VAL3)
        DAT_MINP_SUP1.Text = Format(VAL3, "0.##########")
        Input(DATFILE, VAL3)
        DAT_MAXP_SUP1.Text = Format(VAL3, "0.##########")
        Input(DATFILE, VAL3)
        DAT_ELEV_SUP1.Text = Format(VAL3, "0.##########")
        Input(DATFILE, VAL3)
        DAT_TEMP_SUP1.Text = Format(VAL3, "0.##########")
        Input(DATFILE, VAL3)
        DAT_SETP_REG1.Text = Format(VAL3, "0.##########")
        Input(DATFILE, VAL3)
        DAT_EFF_INT2.Text = Format(VAL3, "0.##########")
        Input(DATFILE, VAL3)
        DAT_SETP_RLF1.Text = Format(VAL3, "0.##########")
        Input(DATFILE, VAL3)
        DAT_BUILD_RLF1.Text = Format(VAL3, "0.##########")
        Input(DATFILE, VAL3)
        DAT_QOUTP_STK1.Text = Format(VAL3, "0.##########")
        Input(DATFILE, VAL3)
        DAT_SETP_REG2.Text = Format(VAL3, "0.##########")
        Input(DATFILE, VAL3)
        DAT_SETP_RLF2.Text = Format(VAL3, "0.##########")
        Input(DATFILE, VAL3)
        DAT_BUILD_RLF2.Text = Format(VAL3, "0.##########")
        Input(DATFILE, VAL3)
        DAT_EFF_INT1.Text = Format(VAL3, "0.##########")
        Input(DATFILE, VAL3)
        DAT_QOUTP_STK2.Text = Format(VAL3, "0.##########")
        Input(DATFILE, VAL3)
        DAT_MINQ_DOWN.Text = Format(VAL3, "0.##########")
        Input(DATFILE, VAL3)
        DAT_MAXQ_DOWN.Text = Format(VAL3, "0.##########")
        Input(DATFILE, VAL3)
        DAT_UP_SUP1.Text = Format(VAL3, "0.##########")
        Input(DATFILE, VAL3)
        DAT_INT1.Text = Format(VAL3, "0.##########")
        Input(DATFILE, VAL3)
        DAT_UP_SUP2.Text = Format(VAL3, "0.##########")
        Input(DATFILE, VAL3)
        DAT_INT2.Text = Format(VAL3, "0.##########")
        Input(DATFILE, VAL3)
        DAT_OUTLET.Text = Format(VAL3, "0.##########")
        Input(DATFILE, VAL3)
        DAT_EFF_STK1.Text = Format(VAL3, "0.##########")
        Input(DATFILE, MSG_TXT)
        ' The text fields from here on are read as comma-delimited Input fields, not whole lines.
        DAT_PREV_REV.Text = MSG_TXT
        Input(DATFILE, MSG_TXT)
        DAT_STA_ID.Text = MSG_TXT
        Input(DATFILE, MSG_TXT)
        DAT_STA_DESC.Text = MSG_TXT
        Input(DATFILE, MSG_TXT)
        DAT_DIST_ID.Text = MSG_TXT
        Input(DATFILE, MSG_TXT)
        DAT_LEGAL.Text = MSG_TXT
        Input(DATFILE, MSG_TXT)
        DAT_LOC.Text = MSG_TXT
        Input(DATFILE, MSG_TXT)
        DAT_REV_DATE.Text = MSG_TXT
        Input(DATFILE, MSG_TXT)
        DAT_NEXT_REV.Text = MSG_TXT
        Input(DATFILE, MSG_TXT)
        DAT_REV_BY.Text = MSG_TXT
        ' From here on, unit selections are stored one per line and read with LineInput. Each line
        ' is trimmed before Set_List receives it.
        MSG_TXT = LineInput(DATFILE)
        FNCT_LIST.Set_List(UNIT_LST_EUS_SUP1, Trim(MSG_TXT))

        MSG_TXT = LineInput(DATFILE)
        FNCT_LIST.Set_List(UNIT_LST_PUS_SUP1, Trim(MSG_TXT))

        ' This line is read now to keep the file position, but it is applied only at the end of
        ' the load, after the file is closed and OK_A_LIST has been set to 1.
        ZUS_MSG = LineInput(DATFILE)
        MSG_TXT = LineInput(DATFILE)
        FNCT_LIST.Set_List(UNIT_LST_TUS_SUP1, Trim(MSG_TXT))

        MSG_TXT = LineInput(DATFILE)
        FNCT_LIST.Set_List(UNIT_LST_PUS_REG1, Trim(MSG_TXT))

        MSG_TXT = LineInput(DATFILE)
        FNCT_LIST.Set_List(UNIT_LST_PUS_RLF1, Trim(MSG_TXT))

        MSG_TXT = LineInput(DATFILE)
        FNCT_LIST.Set_List(UNIT_LST_PUS_REG2, Trim(MSG_TXT))

        MSG_TXT = LineInput(DATFILE)
        FNCT_LIST.Set_List(UNIT_LST_PUS_RLF2, Trim(MSG_TXT))

        MSG_TXT = LineInput(DATFILE)
        FNCT_LIST.Set_List(UNIT_LST_QUS, Trim(MSG_TXT))

        MSG_TXT = LineInput(DATFILE)
        FNCT_LIST.Set_List(UNIT_LST_VELUS, Trim(MSG_TXT))

        MSG_TXT = LineInput(DATFILE)
        FNCT_LIST.Set_List(UNIT_LST_AUS_RLF1, Trim(MSG_TXT))

        MSG_TXT = LineInput(DATFILE)
        FNCT_LIST.Set_List(UNIT_LST_AUS_RLF2, Trim(MSG_TXT))

        Input(DATFILE, VAL3)
        ' The equation choices are stored as numbers and passed to Set_List_Itemdata rather than
        ' Set_List.
        FNCT_LIST.Set_List_Itemdata(DAT_LST_EQN_SUP1, VAL3)
        Input(DATFILE, VAL3)
        FNCT_LIST.Set_List_Itemdata(DAT_LST_EQN_STK1, VAL3)
        Input(DATFILE, VAL3)
        FNCT_LIST.Set_List_Itemdata(DAT_LST_EQN_INT2, VAL3)
        Input(DATFILE, VAL3)
        FNCT_LIST.Set_List_Itemdata(DAT_LST_EQN_INT1, VAL3)

        MSG_TXT = LineInput(DATFILE)
        FNCT_LIST.Set_List(DAT_LST_REG1, Trim(MSG_TXT))
        MSG_TXT = LineInput(DATFILE)
        FNCT_LIST.Set_List(DAT_LST_RLF1, Trim(MSG_TXT))
        MSG_TXT = LineInput(DATFILE)
        FNCT_LIST.Set_List(DAT_LST_NO_RLF1, Trim(MSG_TXT))

        MSG_TXT = LineInput(DATFILE)
        FNCT_LIST.Set_List(DAT_LST_REG2, Trim(MSG_TXT))
        MSG_TXT = LineInput(DATFILE)
        FNCT_LIST.Set_List(DAT_LST_RLF2, Trim(MSG_TXT))
        MSG_TXT = LineInput(DATFILE)
        FNCT_LIST.Set_List(DAT_LST_NO_RLF2, Trim(MSG_TXT))

        MSG_TXT = LineInput(DATFILE)
        FNCT_LIST.Set_List(LST_MODE, Trim(MSG_TXT))

        Input(DATFILE, VAL3)
        FNCT_LIST.Set_List_Itemdata(LST_CODE, VAL3)

        'COMPRESSOR TAKEOFF
        COMP_SUP1.Items.Clear()
        ' The stored count drives a loop from 0 to NUM_REC, so NUM_REC + 1 lines are consumed.
        ' Empty lines are never added, so a count of 2 reads three lines and adds up to three
        ' items. The list is cleared first, so loaded items replace any existing ones rather than
        ' adding to them.
        Input(DATFILE, NUM_REC)
        For C = 0 To NUM_REC Step 1
            NEW_MSG = LineInput(DATFILE)
            If NEW_MSG <> "" Then COMP_SUP1.Items.Add(NEW_MSG)
        Next C

        COMP_INT1.Items.Clear()
        Input(DATFILE, NUM_REC)
        For C = 0 To NUM_REC Step 1
            NEW_MSG = LineInput(DATFILE)
            If NEW_MSG <> "" Then COMP_INT1.Items.Add(NEW_MSG)
        Next C

        COMP_STK1.Items.Clear()
        Input(DATFILE, NUM_REC)
        For C = 0 To NUM_REC Step 1
            NEW_MSG = LineInput(DATFILE)
            If NEW_MSG <> "" Then COMP_STK1.Items.Add(NEW_MSG)
        Next C

        COMP_SUP2.Items.Clear()
        Input(DATFILE, NUM_REC)
        For C = 0 To NUM_REC Step 1
            NEW_MSG = LineInput(DATFILE)
            If NEW_MSG <> "" Then COMP_SUP2.Items.Add(NEW_MSG)
        Next C

        COMP_INT2.Items.Clear()
        Input(DATFILE, NUM_REC)
        For C = 0 To NUM_REC Step 1
            NEW_MSG = LineInput(DATFILE)
            If NEW_MSG <> "" Then COMP_INT2.Items.Add(NEW_MSG)
        Next C

        COMP_STK2.Items.Clear()
        Input(DATFILE, NUM_REC)
        For C = 0 To NUM_REC Step 1
            NEW_MSG = LineInput(DATFILE)
            If NEW_MSG <> "" Then COMP_STK2.Items.Add(NEW_MSG)
        Next C

        COMP_OUTLET.Items.Clear()
        Input(DATFILE, NUM_REC)
        For C = 0 To NUM_REC Step 1
            NEW_MSG = LineInput(DATFILE)
            If NEW_MSG <> "" Then COMP_OUTLET.Items.Add(NEW_MSG)
        Next C

        Input(DATFILE, VAL1)
        ' The stored integer becomes a CheckState value directly (0 unchecked, 1 checked, 2
        ' indeterminate), which Option Strict Off permits without a cast.
        CK_ATMP_STK1.CheckState = VAL1

        Input(DATFILE, VAL1)
        CK_ATMP_STK2.CheckState = VAL1

        Input(DATFILE, VAL1)
        ' Any non-zero value selects the normal option. Only 0 selects the fail option.
        If VAL1 <> 0 Then
            OPT_NORM_REG1.Checked = True
        Else
            OPT_FAIL_REG1.Checked = True
        End If

        Input(DATFILE, VAL1)
        If VAL1 <> 0 Then
            OPT_NORM_REG2.Checked = True
        Else
            OPT_FAIL_REG2.Checked = True
        End If

        ' These three values are read only to advance past them and are not used.
        Input(DATFILE, VAL1)
        Input(DATFILE, VAL2)
        Input(DATFILE, VAL3)

        'READ GP DATA
        If verno > 60 Then
            ' Files with a version number above 60 pass 1 to Read_GP_GC60, and all others pass 0.
            ' For example, verno 61 passes 1 and verno 60 passes 0.
            Call FNCT_GP.Read_GP_GC60(DATFILE, GP, 1)
        Else
            Call FNCT_GP.Read_GP_GC60(DATFILE, GP, 0)
        End If

        'SET PATM ITEMS
        Call Set_Patm(GP.PATM_METHOD)

        'READ IN NOTES
        LOCAL_TITLE = LineInput(DATFILE)
        ' The four header lines for the notes come first, then Notes_IO reads the notes body from
        ' the same open file. The file therefore stays open until the notes are read.
        LOCAL_PROJECT = LineInput(DATFILE)
        LOCAL_PREPARED = LineInput(DATFILE)
        LOCAL_REVIEWED = LineInput(DATFILE)
        LOCAL_NOTES = CalcNotes.Notes_IO(DATFILE)

        'CLOSE DATA FILE
        FileClose(DATFILE)

        'RESET ERROR TRAPPING
        On Error GoTo 0

        'SET LIST FLAG
        OK_A_LIST = 1
        ' The held selection is applied only after the list flag is set to 1, unlike the other
        ' unit lists, which were set while it was 0.
        FNCT_LIST.Set_List(UNIT_LST_ZUS_SUP1, ZUS_MSG)

        'CLEAR FORM
        Call Clear_Form()

    End Sub

    'ENTER

    Private Sub UNIT_LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_VELUS.KeyPress, UNIT_LST_EUS_SUP1.KeyPress, UNIT_LST_TUS_SUP1.KeyPress, UNIT_LST_ZUS_SUP1.KeyPress, UNIT_LST_PUS_SUP1.KeyPress, UNIT_LST_PUS_REG1.KeyPress, UNIT_LST_AUS_RLF1.KeyPress, UNIT_LST_PUS_RLF1.KeyPress, UNIT_LST_PUS_REG2.KeyPress, UNIT_LST_AUS_RLF2.KeyPress, UNIT_LST_PUS_RLF2.KeyPress, UNIT_LST_QUS.KeyPress
        ' Form_Key_Press_Clear handles the key first and returns its code. Only Enter (13) starts
        ' a check-and-calculate on any of the unit lists.
        Dim KeyAscii As Short = FNCT_FORMS.Form_Key_Press_Clear(Me, eventArgs, True)
        If KeyAscii = 13 Then Call CK_Calc()
    End Sub

    'MENU BUTTONS
    Private Sub CMD_CALC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CALC.Click

        'CLEAR FORM
        Call Clear_Form()

        'SET OK FLAG
        CALC_OK = 1
        ' Clear_Form runs before CALC_OK is set to 1, and Calculate runs only after the flag is
        ' set. Loading a file and opening a file both reset the flag to 0.
        Call Calculate()

    End Sub
    Private Sub CMD_CLEAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CLEAR.Click
        Clear_All()
    End Sub
    Private Sub CMD_SAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_SAVE.Click
        ' The save goes ahead only when File_IO returns anything other than "CANCEL". The window
        ' title then shows the lowercased file name.
        If FNCT_APP.File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            Call Save_Data(FILENAME)
            Text = "Regulator & Relief Valve System - 2 Stage - " + LCase(FILENAME) + "..."
        End If
    End Sub
    Private Sub CMD_PRINT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_PRINT.Click
        ' A cancel in SetPrint leaves the handler entirely, while a cancel in SetOutput loops back
        ' to SetPrint. PRINT_OUTPUT_STYLE is reset to 0 before each SetOutput, so the standard
        ' layout is the default.
        Do
            SetPrint.ShowDialog()
            If APP_CANCEL Then Exit Sub
            PRINT_OUTPUT_STYLE = 0
            SetOutput.ShowDialog()
            If APP_CANCEL Then Continue Do
            Exit Do
        Loop
        If FNCT_PRINT.Do_Print_Vars() Then
            ' Style 2 prints the inspection layout, 1 the short layout and 0 the standard layout;
            ' any other value prints nothing.
            Select Case PRINT_OUTPUT_STYLE
                Case 2
                    ' The page handler is attached only for this one print and removed afterwards.
                    ' Otherwise a later print in another style would also run this layout's
                    ' handler.
                    AddHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Inspection
                    Try
                        PRINT_DOC.Print()
                    Catch exc As Exception
                        MsgBox(exc.Message)
                    End Try
                    RemoveHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Inspection
                Case 1
                    AddHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Short
                    Try
                        PRINT_DOC.Print()
                    Catch exc As Exception
                        MsgBox(exc.Message)
                    End Try
                    RemoveHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Short
                Case 0
                    AddHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Standard
                    Try
                        PRINT_DOC.Print()
                    Catch exc As Exception
                        MsgBox(exc.Message)
                    End Try
                    RemoveHandler PRINT_DOC.PrintPage, AddressOf Print_Calc_Standard
            End Select
        End If
        ' PRINT_DOC is disposed whether or not Do_Print_Vars allowed printing.
        PRINT_DOC.Dispose()
    End Sub
    Private Sub CMD_CLOSE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CLOSE.Click
        ' The prompt appears only when a file name is set and CHANGED is true. An unnamed
        ' calculation closes without asking.
        If FILENAME <> "" And CHANGED Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton1, "LantaNia Message...")
                ' Yes saves before closing and Cancel aborts the close. Any other answer closes
                ' without saving.
                Case MsgBoxResult.Yes 'SAVE CHANGES
                    Call Save_Data(FILENAME)
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        ' A normal close sets CANCEL_OK to 0, while CMD_CANCEL sets it to 1 before closing. The
        ' value therefore records which button closed the form.
        CANCEL_OK = 0
        Close()
    End Sub
    Private Sub CMD_BCOND_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_BASE.Click
        Call FNCT_BASE.Set_Base_Props(0, GP)
        ' The edited base properties are read back into GP only when the dialog was not cancelled.
        ' The atmospheric items and the form are then refreshed from the new GP.PATM_METHOD.
        If APP_CANCEL = 0 Then
            Call FNCT_BASE.Get_Base_Props(0, GP)
            Call Set_Patm(GP.PATM_METHOD)
            Call Clear_Form()
        End If
    End Sub

    Private Sub CMD_OPEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_OPEN.Click
        If FNCT_FILE.Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) = True Then
            ' After Get_File reports success, CALC_OK is reset to 0 so the newly opened data needs
            ' a fresh calculation.
            CALC_OK = 0
            Call Clear_Form()
            CHANGED = 0
            Text = "Regulator & Relief Valve System - 2 Stage - " + LCase(FILENAME) + "..."
        End If
    End Sub

    Private Sub CMD_CANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CANCEL.Click
        CANCEL_OK = 1
        Close()
    End Sub

    'DEVICE INFO
    Private Sub CMD_INFO_REG1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_INFO_REG1.Click
        ' Get_List_Itemdata returns -1 when the selected code has no item data. In that case a
        ' warning is shown instead of the device details.
        Dim LST_DATA As Long = FNCT_LIST.Get_List_Itemdata(DAT_LST_REG1)
        If LST_DATA <> -1 Then
            ' Both regulator buttons pass 1 as the first Show_Device argument, and the relief
            ' valve buttons pass 6.
            Call FNCT_APP.Show_Device(1, 0, LST_DATA, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If
    End Sub

    Private Sub CMD_INFO_REG2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_INFO_REG2.Click
        Dim LST_DATA As Long = FNCT_LIST.Get_List_Itemdata(DAT_LST_REG2)
        If LST_DATA <> -1 Then
            Call FNCT_APP.Show_Device(1, 0, LST_DATA, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If
    End Sub

    Private Sub CMD_INFO_RLF2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_INFO_RLF2.Click
        Dim LST_DATA As Long = FNCT_LIST.Get_List_Itemdata(DAT_LST_RLF2)
        If LST_DATA <> -1 Then
            Call FNCT_APP.Show_Device(6, 0, LST_DATA, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If
    End Sub

    Private Sub CMD_INFO_RLF1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_INFO_RLF1.Click
        Dim LST_DATA As Long = FNCT_LIST.Get_List_Itemdata(DAT_LST_RLF1)
        If LST_DATA <> -1 Then
            Call FNCT_APP.Show_Device(6, 0, LST_DATA, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If
    End Sub

    Private Sub CMD_NOTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_NOTE.Click
        FNCT_APP.Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub

    Private Sub CMD_HELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_HELP.Click
        FNCT_HELP.Show_Help_PDF(Name)
    End Sub

    'COMPRESSOR TAKEOFF
    Private Sub CMD_ADD_SUP1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_ADD_SUP1.Click
        ' Clear_Form runs only when Comp_Add returns 0. Any other result leaves the form as it
        ' was.
        If FNCT_COMP.Comp_Add(COMP_SUP1, 1, 1) = 0 Then Call Clear_Form()
    End Sub

    Private Sub CMD_DEL_SUP1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_DEL_SUP1.Click
        ' Comp_Del follows the same rule: the form is cleared only on a return of 0.
        If FNCT_COMP.Comp_Del(COMP_SUP1) = 0 Then Call Clear_Form()
    End Sub

    Private Sub CMD_INS_SUP1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_INS_SUP1.Click
        If FNCT_COMP.Comp_Insert(COMP_SUP1, 1, 1) = 0 Then Call Clear_Form()
    End Sub

    Private Sub CMD_CLR_SUP1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CLR_SUP1.Click
        ' Clearing all takeoffs always clears the form, since there is no helper result to check.
        COMP_SUP1.Items.Clear()
        Call Clear_Form()
    End Sub

    Private Sub CMD_ADD_INT1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_ADD_INT1.Click
        ' The intermediate stage uses the same helpers as the supply list but passes 2 as the last
        ' argument where the supply list passes 1.
        If FNCT_COMP.Comp_Add(COMP_INT1, 1, 2) = 0 Then Call Clear_Form()
    End Sub

    Private Sub CMD_DEL_INT1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_DEL_INT1.Click
        If FNCT_COMP.Comp_Del(COMP_INT1) = 0 Then Call Clear_Form()
    End Sub

    Private Sub CMD_INS_INT1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_INS_INT1.Click
        If FNCT_COMP.Comp_Insert(COMP_INT1, 1, 2) = 0 Then Call Clear_Form()
    End Sub

    Private Sub CMD_CLR_INT1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_CLR_INT1.Click
        ' As with the supply list, emptying the intermediate takeoffs always clears the form.
        COMP_INT1.Items.Clear()
        Call Clear_Form()
    End Sub

End Class
