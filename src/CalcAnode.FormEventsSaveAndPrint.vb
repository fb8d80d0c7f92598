Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class CalcAnode
    Inherits System.Windows.Forms.Form

    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        ' Only a result other than "CANCEL" leads to a write; the extra parentheses at the call
        ' below pass a copy, so Save_Data's ByRef parameter cannot change FILENAME.
        If FNCT_APP.File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL" Then
            Save_Data((FILENAME))
            Me.Text = "Sacrificial Anodes - " & LCase(FILENAME) & "..."
        End If
    End Sub
    ''' <summary>
    ''' Inputs are resistivity P, anode length L, anode diameter D, spacing or depth S and anode
    ''' count N; none are modified despite ByRef, and L and D must be nonzero or the divisions fail.
    ''' </summary>
    Private Function Calc_Resist(ByRef CALC_METHOD As Short, ByRef N As Integer, ByRef P As Single, ByRef L As Single, ByRef D As Single, ByRef S As Single) As Single
        If CALC_METHOD = 0 Then
            'DEEP
            Calc_Resist = (P / (2 * Pi * L)) * (Math.Log((4 * L ^ 2 + 4 * L * Math.Sqrt(S ^ 2 + L ^ 2)) / (D * S)) + S / L - Math.Sqrt(S ^ 2 + L ^ 2) / L - 1)
        Else
            ' The multi-anode term needs N > 1 and S > 0 so that 2L/S is defined; for example P =
            ' 1000, N = 2, L = 1, D = 0.1, S = 3 gives 1000/(2π·2)·(ln 80 − 1 + 0.667·ln 1.312) ≈
            ' 79.58 × 3.563 ≈ 283.5.
            If (N > 1 And S > 0) Then
                Calc_Resist = (P / (2 * Pi * N * L)) * (Math.Log((8 * L) / D) - 1 + (2 * L / S) * Math.Log(0.656 * N))
            Else
                ' Single-anode case; P = 1000, L = 1, D = 0.1 gives 1000/(2π)·(ln 80 − 1) ≈ 159.2
                ' × 3.382 ≈ 538.
                Calc_Resist = (P / (2 * Pi * L)) * (Math.Log((8 * L) / D) - 1)
            End If
        End If
    End Function
    Private Sub CMD_SEL_ANODE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_ANODE.Click
        ' The shared code passes the current anode to the dialog and carries the chosen one back;
        ' it is applied to the list only when the dialog was not cancelled.
        ANO_SELECT_LAST_CODE = LST_TYPE.Text
        SelectAnode.ShowDialog()
        If APP_CANCEL = 0 Then
            Set_List(LST_TYPE, ANO_SELECT_LAST_CODE)
        End If
    End Sub
    Private Sub CMD_SEL_PIPE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SEL_PIPE.Click
        ' Same hand-off as the anode selector, using the pipe code and the pipe size list.
        PIPE_SELECT_LAST_CODE = DAT_LST_OD.Text
        SelectPipe.ShowDialog()
        If APP_CANCEL = 0 Then
            Set_List(DAT_LST_OD, PIPE_SELECT_LAST_CODE)
        End If
    End Sub
    Private Sub Form_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_SPACE.Enter, DAT_LANODE.Enter, DAT_UFACT.Enter, DAT_LIFE.Enter, DAT_DANODE.Enter, DAT_WEIGHT.Enter, DAT_LST_OD.Enter, DAT_COAT.Enter, DAT_LPIPE.Enter, DAT_ISOIL.Enter, DAT_RSOIL.Enter
        Call Form_Got_Focus((eventSender))
    End Sub
    Private Sub Form_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_SPACE.KeyPress, UNIT_LST_LUS3.KeyPress, UNIT_LST_EUS2.KeyPress, UNIT_LST_TIMEUS.KeyPress, UNIT_LST_DUS2.KeyPress, UNIT_LST_LUS2.KeyPress, DAT_LANODE.KeyPress, DAT_UFACT.KeyPress, DAT_LST_NANODE.KeyPress, DAT_LIFE.KeyPress, UNIT_LST_WTUS.KeyPress, DAT_DANODE.KeyPress, LST_TYPE.KeyPress, DAT_WEIGHT.KeyPress, UNIT_LST_IUS2.KeyPress, LST_ORIENT.KeyPress, DAT_LST_OD.KeyPress, UNIT_LST_EUS1.KeyPress, UNIT_LST_LUS1.KeyPress, DAT_COAT.KeyPress, DAT_LPIPE.KeyPress, UNIT_LST_DUS1.KeyPress, UNIT_LST_IUS1.KeyPress, DAT_ISOIL.KeyPress, DAT_RSOIL.KeyPress, UNIT_LST_RUS.KeyPress

        ' Form_Key_Press_Clear returns 13 for the Enter key, which triggers a recalculation
        ' attempt; other keys fall through.
        If Form_Key_Press_Clear((Me), eventArgs, True) = 13 Then
            CK_Calc()
        End If
    End Sub
    Private Sub DAT_LST_NANODE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_NANODE.TextChanged
        ' Typing a count behaves the same as picking one from the list.
        DAT_LST_NANODE_SelectedIndexChanged(DAT_LST_NANODE, New System.EventArgs())
    End Sub
    Private Sub DAT_LST_NANODE_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_NANODE.SelectedIndexChanged
        ' Spacing is switched off only when the orientation item data is nonzero, CALC_ITEM is
        ' nonzero and the count is 1 or less; with CALC_ITEM 0 the count is the solved value, so
        ' spacing stays on.
        If Get_List_Itemdata(LST_ORIENT) <> 0 And CALC_ITEM <> Calculation_Type.Anode_Count Then
            If CVal((DAT_LST_NANODE.Text)) > 1 Then
                LBL_SPACE.Enabled = True
                DAT_SPACE.Enabled = True
                UNIT_LST_LUS3.Enabled = True
            Else
                LBL_SPACE.Enabled = False
                DAT_SPACE.Enabled = False
                UNIT_LST_LUS3.Enabled = False
            End If
        Else
            LBL_SPACE.Enabled = True
            DAT_SPACE.Enabled = True
            UNIT_LST_LUS3.Enabled = True
        End If
        ' Any count change invalidates the displayed results.
        Clear_Form()
    End Sub
    Private Sub CalcAnode_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
        If CANCEL_OK Then Exit Sub
        If PREF(PREF_IDX_SHARE_DATA) = 0 Then Exit Sub
    End Sub
    Private Sub CalcAnode_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CALC_OK = 0
        FORM_LOADING = 1
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
        ' FORMNO is this form's slot, shared with APPFORM below and with Save_Form on close.
        Call Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)

        Call Enable_Help_CMD((Me.Name), CMD_HELP)

        APPFORM(FORMNO).STYLE = 1


        ' The anode count list is filled from the "1TO10" set.
        Call Make_List("1TO10", DAT_LST_NANODE, True)
        Call Make_List_Prop(DAT_LST_OD, "PIPE", True)

        Call Make_List_Units(UNIT_LST_DUS1, "DUS", True)
        Call Make_List_Units(UNIT_LST_DUS2, "DUS", True)
        Call Make_List_Units(UNIT_LST_EUS1, "EUS", True)
        Call Make_List_Units(UNIT_LST_EUS2, "EUS", True)
        Call Make_List_Units(UNIT_LST_LUS1, "LUS", True)
        Call Make_List_Units(UNIT_LST_LUS2, "LUS", True)
        Call Make_List_Units(UNIT_LST_LUS3, "LUS", True)
        Call Make_List_Units(UNIT_LST_TIMEUS, "TIMEUS", True)
        Call Make_List_Units(UNIT_LST_WTUS, "WTUS", True)
        Call Make_List_Units(UNIT_LST_RUS, "RESIST", True)
        Call Make_List_Units(UNIT_LST_IUS2, "IUS", True)

        ' Item data 0 and 1 drive the Select Case in LST_METHOD_SelectedIndexChanged and the value
        ' saved to file.
        With LST_ORIENT
            .Items.Clear()
            .Items.Add((New LISTITEM("Horizontal", 0)))
            .Items.Add((New LISTITEM("Vertical", 1)))
        End With

        ' Cleared first so that reloading the form does not add the anode list twice.
        LST_TYPE.Items.Clear()
        Call Make_List_Prop(LST_TYPE, "ANODE", False)

        ' This current-density list is built here with item data 0 to 3 instead of coming from
        ' Make_List_Units.
        With UNIT_LST_IUS1
            .Items.Clear()
            .Items.Add((New LISTITEM("A/ft sq ", 0)))
            .Items.Add((New LISTITEM("A/m sq", 1)))
            .Items.Add((New LISTITEM("mA/ft sq", 2)))
            .Items.Add((New LISTITEM("mA/m sq", 3)))
        End With
        DEC(46).FORMAT_STR = Set_Dec(2)
        DEC(34).FORMAT_STR = Set_Dec(2)
        DEC(47).FORMAT_STR = Set_Dec(0)
        DEC(49).FORMAT_STR = Set_Dec(2)

        Call Form_Initialize((Me), VER_NO, FRM_INI_PATH)

        DAT_IREQ.BackColor = Set_VB_Color(8454143)
        DAT_IOUT.BackColor = Set_VB_Color(8454143)
        ' Loading ends only after Form_Initialize has set the controls, so Clear_Form calls raised
        ' during setup leave results untouched.
        FIRST_PAINT = True
        FORM_LOADING = 0
    End Sub
    Private Sub CalcAnode_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' A cancelled close skips the ini save, but the form placement is saved either way.
        If CANCEL_OK = 0 Then
            Save_Data((FRM_INI_PATH & Me.Name & ".ini"))
        End If
        Call Save_Form(Me, FORMNO, 0, 1)

    End Sub
    Sub Save_Data(ByRef FILE As String)
        ' Any failing open or write closes the file and is reported.
        On Error GoTo SAVE_ERR

        Dim FN As Short
        FN = FreeFile()

        FileOpen(FN, FILE, OpenMode.Output)

        ' Field order is the file format; anything that reads these files back must use the same
        ' sequence.
        PrintLine(FN, VER_NO)
        PrintLine(FN, PRGM_VER)

        ' Numeric inputs pass through CVal before WriteLine, so they are stored as numbers rather
        ' than raw text.
        WriteLine(FN, CVal(DAT_COAT.Text))
        WriteLine(FN, CVal(DAT_ISOIL.Text))
        WriteLine(FN, CVal(DAT_LIFE.Text))
        WriteLine(FN, CVal(DAT_LPIPE.Text))
        WriteLine(FN, CVal(DAT_RSOIL.Text))
        WriteLine(FN, CVal(DAT_SPACE.Text))
        WriteLine(FN, CVal(DAT_UFACT.Text))
        WriteLine(FN, CVal(DAT_DANODE.Text))
        WriteLine(FN, CVal(DAT_LANODE.Text))
        WriteLine(FN, CVal(DAT_WEIGHT.Text))
        ' Orientation is saved as its item data (0 or 1), not as its caption.
        PrintLine(FN, (Get_List_Itemdata(LST_ORIENT)))

        ' The anode type is written unquoted with PrintLine, while the count and pipe size below
        ' go through WriteLine, which quotes strings.
        PrintLine(FN, MakeStr(LST_TYPE.Text))
        WriteLine(FN, MakeStr((DAT_LST_NANODE.Text)))
        WriteLine(FN, MakeStr((DAT_LST_OD.Text)))

        PrintLine(FN, UNIT_LST_DUS1.Text)
        PrintLine(FN, UNIT_LST_EUS1.Text)
        PrintLine(FN, UNIT_LST_EUS2.Text)
        PrintLine(FN, UNIT_LST_IUS1.Text)
        PrintLine(FN, UNIT_LST_IUS2.Text)
        PrintLine(FN, UNIT_LST_LUS1.Text)
        PrintLine(FN, UNIT_LST_LUS3.Text)
        PrintLine(FN, UNIT_LST_RUS.Text)
        PrintLine(FN, UNIT_LST_TIMEUS.Text)
        PrintLine(FN, UNIT_LST_DUS2.Text)
        PrintLine(FN, UNIT_LST_LUS2.Text)
        PrintLine(FN, UNIT_LST_WTUS.Text)

        ' Which values were solved for is stored after the unit captions and before the report
        ' header text.
        PrintLine(FN, CALC_ITEM)
        PrintLine(FN, CALC_ITEM_2)

        PrintLine(FN, LOCAL_TITLE)
        PrintLine(FN, LOCAL_PROJECT)
        PrintLine(FN, LOCAL_PREPARED)
        PrintLine(FN, LOCAL_REVIEWED)

        ' The notes are the final field.
        PrintLine(FN, LOCAL_NOTES)


        FileClose(FN)
        On Error GoTo 0
        Exit Sub
SAVE_ERR:
        FileClose(FN)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
    End Sub
    Sub Clear_Form()
        ' Set before the loading check so that edits made during setup are still recorded.
        CHANGED = 1
        If FORM_LOADING <> 0 Then Exit Sub
        DAT_IREQ.Text = ""
        DAT_IOUT.Text = ""
        CALC_DONE = 0
        ' Restores the starred caption that marks results as out of date.
        CMD_CALC.Text = "*** Ca&lculate ***"
    End Sub
    Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_ORIENT.SelectedIndexChanged
        CALC_LBL_NANODE.Enabled = True
        DAT_LST_NANODE.Enabled = True

        ' Item data 0 is Horizontal: the count is forced to 1 and locked, and the spacing box is
        ' relabelled as depth.
        Select Case Get_List_Itemdata(LST_ORIENT)

            Case 0
                LBL_SPACE.Text = "Depth:"

                Call Calc_Click(CALC_LBL_LPIPE, DAT_LPIPE)

                CALC_LBL_NANODE.Enabled = False
                DAT_LST_NANODE.Text = 1
                DAT_LST_NANODE.Enabled = False

            Case 1
                LBL_SPACE.Text = "Spacing:"

                ' For Vertical, a nonzero CALC_ITEM reapplies the spacing enable rule for the
                ' current count; otherwise Calc_Click receives the count label and box.
                If CALC_ITEM Then
                    DAT_LST_NANODE_SelectedIndexChanged(DAT_LST_NANODE, New System.EventArgs())
                Else
                    Call Calc_Click(CALC_LBL_NANODE, DAT_LST_NANODE)
                End If

        End Select
        Clear_Form()
    End Sub
    Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim FN As Short
        Dim ORIENT As Short
        Dim SNAME As String = ""
        APP_CANCEL = 0
        FN = 0
        Dim STATUS As Short = 1

        SKIP_DATE = 0

        ' Stored in the shared print state so the Do_Print helpers draw on this page.
        PRINT_EVENT = e

        On Error GoTo PRINT_ERR
        Call Calc_Line_Height((PRINT_EVENT))

        Call Do_Print_Title("Sacrificial Anodes Calculation", LOCAL_TITLE, STATUS)
        Call Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, STATUS)
        Call Do_Print_Filename(FILENAME, STATUS)

        Call Do_Print_Calc_Title(0, STATUS, "")
        ' Each added PRINT_LSPACE inserts a blank line before the next section.
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ORIENT = Get_List_Itemdata(LST_ORIENT)

        Call Do_One_Line("Anode Orientation", (LST_ORIENT.Text), STATUS, 0)
        SNAME = "  " & Get_Print_Lbl(LBL_ODPIPE.Text)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Pipe Data...", 0, STATUS, 0)

        Call Do_Print_Pipe((DAT_LST_OD.Text), ("  Pipe Size/Type Code"), SNAME, (UNIT_LST_DUS1.Text), 0, False, SNAME, STATUS)

        Call Do_One_Line("  Coating Efficiency", (DAT_COAT.Text & " " & UNIT_LST_EUS1.Text), STATUS, 0)
        Call Do_One_Line("  Pipe Length", (DAT_LPIPE.Text & " " & UNIT_LST_LUS1.Text), STATUS, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Anode Data...", 0, STATUS, 0)
        Call Do_One_Line("  Anode Size/Type Code", (LST_TYPE.Text), STATUS, 0)
        Call Do_One_Line("  Anode Weight", (DAT_WEIGHT.Text & " " & UNIT_LST_WTUS.Text), STATUS, 0)
        Call Do_One_Line("  Anode Diameter", (DAT_DANODE.Text & " " & UNIT_LST_DUS2.Text), STATUS, 0)
        Call Do_One_Line("  Anode Length", (DAT_LANODE.Text & " " & UNIT_LST_LUS2.Text), STATUS, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_One_Line("  Number Of Anodes", (DAT_LST_NANODE.Text), STATUS, 0)
        Call Do_One_Line("  Anode Life", (DAT_LIFE.Text & " " & UNIT_LST_TIMEUS.Text), STATUS, 0)
        Call Do_One_Line("  Utilization Factor", (DAT_UFACT.Text & " " & UNIT_LST_EUS2.Text), STATUS, 0)

        ' The spacing or depth line is printed only while its box is visible, using the current
        ' label caption.
        If DAT_SPACE.Visible = True Then
            Call Do_One_Line("  Anode " & Get_Print_Lbl((LBL_SPACE.Text)), (DAT_SPACE.Text & " " & UNIT_LST_LUS3.Text), STATUS, 0)
        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Soil Data...", 0, STATUS, 0)
        Call Do_One_Line("  Soil Resistivity", (DAT_RSOIL.Text & " " & UNIT_LST_RUS.Text), STATUS, 0)
        Call Do_One_Line("  Current Requirement", (DAT_ISOIL.Text & " " & UNIT_LST_IUS1.Text), STATUS, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Calculated Values...", 0, STATUS, 0)
        Call Do_One_Line("  Current Required To Protect Pipe", (DAT_IREQ.Text & " " & UNIT_LST_IUS2.Text), STATUS, 0)
        Call Do_One_Line("  Anode Current Output", (DAT_IOUT.Text & " " & UNIT_LST_IUS2.Text), STATUS, 0)

        Call Do_Print_Notes_Title(STATUS)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' The solved-value notes appear only when results are current; CALC_ITEM and CALC_ITEM_2
        ' pick which notes are printed.
        If CALC_DONE Then
            Select Case CALC_ITEM
                Case Calculation_Type.Anode_Count
                    Call Do_Print_Notes("The Number Of Anodes value was calculated.", 0, STATUS, 0)
                Case Calculation_Type.Pipe_Length
                    Call Do_Print_Notes("The Pipe Length value was calculated.", 0, STATUS, 0)
            End Select
            Select Case CALC_ITEM_2
                Case Calculation_Type.Utilization_Factor
                    Call Do_Print_Notes("The Utilization Factor value was calculated.", 0, STATUS, 0)
                Case Calculation_Type.Anode_Life
                    Call Do_Print_Notes("The Anode Life value was calculated.", 0, STATUS, 0)
            End Select

            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Call Do_Print_Notes("Comments:", 0, STATUS, 0)
            Call Do_Print_Notes("These calculations are only valid for circular steel pipe.", 0.1F, STATUS, 0)
        Else
            Call Do_Print_Notes("*** Calculation Not Completed ***", 0, STATUS, 0)
        End If

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("References:", 0, STATUS, 0)
        Call Do_Print_Notes("Calculation Method - " & Get_CP_Eq_Ref(0), 0.1F, STATUS, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Calculation Notes:", 0, STATUS, 0)
        Call Do_Print_Notes(LOCAL_NOTES, 0.1F, STATUS, 0)

        Call Do_Print_Prgm(-STATUS)

        ' Lets a pending cancel request be processed; APP_CANCEL of -1 turns into message code -2.
        Application.DoEvents()
        If APP_CANCEL = -1 Then
            FN = -2
        End If

PRINT_DONE:
        ' The report is always a single page.
        e.HasMorePages = False
        Call SetPrint.Close()

        On Error GoTo 0
        Call Set_App_Wait(0)
        Call Do_Print_Msg(FN)
        Exit Sub
PRINT_ERR:

        ' Cancel sets APP_CANCEL to True, which is -1 in Visual Basic, sets code -3 and jumps to
        ' the cleanup; Retry reruns the failing statement.
        If (MsgBox("Unknown Print Error.", MsgBoxStyle.Exclamation + MsgBoxStyle.RetryCancel, "LantaNia Error...") = MsgBoxResult.Cancel) Then
            APP_CANCEL = True
            FN = -3
            Resume PRINT_DONE
        End If
        Resume
    End Sub
    Sub Clear_All()
        CALC_OK = 0
        DAT_LST_NANODE.Text = ""
        DAT_COAT.Text = ""
        DAT_ISOIL.Text = ""
        DAT_LIFE.Text = ""
        DAT_LPIPE.Text = ""
        DAT_LST_OD.Text = ""
        DAT_RSOIL.Text = ""
        DAT_SPACE.Text = ""
        DAT_UFACT.Text = ""

        ' The anode diameter, length and weight are blanked only when the anode list item data is
        ' above 9999; otherwise they keep their values.
        If Get_List_Itemdata(LST_TYPE) > 9999 Then
            DAT_DANODE.Text = ""
            DAT_LANODE.Text = ""
            DAT_WEIGHT.Text = ""
        End If
        LOCAL_TITLE = ""
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""
        ' Clear_Form runs before FILENAME is reset so that results are blanked and the form is
        ' marked changed.
        Call Clear_Form()
        FILENAME = ""
        Me.Text = "Sacrificial Anodes..."
    End Sub
    Sub CK_Calc()
        ' While CALC_OK is 0, pressing Enter only blanks the results and does not calculate.
        If CALC_OK <> 0 Then
            CMD_CALC_Click((CMD_CALC), New System.EventArgs())
        Else
            Call Clear_Form()
        End If
    End Sub
End Class
