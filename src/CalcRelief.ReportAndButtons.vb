Partial Friend Class CalcRelief
    Inherits System.Windows.Forms.Form
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths

    ''' <summary>
    ''' Builds the whole report inside one PrintPage event. The event args go into PRINT_EVENT for
    ''' the shared Do_Print_ helpers, which advance PRINT_Y as they write. The sections run in
    ''' order: header, valve data, operating data, calculated values, base properties, notes and
    ''' references. HasMorePages is always set False, so the report is a single page. On an error,
    ''' Cancel jumps to cleanup with retapp -3, and any other reply retries the failing line.
    ''' </summary>
    Sub Print_Handler(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
        Dim reply As Short, retapp As Short = 0
        Dim tstr As String, tstr2 As String
        Dim PAGE_NO As Short = 1

        APP_CANCEL = 0
        SKIP_DATE = 0

        ' PRINT_EVENT must be set before Calc_Line_Height and the print helpers run, because they
        ' draw through it.
        PRINT_EVENT = e

        On Error GoTo err_handler

        Call Calc_Line_Height(PRINT_EVENT)

        Call Do_Print_Title("Relief Valve Values Calculation", LOCAL_TITLE, PAGE_NO)
        Call Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PAGE_NO)
        Call Do_Print_Filename(FILENAME, PAGE_NO)

        Call Do_Print_Calc_Title(0, PAGE_NO, "")

        ' Each PRINT_LSPACE added to PRINT_Y leaves a blank line between report sections.
        PRINT_Y += PRINT_LSPACE

        Call Do_Print_Notes("Relief Valve Data...", 0, PAGE_NO, 0)
        Call Do_One_Line("  Relief Valve Size/Type Code", LST_ST.Text, PAGE_NO, 0)
        tstr = "  " + LBL_CGRATE.Text
        tstr2 = "  " + CALC_LBL_CG.Text
        ' The rated and required valve factors carry an area unit only while the area unit list is
        ' visible; otherwise the bare values are printed.
        If UNIT_LST_AUS.Visible Then
            Call Do_One_Line(tstr, DAT_CGRATE.Text + " " + UNIT_LST_AUS.Text, PAGE_NO, 0)
            Call Do_One_Line(tstr2, DAT_CGCALC.Text + " " + UNIT_LST_AUS.Text, PAGE_NO, 0)
        Else
            Call Do_One_Line(tstr, DAT_CGRATE.Text, PAGE_NO, 0)
            Call Do_One_Line(tstr2, DAT_CGCALC.Text, PAGE_NO, 0)
        End If
        PRINT_Y += PRINT_LSPACE

        Call Do_Print_Notes("Operating Data...", 0, PAGE_NO, 0)
        Call Do_One_Line("  Flow Rate", DAT_Q.Text + " " + UNIT_LST_QUS.Text, PAGE_NO, 0)
        Call Do_One_Line("  Inlet Pressure", DAT_PIN.Text + " " + UNIT_LST_PUS.Text, PAGE_NO, 0)
        Call Do_One_Line("  Outlet Pressure", DAT_POUT.Text + " " + UNIT_LST_PUS.Text, PAGE_NO, 0)
        Call Do_One_Line("  Inlet Temperature", DAT_TIN.Text + " " + UNIT_LST_TUS.Text, PAGE_NO, 0)
        Call Do_Print_Patm(GP.PATM_METHOD, "  " + LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, PAGE_NO)
        ' The set pressure line appears only when its input field is enabled.
        If DAT_SETP.Enabled Then
            Call Do_One_Line("  " + LBL_SETP.Text, DAT_SETP.Text + " " + UNIT_LST_PUS.Text, PAGE_NO, 0)
        End If
        PRINT_Y += PRINT_LSPACE

        Call Do_Print_Notes("Calculated Values...", 0, PAGE_NO, 0)
        Call Do_One_Line("  Differential Pressure (Pressure Drop)", DAT_DP.Text, PAGE_NO, 0)
        Call Do_One_Line("  Outlet Temperature", DAT_TOUT.Text, PAGE_NO, 0)
        ' InStr returns the match position, or 0 when there is none, so any nonzero result counts
        ' as true. A label containing "  Valve" gets the valve factor ratio wording, and any other
        ' label gets the area ratio wording.
        If InStr(1, LBL_RATIO.Text, "  Valve") Then
            Call Do_One_Line("  Ratio Of Required To Rated Valve Factors (Valve Factor Ratio)", DAT_RATIO.Text, PAGE_NO, 0)
        Else
            Call Do_One_Line("  Ratio Of Required Area Values (Area Ratio)", DAT_RATIO.Text, PAGE_NO, 0)
        End If

        Call Do_One_Line("  Maximum Outlet Velocity", DAT_VEL.Text + " " + UNIT_LST_VELUS.Text, PAGE_NO, 0)
        Call Do_One_Line("  Flow Mode", DAT_MODE.Text, PAGE_NO, 0)

        ' Each flag tells Print_Base_Props whether to list that base property: 1 prints it and 0
        ' leaves it out, so V and HV are omitted here.
        Dim base_ok As BASE_PROP_OK
        base_ok.PB = 1
        base_ok.TB = 1
        base_ok.V = 0
        base_ok.SG = 1
        base_ok.CPCV = 1
        base_ok.HV = 0
        base_ok.PRP = 1
        base_ok.PATM = 1
        base_ok.PATM_METHOD = 1
        base_ok.ZF = 1
        base_ok.Z_METHOD = 1
        Call Print_Base_Props(GP, base_ok, PATM, ZF, PAGE_NO, 1)

        Call Do_Print_Notes_Title(PAGE_NO)
        PRINT_Y += PRINT_LSPACE
        ' CALC_ITEM is the Tag of the label chosen in Calc_Click: 0 is the valve factor, 1 the
        ' flow rate, 2 the inlet pressure and 3 the outlet pressure.
        If CALC_DONE <> 0 Then
            Select Case CALC_ITEM
                Case 0
                    Call Do_Print_Notes("The Required Valve Factor value was calculated.", 0, PAGE_NO, 0)
                Case 1
                    Call Do_Print_Notes("The Flow Rate value was calculated.", 0, PAGE_NO, 0)
                Case 2
                    Call Do_Print_Notes("The Inlet Pressure value was calculated.", 0, PAGE_NO, 0)
                Case 3
                    Call Do_Print_Notes("The Outlet Pressure value was calculated.", 0, PAGE_NO, 0)
            End Select
            If ignored Then
                PRINT_Y += PRINT_LSPACE
                calc_msg = "*** At Least One Calculation Violation Was Ignored ***"
                Call Do_Print_Notes(calc_msg, 0, PAGE_NO, 0)
            End If
        Else
            Call Do_Print_Notes("*** Calculation Not Completed ***", 0, PAGE_NO, 0)
        End If

        PRINT_Y += PRINT_LSPACE
        Call Do_Print_Notes("References:", 0, PAGE_NO, 0)
        Call Do_Print_Notes("Atmospheric Pressure Method - " + Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, PAGE_NO, 0)
        Call Do_Print_Notes("Compressibility Factor Method - " + Get_Z_Eq_Ref(GP.Z_METHOD), 0.1, PAGE_NO, 0)

        ' The item data of the selected valve type indexes RLF; a value of -1 or below skips every
        ' RLF lookup that follows.
        Dim rlf_ref As Short
        rlf_ref = Get_List_Itemdata(LST_ST)
        Call Do_Print_Notes("Flow Equation - " + Get_Rlf_Eq_Ref(rlf_ref), 0.1, PAGE_NO, 0)

        If rlf_ref > -1 Then Call Do_Print_Notes("Relief Valve Data - " + MakeStr(RLF(rlf_ref).REF), 0.1, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE
        Call Do_Print_Notes("Calculation Notes:", 0, PAGE_NO, 0)
        If rlf_ref > -1 Then
            tstr = MakeStr(RLF(rlf_ref).DESC)
            If tstr <> "" Then Call Do_Print_Notes("Relief Valve Description - " + tstr, 0.1, PAGE_NO, 0)
        End If
        Call Do_Print_Notes(LOCAL_NOTES, 0.1, PAGE_NO, 0)

        Call Do_Print_Prgm(-PAGE_NO)

        ' Lets queued window messages be processed before APP_CANCEL is checked.
        Application.DoEvents()

        ' True is -1 in Visual Basic, so only a value of exactly -1 sets the outcome code to -2
        ' for Do_Print_Msg.
        If APP_CANCEL = True Then
            retapp = -2
        End If

' Reached both after normal printing and from the Cancel path of the error handler. Both paths
' close SetPrint, clear the wait state and report retapp.
err_pr:
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()

        On Error GoTo 0

        Call Set_App_Wait(0)
        Call Do_Print_Msg(retapp)

        Exit Sub

' Any reply other than Cancel reaches the bare Resume, which reruns the failing statement. The
' prompt therefore repeats until the statement succeeds or the user cancels.
err_handler:
        reply = MsgBox("Print Error - Check Printer and Connections & Try Again.", vbExclamation + vbYesNo + vbOKCancel, "LantaNia Error...")
        If reply = vbCancel Then
            APP_CANCEL = True
            retapp = -3
            Resume err_pr
        End If

        Resume

    End Sub
    ''' <summary>
    ''' Adapts the Z row to the atmospheric pressure method. Method 0 disables the row. Method 11
    ''' relabels it as atmospheric pressure with absolute pressure units. Any other method shows
    ''' elevation with ZUS units. The current unit text is saved first because Make_List_Units
    ''' rebuilds the list.
    ''' </summary>
    Public Sub Set_Patm(ByRef PA_METHOD As Short)

        Dim save_ZUS As String = UNIT_LST_ZUS.Text
        Dim restore_patm_flag As Short = 0

        ' A label starting with "A" means the row already showed atmospheric pressure, so its
        ' previous absolute unit is kept. Otherwise the unit is derived from the pressure unit
        ' through Set_Pus_Abs.
        If Strings.Left(LBL_Z.Text, 1) = "A" Then restore_patm_flag = 1

        Select Case PA_METHOD
            Case 0
                LBL_Z.Enabled = False
                DAT_Z.Enabled = False
                UNIT_LST_ZUS.Enabled = False

            Case 11
                LBL_Z.Text = "Atm Pressure:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                Call Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
                If restore_patm_flag Then
                    Call Set_List(UNIT_LST_ZUS, save_ZUS)
                Else
                    Call Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If

            Case Else
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                Call Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                ' When the row switches from atmospheric pressure to elevation, save_ZUS holds a
                ' pressure unit rather than an elevation unit.
                Call Set_List(UNIT_LST_ZUS, save_ZUS)

        End Select

    End Sub
    ''' <summary>
    ''' After a completed calculation (CALC_OK), reruns it through the same handler as the Calculate
    ''' button; otherwise only clears the results.
    ''' </summary>
    Public Sub CK_Calc()
        If CALC_OK Then
            CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Call Clear_Form()
        End If
    End Sub
    ''' <summary>
    ''' Loads an older calculation file field by field, so the read order must match the file
    ''' exactly. First come a discarded leading field and line, then six numbers and a set pressure
    ''' only when verno &gt; 61. Unit lines, the calculated item and the base properties follow,
    ''' using the extended layout when verno &gt; 60. The title, project, prepared, reviewed and
    ''' notes fields come last.
    ''' </summary>
    Public Sub Get_GC60(ByRef DATAFILE As String, ByRef verno As Short)

        Dim f As Short
        Dim tstr As String = ""
        Dim tstr2 As String

        ' With Resume Next, a failed read leaves that control unchanged and loading carries on.
        On Error Resume Next

        ' Cleared so the loaded values are not treated as a finished result until the user
        ' recalculates.
        CALC_OK = False

        f = FreeFile()

        FileOpen(f, DATAFILE, OpenMode.Input)

        Input(f, tstr)

        tstr = LineInput(f)

        Dim tsng As Single

        Input(f, tsng)
        ' "0.##########" shows up to ten decimals and drops trailing zeros, so 12.5 shows as
        ' "12.5".
        DAT_CGCALC.Text = Format(tsng, "0.##########")
        Input(f, tsng)
        DAT_Q.Text = Format(tsng, "0.##########")
        Input(f, tsng)
        DAT_PIN.Text = Format(tsng, "0.##########")
        Input(f, tsng)
        DAT_POUT.Text = Format(tsng, "0.##########")
        Input(f, tsng)
        DAT_TIN.Text = Format(tsng, "0.##########")
        Input(f, tsng)
        DAT_Z.Text = Format(tsng, "0.##########")

        If verno > 61 Then
            Input(f, tsng)
            DAT_SETP.Text = Format(tsng, "0.##########")
        End If

        tstr = LineInput(f)

        Call Set_List(LST_ST, Trim(tstr))

        tstr = LineInput(f)

        Call Set_List(UNIT_LST_QUS, Trim(tstr))

        tstr = LineInput(f)

        Call Set_List(UNIT_LST_PUS, Trim(tstr))

        tstr = LineInput(f)

        Call Set_List(UNIT_LST_TUS, Trim(tstr))

        ' This line holds the Z unit. It is applied only at the end, after Set_Patm has rebuilt
        ' UNIT_LST_ZUS for the loaded method.
        tstr2 = LineInput(f)

        tstr = LineInput(f)

        Call Set_List(UNIT_LST_AUS, Trim(tstr))

        tstr = LineInput(f)

        Call Set_List(UNIT_LST_VELUS, Trim(tstr))

        Input(f, CALC_ITEM)

        ' Calc_Click marks the matching label and field and resets CALC_ITEM from that label's
        ' Tag.
        Select Case CALC_ITEM
            Case 0
                Call Calc_Click(CALC_LBL_CG, DAT_CGCALC)
            Case 1
                Call Calc_Click(CALC_LBL_Q, DAT_Q)
            Case 2
                Call Calc_Click(CALC_LBL_PI, DAT_PIN)
            Case 3
                Call Calc_Click(CALC_LBL_PO, DAT_POUT)
        End Select

        If verno > 60 Then
            Call Read_GP_GC60(f, GP, 1)
        Else
            Call Read_GP_GC60(f, GP, 0)
        End If

        ' Needs the GP.PATM_METHOD value just read by Read_GP_GC60.
        Call Set_Patm(GP.PATM_METHOD)

        LOCAL_TITLE = LineInput(f)
        LOCAL_PROJECT = LineInput(f)
        LOCAL_PREPARED = LineInput(f)
        LOCAL_REVIEWED = LineInput(f)
        LOCAL_NOTES = CalcNotes.Notes_IO(f)

        FileClose(f)

        ' Error trapping is turned off before the final Set_List, so an error there is not skipped
        ' silently.
        On Error GoTo 0
        Call Set_List(UNIT_LST_ZUS, tstr2)

    End Sub
    ''' <summary>
    ''' Makes one of four values the calculated one. It first clears the underline, tooltip and
    ''' calculated state on all four label and field pairs, then marks the chosen pair. save_ITEM
    ''' keeps the previous choice, so moving away from the valve factor (0) can offer to copy the
    ''' rated factor into the required field.
    ''' </summary>
    Public Sub Calc_Click(ByRef LBL As System.Windows.Forms.Label, ByRef DAT As Object)
        Dim save_ITEM As Short = CALC_ITEM

        Call Set_Font_Underline(CALC_LBL_PI, 0)
        Call Set_Font_Underline(CALC_LBL_PO, 0)
        Call Set_Font_Underline(CALC_LBL_Q, 0)
        Call Set_Font_Underline(CALC_LBL_CG, 0)

        Call Set_Calc_Tip_(CALC_LBL_PI, 0, TT)
        Call Set_Calc_Tip_(CALC_LBL_PO, 0, TT)
        Call Set_Calc_Tip_(CALC_LBL_Q, 0, TT)
        Call Set_Calc_Tip_(CALC_LBL_CG, 0, TT)

        Call Set_Calc(DAT_PIN, 0, 0, TT)
        Call Set_Calc(DAT_POUT, 0, 0, TT)
        Call Set_Calc(DAT_Q, 0, 0, TT)
        Call Set_Calc(DAT_CGCALC, 0, 0, TT)

        CALC_ITEM = LBL.Tag

        Call Set_Font_Underline(LBL, 1)
        Call Set_Calc_Tip_(LBL, 1, TT)
        Call Set_Calc(DAT, 1, 0, TT)

        If DAT.Focused Then
            Me.SelectNextControl(DAT, True, True, True, True)
        End If
        Call Clear_Form()

        ' The calculation table menu is available only while the flow rate (item 1) is being
        ' calculated.
        If CALC_ITEM = 1 Then
            MENU_CALC_TABLE.Enabled = True
        Else
            MENU_CALC_TABLE.Enabled = False
        End If

        ' The prompt is skipped while FORM_LOADING is nonzero.
        If FORM_LOADING = 0 Then
            If save_ITEM = 0 And CALC_ITEM <> 0 Then
                If MsgBox("Set Required Valve Factor To Rated Value.", vbQuestion + vbYesNo, "LantaNia Message...") = vbYes Then
                    DAT_CGCALC.Text = DAT_CGRATE.Text
                End If
            End If
        End If
        ' cg_ok carries the choice to the area unit handler, which prompts only when it is above
        ' zero, that is, when the valve factor is not being calculated.
        cg_ok = CALC_ITEM

    End Sub
    ''' <summary>
    ''' Any exception from closing the calculation table is swallowed, so the unit change goes
    ''' through even when no table is open.
    ''' </summary>
    Private Sub UNIT_LST_PUS_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged

        UNITS_P.Text = UNIT_LST_PUS.Text
        Call Clear_Form()
        Try
            form_calc_table.close()
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' For valve types with equation code 12 to 14, 19 or 20, the rated factor is rescaled from the
    ''' table unit to the selected unit as A times the table unit factor, divided by the selected
    ''' unit factor. For example, with A = 3, a table factor of 4 and a selected factor of 2,
    ''' DAT_CGRATE becomes 6. Other codes leave DAT_CGRATE unchanged.
    ''' </summary>
    Private Sub UNIT_LST_AUS_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles UNIT_LST_AUS.SelectedIndexChanged

        Dim rlf_ref As Short, tstr As String = ""

        rlf_ref = Get_List_Itemdata(LST_ST)

        If rlf_ref > -1 Then
            With RLF(rlf_ref)
                Select Case .EQ
                    Case 12 To 14, 19, 20
                        tstr = Map_Rlf_Table_Aus(MakeStr(.AUS))
                        DAT_CGRATE.Text = Format(.A * Calc_Fact("AUS", tstr, 0) / Calc_Fact("AUS", UNIT_LST_AUS.Text, 0), DEC(44).FORMAT_STR)
                        If FORM_LOADING = 0 Then
                            If cg_ok > 0 Then
                                If MsgBox("Set Required Valve Factor To Rated Value.", vbQuestion + vbYesNo, "LantaNia Message...") = vbYes Then
                                    DAT_CGCALC.Text = DAT_CGRATE.Text
                                End If
                            End If
                        End If
                        ' cg_ok is reset so a later unit change prompts only if the valve factor
                        ' is still not the calculated item.
                        cg_ok = CALC_ITEM

                End Select
            End With
        End If

        UNITS_AREA.Text = UNIT_LST_AUS.Text
        Call Clear_Form()

    End Sub
    Private Sub CALC_LBL_CG_Click(sender As Object, e As EventArgs) Handles CALC_LBL_CG.Click
        Dim Item As System.Windows.Forms.Label = sender
        Call Calc_Click(Item, DAT_CGCALC)
        sender = Item
    End Sub
    Private Sub CALC_LBL_PI_Click(sender As Object, e As EventArgs) Handles CALC_LBL_PI.Click
        Dim Item As System.Windows.Forms.Label = sender
        Call Calc_Click(Item, DAT_PIN)
        sender = Item
    End Sub
    Private Sub CALC_LBL_PO_Click(sender As Object, e As EventArgs) Handles CALC_LBL_PO.Click
        Dim Item As System.Windows.Forms.Label = sender
        Call Calc_Click(Item, DAT_POUT)
        sender = Item
    End Sub
    Private Sub CALC_LBL_Q_Click(sender As Object, e As EventArgs) Handles CALC_LBL_Q.Click
        Dim Item As System.Windows.Forms.Label = sender
        Call Calc_Click(Item, DAT_Q)
        sender = Item
    End Sub
    ''' <summary>
    ''' The edited base properties are read back into GP only when the edit was not cancelled
    ''' (APP_CANCEL 0). The Z row is then refreshed for a possibly new method. The calculation table
    ''' is closed in either case.
    ''' </summary>
    Private Sub CMD_BCOND_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_BASE.Click

        Call Set_Base_Props(0, GP)

        If APP_CANCEL = 0 Then
            Call Get_Base_Props(0, GP)
            Call Set_Patm(GP.PATM_METHOD)
            Call Clear_Form()
        End If

        Try
            form_calc_table.close()
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Results are cleared first, then CALC_OK is set so a later CK_Calc reruns the calculation.
    ''' </summary>
    Private Sub CMD_CALC_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_CALC.Click

        Call Clear_Form()
        CALC_OK = 1
        Call Calculate(0, 0)

    End Sub
    Private Sub CMD_CLEAR_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_CLEAR.Click

        Call Clear_All()

    End Sub
    ''' <summary>
    ''' The save prompt appears only when a file is loaded and has changed; Cancel leaves the form
    ''' open. CANCEL_OK False here separates this exit from the Cancel button, which sets it to 1.
    ''' </summary>
    Private Sub CMD_CLOSE_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_CLOSE.Click

        If FILENAME <> "" And CHANGED Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", vbQuestion + vbOKCancel + vbAbortRetryIgnore, "LantaNia Message...")
                Case vbCancel
                    Exit Sub
                Case vbYes
                    Call Save_Data(FILENAME)
            End Select
        End If

        CANCEL_OK = False
        Me.Close()

    End Sub
    Private Sub CMD_CANCEL_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_CANCEL.Click

        CANCEL_OK = 1
        Me.Close()

    End Sub
    Private Sub CMD_HELP_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_HELP.Click

        Call Show_Help_PDF(Me.Name)

    End Sub
    Private Sub CMD_NOTE_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_NOTE.Click

        Call Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)

    End Sub
    ''' <summary>
    ''' On a successful open, earlier results are invalidated and the window title shows the
    ''' lower-cased file name.
    ''' </summary>
    Private Sub CMD_OPEN_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_OPEN.Click

        If Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE) Then
            CALC_OK = False
            Call Clear_Form()
            CHANGED = 0
            Text = "Relief Valve Values - " + LCase(FILENAME) + "..."
        End If
        Exit Sub

    End Sub
    Private Sub CMD_PRINT_Click(eventSender As Object, eventArgs As EventArgs) Handles CMD_PRINT.Click

        SetPrint.ShowDialog()

        ' A nonzero APP_CANCEL after the print setup dialog stops printing before Print_Calc runs.
        If APP_CANCEL Then Exit Sub

        Call Print_Calc(Me)

    End Sub
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
End Class
