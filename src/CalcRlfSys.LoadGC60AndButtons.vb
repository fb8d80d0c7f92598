Imports System.Math

Partial Friend Class CalcRlfSys
    Inherits System.Windows.Forms.Form

    Private Const FORM_TITLE As String = "Relief Valve & Piping System" 'FORM TITLE...
    Private Const FILE_EXT As String = "rss"       'FILE EXTENSION...

    ''' <summary>
    ''' Each Input or LineInput call consumes the next field or line of the open file, so the order
    ''' of the reads below is the file layout itself; inserting, removing or reordering one read
    ''' shifts every value after it into the wrong control. A verno above 60 means the GP record
    ''' carries tags.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)
        Dim ffree As Short, J As Short, P As Short

        Dim LINEIN As String
        Dim LINETXT As String
        Dim LINEZUS As String

        LINEIN = ""
        LINETXT = ""

        ' A failed read or conversion does not stop the load; the statement is skipped and the
        ' next one runs, until error trapping is turned off again after the file is closed.
        On Error Resume Next

        CALC_OK = 0                                             'SET OK FLAG...

        ' FreeFile supplies an unused file number for the Visual Basic file functions; every later
        ' read and FileClose must use this same number.
        ffree = FreeFile()                                      'FIND FREE FILE NUMBER...
        FileOpen(ffree, DATAFILE, OpenMode.Input)

        'DO FILE READ...
        Input(ffree, LINEIN)
        ' The first field and the rest of its line are read only to move past them; LINEIN is
        ' overwritten later, so neither value is kept.
        LINEIN = LineInput(ffree)
        Dim SINGLEIN As Single
        Input(ffree, SINGLEIN)
        ' The format keeps up to ten decimals and drops trailing zeros, so 12.5 shows as "12.5"
        ' and 3 shows as "3".
        DAT_EFF_UP.Text = Format(SINGLEIN, "0.##########")
        Input(ffree, SINGLEIN)
        DAT_EFF_STK.Text = Format(SINGLEIN, "0.##########")
        Input(ffree, SINGLEIN)
        DAT_PIN_UP.Text = Format(SINGLEIN, "0.##########")
        Input(ffree, SINGLEIN)
        DAT_Z.Text = Format(SINGLEIN, "0.##########")
        Input(ffree, SINGLEIN)
        DAT_TEMP_UP.Text = Format(SINGLEIN, "0.##########")
        Input(ffree, SINGLEIN)
        DAT_Q_UP.Text = Format(SINGLEIN, "0.##########")
        Input(ffree, LINETXT)
        DAT_PREV.Text = LINETXT
        Input(ffree, SINGLEIN)
        DAT_SETP.Text = Format(SINGLEIN, "0.##########")
        Input(ffree, SINGLEIN)
        DAT_MIN_BUILD.Text = Format(SINGLEIN, "0.##########")
        Input(ffree, SINGLEIN)
        ' Abs makes the shown value positive whatever its sign in the file, so a stored -2.5 is
        ' displayed as "2.5".
        DAT_OUTP_STK.Text = Format(Abs(SINGLEIN), "0.##########")
        Input(ffree, SINGLEIN)
        DAT_Q_DN.Text = Format(SINGLEIN, "0.##########")
        Input(ffree, SINGLEIN)
        DAT_CAP_REQ.Text = Format(SINGLEIN, "0.##########")
        Input(ffree, SINGLEIN)
        DAT_BUILD_ALL.Text = Format(SINGLEIN, "0.##########")
        Input(ffree, LINETXT)
        DAT_STA_ID.Text = LINETXT
        Input(ffree, LINETXT)
        DAT_STA_DESC.Text = LINETXT
        Input(ffree, LINETXT)
        DAT_DIST_ID.Text = LINETXT
        Input(ffree, LINETXT)
        DAT_LEGAL.Text = LINETXT
        Input(ffree, LINETXT)
        DAT_LOC.Text = LINETXT
        Input(ffree, LINETXT)
        DAT_DATE.Text = LINETXT
        Input(ffree, LINETXT)
        DAT_NEXT.Text = LINETXT
        Input(ffree, LINETXT)
        DAT_BY.Text = LINETXT
        Input(ffree, SINGLEIN)
        DAT_MAXV_ALL.Text = Format(SINGLEIN, "0.##########")
        Input(ffree, SINGLEIN)
        ' The Single is converted to a CheckState value: 0 unchecked, 1 checked, 2 indeterminate.
        CK_PATM.CheckState = SINGLEIN

        Input(ffree, LINEIN)
        ' The number of valves is read as a comma-delimited field with Input, while the valve code
        ' below uses LineInput, so the valve code keeps any commas in its line.
        Set_List(DAT_LST_NO_V, Trim(LINEIN))
        Input(ffree, SINGLEIN)
        Set_List_Itemdata(DAT_LST_EQN_UP, SINGLEIN)
        LINEIN = LineInput(ffree)
        Set_List(DAT_LST_VALVE, Trim(LINEIN))
        Input(ffree, SINGLEIN)
        Set_List_Itemdata(DAT_LST_QEQN_STK, SINGLEIN)

        LINEIN = LineInput(ffree)
        Set_List(UNIT_LST_EUS, Trim(LINEIN))
        LINEIN = LineInput(ffree)
        Set_List(UNIT_LST_PUS, Trim(LINEIN))
        LINEIN = LineInput(ffree)
        Set_List(UNIT_LST_TUS, Trim(LINEIN))
        LINEIN = LineInput(ffree)
        Set_List(UNIT_LST_QUS, Trim(LINEIN))
        ' The Z unit line is held here and applied only after the file is closed, just before the
        ' CK_PATM handler is run.
        LINEZUS = LineInput(ffree)   'CU...or FTLB...
        LINEIN = LineInput(ffree)
        Set_List(UNIT_LST_VELUS, Trim(LINEIN))
        LINEIN = LineInput(ffree)
        Set_List(UNIT_LST_AUS, Trim(LINEIN))
        ' This value picks the calculation option: 0 selects OPT_ENTERED, 1 selects OPT_SONIC, and
        ' any other value, such as 2 or -1, selects OPT_PREF.
        Input(ffree, SINGLEIN)

        'CALC OPTIONS...
        Select Case SINGLEIN
            Case 0
                OPT_ENTERED.Checked = True
            Case 1
                OPT_SONIC.Checked = True
            Case Else
                OPT_PREF.Checked = True
        End Select

        ' A value of 2 or 5 replays the matching label click, which highlights it and replaces
        ' CALC_ITEM with that label's Tag; any other value keeps the file value and highlights
        ' nothing.
        Input(ffree, CALC_ITEM)
        Select Case CALC_ITEM
            Case CALC_ITEM_P              'PIN_UP...
                Calc_Click(CALC_LBL_PIN_UP, DAT_PIN_UP)
            Case CALC_ITEM_Q
                Calc_Click(CALC_LBL_Q_UP, DAT_Q_UP)
            Case Else
        End Select

        'LIST BOX COMP_UP...DATA...
        COMP_UP.Items.Clear()
        ' P is the last index rather than the count, so the loop reads P + 1 lines (P = 2 reads
        ' three) and -1 reads none; blank lines are still consumed so the reads stay aligned, but
        ' they are not added.
        Input(ffree, P)
        If Not (P < 0) Then
            For J = 0 To P
                LINETXT = LineInput(ffree)
                If Not (LINETXT = "") Then COMP_UP.Items.Add(LINETXT)
            Next J
        End If

        'LIST BOX COMP_STACK...DATA...
        COMP_STACK.Items.Clear()
        Input(ffree, P)
        If Not (P < 0) Then
            For J = 0 To P
                LINETXT = LineInput(ffree)
                If Not (LINETXT = "") Then COMP_STACK.Items.Add(LINETXT)
            Next J
        End If

        'READ GP RECORD...
        If verno > 60 Then                                  'GREATER THAN VERSION 60 TAGS...
            ' Files newer than version 60 store a tagged GP record, so the flag tells Read_GP_GC60
            ' which layout to parse; 60 and below pass 0.
            Read_GP_GC60(ffree, GP, 1)
        Else                                                'VER 6.0 FILE...NO TAGS...
            Read_GP_GC60(ffree, GP, 0)
        End If

        ' The atmospheric-pressure method from the loaded GP record is applied at once, before the
        ' header is read.
        Set_Patm(GP.PATM_METHOD)

        'HEADER DATA...
        LOCAL_TITLE = LineInput(ffree)
        LOCAL_PROJECT = LineInput(ffree)
        LOCAL_PREPARED = LineInput(ffree)
        LOCAL_REVIEWED = LineInput(ffree)
        ' Notes_IO reads the notes from the same open file number, so it has to run after the four
        ' header lines and before FileClose.
        LOCAL_NOTES = CalcNotes.Notes_IO(ffree)

        FileClose(ffree)
        On Error GoTo 0

        Set_List(UNIT_LST_ZUS, LINEZUS)
        ' The checkbox handler is called directly so that whatever depends on the loaded CK_PATM
        ' state is refreshed, with the Z unit already set.
        CK_SET_AP_CheckStateChanged(CK_PATM, New System.EventArgs())
    End Sub
    ''' <summary>
    ''' Comp_Add works on the upstream list with arguments 1 and 2, while the stack buttons pass 1
    ''' and 1; a return code of 0 clears the shown results, and any other code leaves the form
    ''' unchanged.
    ''' </summary>
    Private Sub CMD_ADD_UP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_ADD_UP.Click
        Dim CODE As Short

        CODE = Comp_Add(COMP_UP, 1, 2)
        If CODE = 0 Then Clear_Form()
    End Sub
    ''' <summary>
    ''' Old results are cleared before CALC_OK is set and Calculate runs, so a calculation that
    ''' stops early leaves no stale values behind.
    ''' </summary>
    Private Sub CMD_CALC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_CALC.Click
        Clear_Form()
        CALC_OK = 1
        Calculate()
    End Sub
    Private Sub CMD_SAVE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_SAVE.Click

        ' File_IO in mode 2 returns "CANCEL" when the user backs out, and then nothing is saved
        ' and the title is left alone.
        If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) = "CANCEL" Then Exit Sub
        Call Save_Data(FILENAME)
        'FORCE FORM TITLEBAR...
        Me.Text = FORM_TITLE + " - " & LCase(FILENAME) & "..."

    End Sub
    ''' <summary>
    ''' Cancelling the print setup dialog ends printing, but cancelling the output dialog jumps back
    ''' to PRINTOUT and reopens print setup; both dialogs report through APP_CANCEL.
    ''' </summary>
    Private Sub CMD_PRINT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_PRINT.Click
PRINTOUT:

        SetPrint.ShowDialog()

        If APP_CANCEL Then Exit Sub

        PRINT_OUTPUT_STYLE = 0                          'CALC OUTPUT TO TEXT FILE...
        SetOutput.ShowDialog()
        If APP_CANCEL Then GoTo PRINTOUT

        Print_Calc(Me)
    End Sub
    Private Sub CMD_CLOSE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_CLOSE.Click

        'SAVE DATA CHANGES...
        If Not (FILENAME = "") And CHANGED <> 0 Then
            Select Case (MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.YesNoCancel + _
                     MsgBoxStyle.Question, "LantaNia Message..."))
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.Yes
                    Call Save_Data(FILENAME)
            End Select
        End If

        CANCEL_OK = 0   'DONE...CLOSE FORM...

        Me.Close()

    End Sub
    ''' <summary>
    ''' The dialog edits GP; only when APP_CANCEL is 0 are the new values read back, the
    ''' atmospheric-pressure method reapplied and the old results cleared.
    ''' </summary>
    Private Sub CMD_BCOND_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_BASE.Click
        Set_Base_Props(0, GP)

        If APP_CANCEL = 0 Then
            Get_Base_Props(0, GP)
            Set_Patm(GP.PATM_METHOD)

            Clear_Form()
        End If
    End Sub
    Private Sub CMD_OPEN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_OPEN.Click

        ' Get_File returns True only when a file was chosen; the form is then reset as not
        ' calculated, its results are cleared, and the new name goes into the title.
        If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            CALC_OK = 0
            Clear_Form()
            Me.Text = FORM_TITLE + " - " & LCase(FILENAME) & "..."
        End If

    End Sub
    '***PIPING INPUT DATA TAB...
    Private Sub CMD_DEL_UP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_DEL_UP.Click
        Dim CODE As Short

        ' Same pattern as adding: a return code of 0 clears results made from the old component
        ' list.
        CODE = Comp_Del(COMP_UP)
        If CODE = 0 Then Clear_Form()
    End Sub
    Private Sub CMD_INS_UP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_INS_UP.Click
        Dim CODE As Short

        CODE = Comp_Insert(COMP_UP, 1, 2)
        If CODE = 0 Then Clear_Form()
    End Sub
    Private Sub CMD_CLR_UP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_CLR_UP.Click
        ' Emptying the upstream component list makes any shown result stale, so the results are
        ' cleared with it.
        COMP_UP.Items.Clear()
        Clear_Form()
    End Sub

    '***STACK PIPING TAB...
    Private Sub CMD_ADD_STK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_ADD_STK.Click
        Dim CODE As Short

        CODE = Comp_Add(COMP_STACK, 1, 1)
        If CODE = 0 Then Clear_Form()
    End Sub
    Private Sub CMD_INS_STK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_INS_STK.Click
        Dim CODE As Short

        CODE = Comp_Insert(COMP_STACK, 1, 1)
        If CODE = 0 Then Clear_Form()
    End Sub
    Private Sub CMD_DEL_STK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_DEL_STK.Click
        Dim CODE As Short

        CODE = Comp_Del(COMP_STACK)

        If CODE = 0 Then Clear_Form()
    End Sub

    Private Sub CMD_CLR_STK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_CLR_STK.Click
        COMP_STACK.Items.Clear()
        Clear_Form()
    End Sub
    Private Sub CMD_NOTE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_NOTE.Click
        ' The five header and notes fields are handed to Show_Notes, the same fields that Get_GC60
        ' reads from the end of a file.
        Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub
    Private Sub CMD_CLEAR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_CLEAR.Click
        Call Clear_All()
    End Sub
    Private Sub CMD_CANCEL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_CANCEL.Click

        CANCEL_OK = 1   'DONE...CLOSE FORM...
        Me.Close()

    End Sub
    Private Sub CMD_SEL_V_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_SEL_V.Click

        ' The device-select dialog reads these values when it opens; on OK it leaves its choice in
        ' DEV_SELECT_LAST_CODE, which is then selected in the valve list.
        DEV_SELECT_STYLE = 1        'RV...
        DEV_SELECT_LAST_CODE = DAT_LST_VALVE.Text

        SelectDevice.ShowDialog()

        If APP_CANCEL = 0 Then
            Set_List(DAT_LST_VALVE, DEV_SELECT_LAST_CODE)
        End If
    End Sub
    Private Sub CMD_DATE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_DATE.Click
        ' The next date is worked out from the text of the date field and written to DAT_NEXT.
        DAT_NEXT.Text = Calc_Code_Date(MakeStr(DAT_DATE.Text))
    End Sub
    Private Sub CMD_INFO_V_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_INFO_V.Click
        Dim CODE As Long

        ' An item data of -1 means the selected valve code has no table entry, so a warning is
        ' shown instead of the device data.
        CODE = Get_List_Itemdata(DAT_LST_VALVE)
        If Not (CODE = -1L) Then
            Show_Device(6, 0, CODE, "", "", "", "", "")
        Else
            MsgBox("No Data Available For This Size/Type Code.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If

    End Sub
    Private Sub CMD_HELP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_HELP.Click
        Call Show_Help_PDF(Me.Name)
    End Sub
    ''' <summary>
    ''' Back from the first tab wraps to the last one: with five pages, index 0 goes to index 4.
    ''' </summary>
    Private Sub CMD_BACK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_BACK1.Click, CMD_BACK2.Click, CMD_BACK3.Click, CMD_BACK4.Click, CMD_BACK5.Click
        If TAB.SelectedIndex > 0 Then
            TAB.SelectedIndex -= 1
        Else
            TAB.SelectedIndex = TAB.TabPages.Count - 1
        End If
    End Sub
    ''' <summary>
    ''' Next from the last tab wraps to the first, so index 4 of five pages goes to 0.
    ''' </summary>
    Private Sub CMD_NEXT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_NEXT1.Click, CMD_NEXT2.Click, CMD_NEXT3.Click, CMD_NEXT4.Click, CMD_NEXT5.Click
        If TAB.SelectedIndex < TAB.TabPages.Count - 1 Then
            TAB.SelectedIndex += 1
        Else
            TAB.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Both candidate labels and fields are first reset to unmarked, so at most one is ever marked;
    ''' the chosen label's Tag then becomes CALC_ITEM, and its label and field are marked.
    ''' </summary>
    Public Sub Calc_Click(ByRef LBL As Label, ByRef DAT As Object)
        Set_Font_Underline(CALC_LBL_PIN_UP, 0)
        Set_Font_Underline(CALC_LBL_Q_UP, 0)
        Set_Calc_Tip_(CALC_LBL_PIN_UP, 0, TT)
        Set_Calc_Tip_(CALC_LBL_Q_UP, 0, TT)
        Set_Calc(DAT_PIN_UP, 0, 0, TT)
        Set_Calc(DAT_Q_UP, 0, 0, TT)

        CALC_ITEM = LBL.Tag
        Set_Font_Underline(LBL, 1)
        Set_Calc_Tip_(LBL, 1, TT)
        Set_Calc(DAT, 1, 0, TT)

        ' DAT_CAP_REQ is marked along with the chosen field only when CALC_ITEM is 2, the inlet
        ' pressure case; for any other value it is unmarked.
        If Not (CALC_ITEM = CALC_ITEM_P) Then     'TOGGLE BASED ON OUTPUT OPTION...
            Set_Calc(DAT_CAP_REQ, 0, 0, TT)
        Else
            Set_Calc(DAT_CAP_REQ, 1, 0, TT)
        End If
        ' If the field just marked has focus, focus moves to the next control so that it does not
        ' keep the caret.
        If DAT.Focused Then Me.SelectNextControl(DAT, True, True, True, True)
        Clear_Form()
    End Sub
    Private Sub CALC_LBL_PIN_UP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CALC_LBL_PIN_UP.Click
        Calc_Click(CALC_LBL_PIN_UP, DAT_PIN_UP)
    End Sub
    Private Sub CALC_LBL_Q_UP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CALC_LBL_Q_UP.Click
        Calc_Click(CALC_LBL_Q_UP, DAT_Q_UP)
    End Sub

    Private Sub UNIT_LST_EUS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UNIT_LST_EUS.SelectedIndexChanged
        UNITS_EFF.Text = UNIT_LST_EUS.Text
        Clear_Form()
    End Sub
    ''' <summary>
    ''' One pressure unit choice is copied to four unit labels, and results in the old units are
    ''' cleared.
    ''' </summary>
    Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
        Dim CODE As String
        CODE = UNIT_LST_PUS.Text
        UNITS_SETP.Text = CODE
        UNITS_MIN_BUILD.Text = CODE
        UNITS_PUS_STK.Text = CODE
        UNITS_BUILDUS.Text = CODE
        Clear_Form()
    End Sub
    ''' <summary>
    ''' The flow unit choice is copied to the downstream flow and required-capacity labels.
    ''' </summary>
    Private Sub UNIT_LST_QUS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UNIT_LST_QUS.SelectedIndexChanged
        Dim CODE As String
        CODE = UNIT_LST_QUS.Text
        UNITS_QUS_DN.Text = CODE
        UNITS_CAPUS.Text = CODE
        Clear_Form()
    End Sub
    Private Sub UNIT_LST_VELUS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UNIT_LST_VELUS.SelectedIndexChanged
        UNITS_MAXVUS.Text = UNIT_LST_VELUS.Text
        Clear_Form()
    End Sub
    ''' <summary>
    ''' For valves with EQ 12, 13, 14, 19 or 20, the table area A is converted from the table's own
    ''' unit to the chosen unit: SIZE = A × factor(table unit) and shown = SIZE / factor(chosen), so
    ''' A = 2 with factors 1 and 0.5 shows 4; other EQ values leave DAT_SIZEF unchanged.
    ''' </summary>
    Private Sub UNIT_LST_AUS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UNIT_LST_AUS.SelectedIndexChanged

        Dim CALCFACT As Double
        Dim CODE As Short
        Dim RVCODE As String = ""
        Dim USCODE As String
        Dim SIZE As Double

        CODE = Get_List_Itemdata(DAT_LST_VALVE)

        ' Codes of 0 and above are looked up, and -1 skips the conversion.
        If CODE > -1 Then
            With RLF(CODE)
                'DEFAULT AS CV...
                Select Case .EQ
                    Case 12, 13, 14, 19, 20
                        RVCODE = Map_Rlf_Table_Aus(MakeStr(.AUS))
                        USCODE = "AUS"
                        CALCFACT = Calc_Fact(USCODE, RVCODE, 0)
                        SIZE = .A * CALCFACT
                        USCODE = "AUS"
                        CALCFACT = Calc_Fact(USCODE, UNIT_LST_AUS.Text, 0)
                        DAT_SIZEF.Text = Format(SIZE / CALCFACT, DEC(44).FORMAT_STR)
                    Case Else
                End Select
            End With
        End If

        Clear_Form()
    End Sub
    Private Sub DAT_LST_VALVE_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DAT_LST_VALVE.SelectedIndexChanged

        Dim CODE As Long
        Dim RVCODE As String = ""

        CODE = Get_List_Itemdata(DAT_LST_VALVE)

        ' Only codes above 0 are looked up, so codes 0 and -1 leave the area-unit list and the
        ' size field as they are.
        If CODE > 0 Then
            With RLF(CODE)

                Select Case RLF(CODE).EQ
                    Case 12, 13, 14, 19, 20
                        ' If the area-unit list is already enabled, its handler converts A to the
                        ' chosen unit; otherwise the list is set to the table's own unit and A is
                        ' shown unconverted before the list is shown and enabled.
                        If UNIT_LST_AUS.Enabled Then
                            UNIT_LST_AUS_SelectedIndexChanged(UNIT_LST_AUS, New System.EventArgs())
                        Else
                            RVCODE = Map_Rlf_Table_Aus(MakeStr(.AUS))
                            Set_List(UNIT_LST_AUS, RVCODE)
                            DAT_SIZEF.Text = Format(.A, DEC(44).FORMAT_STR)
                            UNIT_LST_AUS.Visible = True
                            UNIT_LST_AUS.Enabled = True
                        End If
                    ' Other equation types size by CV, so the area-unit list is hidden and
                    ' disabled and CV is shown in the DEC(40) format.
                    Case Else
                        UNIT_LST_AUS.Visible = False
                        UNIT_LST_AUS.Enabled = False
                        DAT_SIZEF.Text = Format(.CV, DEC(40).FORMAT_STR)
                End Select
            End With
        End If

        Clear_Form()
    End Sub

    '***TREEVIEW TABS MOVEMENT....
    Private Sub LBL_SCHE_UPIPE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LBL_SCHE_UPIPE.Click
        ' The schematic labels jump straight to tabs 1, 2 and 3, with no wrapping.
        TAB.SelectedIndex = 1
    End Sub
    Private Sub LBL_SCHE_RLFV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LBL_SCHE_RLFV.Click
        TAB.SelectedIndex = 2
    End Sub
    Private Sub LBL_SCHE_STACK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LBL_SCHE_STACK.Click
        TAB.SelectedIndex = 3
    End Sub
End Class
