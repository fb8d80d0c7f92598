Partial Class CalcRlfSys
	Inherits System.Windows.Forms.Form

    '8-28-09
    Public Sub Print_Calc_Standard(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim RET As Short
        Dim LTITLE As String
        Dim OK As BASE_PROP_OK
        Dim SI_OK As Short
        Dim Local_Sect As Short
        Dim PAGE_NO As Short

        ' Cleared first so that a -1 left over from an earlier print job is not read as a cancel
        ' by the check after Do_Print_Prgm.
        FNCT_GLOBAL.APP_CANCEL = 0
        ' RET is the status handed to Do_Print_Msg at the end: 0 when the page finishes normally,
        ' -2 when APP_CANCEL is -1 after the print job call, and -3 when the user picks Cancel in
        ' the error dialog.
        RET = 0     'init return value.
        FNCT_PRINT.SKIP_DATE = 0

        ' SI_OK is fixed at 1 here, so the schematic is always printed. PAGE_NO starts at 1, and
        ' every helper below takes it as the page number and counts it up on each new page.
        SI_OK = 1
        PAGE_NO = 1

        ' Stored in the shared FNCT_PRINT state before any helper runs; the line-height call reads
        ' it from there, and HasMorePages is later set through it.
        FNCT_PRINT.PRINT_EVENT = e

        'We've changed the error handling strategy:
        'Before going to the printer we must attempt to attach to it so the user doesn't
        'have to go thru this stuff again - just cancel the printing process.

        'New method.
        On Error GoTo L_ERR
        'End new method.

        'Calculate number of lines per page for fit and subscript lines.
        FNCT_PRINT.Calc_Line_Height(FNCT_PRINT.PRINT_EVENT)

        'Print the page number at the bottom.
        '09Mar2022 - Two line title option.
        Call FNCT_PRINT.Do_Print_Title("Relief Valve & Piping System Calculation - Standard Report", LOCAL_TITLE, PAGE_NO)

        'Do project name left, prepared & reviewed by print on the right margin
        Call FNCT_PRINT.Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PAGE_NO)

        'Print the file name under the project name at the top.
        FNCT_PRINT.Do_Print_Filename(FILENAME, PAGE_NO)

        'Print the flow diagram for empty systems.
        If SI_OK Then Call Print_Schematic(0, PAGE_NO)

        'Print the actual project report.
        'Print header info.
        Call FNCT_PRINT.Do_Print_Section_Title("General Data...", PAGE_NO, 1)
        ' Adding PRINT_LSPACE to the shared PRINT_Y cursor leaves a gap before the next group; the
        ' same step recurs before each block below.
        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        Call FNCT_PRINT.Do_One_Line("Station Identification", DAT_STA_ID.Text, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("Station Description", DAT_STA_DESC.Text, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("District Identification", DAT_DIST_ID.Text, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("Legal Description", DAT_LEGAL.Text, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("Location", DAT_LOC.Text, PAGE_NO, 0)

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        Call FNCT_PRINT.Do_One_Line("Review Date", DAT_DATE.Text, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("Reviewed By", DAT_BY.Text, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("Previous Review Date", DAT_PREV.Text, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("Next Review Date", DAT_NEXT.Text, PAGE_NO, 0)

        'UPstream data/results
        Call FNCT_PRINT.Do_Print_Section_Title("Upstream Piping Data/Results...", PAGE_NO, 1)
        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        ' The third argument is the text used when the upstream piping has no components.
        Call FNCT_PRINT.Do_Print_Comp_List(COMP_UP, "Components...", "No Components Are Defined For The Upstream Piping.", 0, "", 1, PAGE_NO)

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        ' Value and unit are joined with a space so they print as a single entry on one line.
        Call FNCT_PRINT.Do_One_Line("Pipe Efficiency", DAT_EFF_UP.Text & " " & UNIT_LST_EUS.Text, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("Pipe Flow Equation", DAT_LST_EQN_UP.Text, PAGE_NO, 0)

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        Call FNCT_PRINT.Do_Print_Notes("Conditions...", 0.0, PAGE_NO, 0)

        Call FNCT_PRINT.Do_One_Line("  Inlet Pressure", DAT_PIN_UP.Text & " " & UNIT_LST_PUS.Text, PAGE_NO, 0)

        ' The label passed in is the current LBL_Z text, which Set_Patm switches between "Atm
        ' Pressure:" and "Elevation:", so the printed row follows whichever input is active.
        Call FNCT_PRINT.Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, PAGE_NO)

        Call FNCT_PRINT.Do_One_Line("  Flowing Temperature", DAT_TEMP_UP.Text & " " & UNIT_LST_TUS.Text, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("  Flow Rate", DAT_Q_UP.Text & " " & UNIT_LST_QUS.Text, PAGE_NO, 0)

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        Call FNCT_PRINT.Do_Print_Notes("Calculated Values...", 0.0, PAGE_NO, 0)
        ' Calculated fields are printed from their Text alone, with no unit list appended, so
        ' whatever the result box shows is printed verbatim.
        Call FNCT_PRINT.Do_One_Line("  Outlet Pressure", DAT_OUTP_UP.Text, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("  Maximum Velocity", DAT_MAXV_UP.Text & " " & UNIT_LST_VELUS.Text, PAGE_NO, 0)

        'Relief Valve Data...
        Call FNCT_PRINT.Do_Print_Section_Title("Relief Valve Data/Results...", PAGE_NO, 1)
        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        Call FNCT_PRINT.Do_One_Line("Relief Valve Size/Type Code", DAT_LST_VALVE.Text, PAGE_NO, 0)
        ' The area unit is appended only while its unit list is enabled; otherwise the size value
        ' prints bare under whatever LBL_SIZEF currently reads.
        If UNIT_LST_AUS.Enabled Then
            Call FNCT_PRINT.Do_One_Line(LBL_SIZEF.Text, DAT_SIZEF.Text & " " & UNIT_LST_AUS.Text, PAGE_NO, 0)
        Else
            Call FNCT_PRINT.Do_One_Line(LBL_SIZEF.Text, DAT_SIZEF.Text, PAGE_NO, 0)
        End If
        Call FNCT_PRINT.Do_One_Line("Set Pressure", DAT_SETP.Text & " " & UNITS_SETP.Text, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("Minimum Build-Up Pressure", DAT_MIN_BUILD.Text & " " & UNITS_MIN_BUILD.Text, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("Number Of Valves", DAT_LST_NO_V.Text, PAGE_NO, 0)
        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        Call FNCT_PRINT.Do_One_Line("Minimum Downstream Flow Rate", DAT_Q_DN.Text & " " & UNITS_QUS_DN.Text, PAGE_NO, 0)

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        Call FNCT_PRINT.Do_Print_Notes("Calculated Values...", 0.0, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("  Inlet (Build-Up) Pressure", DAT_INP_V.Text, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("  Outlet (Back) Pressure", DAT_OUTP_V.Text, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("  Outlet Temperature", DAT_OUTT_V.Text, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("  Flow Rate", DAT_Q_V.Text, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("  Outlet Velocity", DAT_OUTV_V.Text, PAGE_NO, 0)

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        Call FNCT_PRINT.Do_Print_Notes("  Operating Status...", 0.0, PAGE_NO, 0)
        ' Headings in this report use a 0.0 offset and the detail lines beneath them use 0.1, as
        ' with the status text here.
        Call FNCT_PRINT.Do_Print_Notes(DAT_STATUS.Text, 0.1, PAGE_NO, 0)

        'Stack data/results
        Call FNCT_PRINT.Do_Print_Section_Title("Stack Piping Data/Results...", PAGE_NO, 1)
        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        Call FNCT_PRINT.Do_Print_Comp_List(COMP_STACK, "Components...", "No Components Are Defined For The Stack Piping.", 0, "", 1, PAGE_NO)

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        Call FNCT_PRINT.Do_One_Line("Pipe Efficiency", DAT_EFF_STK.Text & " " & UNITS_EFF.Text, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("Pipe Flow Equation", DAT_LST_QEQN_STK.Text, PAGE_NO, 0)

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        Call FNCT_PRINT.Do_Print_Notes("Conditions...", 0.0, PAGE_NO, 0)

        ' CheckState is non-zero for both Checked and Indeterminate, so either state adds the
        ' atmospheric note to the stack outlet pressure line.
        If CK_PATM.CheckState Then
            LTITLE = " (Set To Atmospheric Pressure)"
        Else
            LTITLE = ""
        End If

        Call FNCT_PRINT.Do_One_Line("  Outlet Pressure", DAT_OUTP_STK.Text & " " & UNITS_PUS_STK.Text & LTITLE, PAGE_NO, 0)
        ' The sonic-velocity note is added only when OPT_SONIC is selected.
        If OPT_SONIC.Checked Then
            FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
            Call FNCT_PRINT.Do_Print_Notes("The Stack Flow Rate May Be Limited To Sonic Velocity", 0.0, PAGE_NO, 0)
        End If

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        Call FNCT_PRINT.Do_Print_Notes("Calculated Values...", 0.0, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("  Inlet Pressure", DAT_INP_STK.Text, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("  Flow Rate", DAT_Q_STK.Text, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("  Maximum Velocity", DAT_MAXV_STK.Text, PAGE_NO, 0)

        'Compliance data.
        Call FNCT_PRINT.Do_Print_Section_Title("Compliance Data/Results...", PAGE_NO, 1)
        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        Call FNCT_PRINT.Do_Print_Notes("Relief Valve & Stack Capacity...", 0.0, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("  Required Capacity", DAT_CAP_REQ.Text & " " & UNITS_CAPUS.Text, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("  Calculated Capacity", DAT_CAP_CALC.Text, PAGE_NO, 0)

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        Call FNCT_PRINT.Do_Print_Notes("Build-Up Pressure...", 0.0, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("  Allowable Pressure", DAT_BUILD_ALL.Text & " " & UNITS_BUILDUS.Text, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("  Calculated Maximum Pressure", DAT_BUILD_CALC.Text, PAGE_NO, 0)

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        Call FNCT_PRINT.Do_Print_Notes("Maximum Velocity...", 0.0, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("  Allowable Velocity", DAT_MAXV_ALL.Text & " " & UNITS_MAXVUS.Text, PAGE_NO, 0)
        Call FNCT_PRINT.Do_One_Line("  Calculated Velocity", DAT_MAXV_CALC.Text, PAGE_NO, 0)

        'Get all base property conditions and methodologies.
        OK.PB = 1
        OK.TB = 1
        OK.V = 1
        OK.SG = 0
        OK.CPCV = 0
        OK.HV = 0
        OK.PRP = 1
        OK.PATM = 1         'Includes optimal method.
        OK.PATM_METHOD = 1  'Includes patm input method.
        OK.ZF = 0
        OK.Z_METHOD = 0
        ' The OK flags set just above choose which base properties are listed: PB, TB, V, PRP,
        ' PATM and PATM_METHOD are 1, while SG, CPCV, HV, ZF and Z_METHOD are 0.
        FNCT_PRINT.Print_Base_Props(GP, OK, PATM, ZF, PAGE_NO, 1)

        'Notes and comments
        Call FNCT_PRINT.Do_Print_Notes_Title(PAGE_NO)
        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE

        ' The notes depend on CALC_DONE; CALC_ITEM picks the solved-value line, e.g. 2 prints the
        ' inlet pressure note and 5 the flow rate note, while any other value prints neither.
        If CALC_DONE Then
            Select Case CALC_ITEM
                Case CALC_ITEM_P : Call FNCT_PRINT.Do_Print_Notes("The Inlet Pressure value was calculated.", 0.0, PAGE_NO, 0)
                Case CALC_ITEM_Q : Call FNCT_PRINT.Do_Print_Notes("The Flow Rate value was calculated.", 0.0, PAGE_NO, 0)
            End Select
            FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE

            Call FNCT_PRINT.Do_Print_Notes("Comments:", 0.0, PAGE_NO, 0)
            Call FNCT_PRINT.Do_Print_Notes("The Upstream Elevation is used for all piping and devices.", 0.1, PAGE_NO, 0)
            Call FNCT_PRINT.Do_Print_Notes("The Upstream Flowing Temperature is used for all piping and devices.", 0.1, PAGE_NO, 0)
            Call FNCT_PRINT.Do_Print_Notes("The Relief Valve Set Pressure is assumed to be sensed at the Relief Valve inlet.", 0.1, PAGE_NO, 0)
            Call FNCT_PRINT.Do_Print_Notes("The Downstream Flow Rate is applied at the downstream end of the Upstream Piping.", 0.1, PAGE_NO, 0)
        Else
            ' An incomplete calculation prints only this marker, and the four standing comments
            ' are skipped.
            Call FNCT_PRINT.Do_Print_Notes("*** Calculation Not Completed ***", 0.0, PAGE_NO, 0)
        End If

        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE

        Call FNCT_PRINT.Do_Print_Notes("References:", 0.0, PAGE_NO, 0)
        Call FNCT_PRINT.Do_Print_Notes("Atmospheric Pressure Method - " & FNCT_REF.Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, PAGE_NO, 0)
        ' References are looked up by the ItemData of the selected list entry, not by its display
        ' text, so reordering or renaming list items does not change the lookup.
        Call FNCT_PRINT.Do_Print_Notes("Upstream Pipe Flow Equation - " & FNCT_REF.Get_Pipe_Eq_Ref(FNCT_LIST.Get_List_Itemdata(DAT_LST_EQN_UP)), 0.1, PAGE_NO, 0)
        Call FNCT_PRINT.Do_Print_Notes("Stack Pipe Flow Equation - " & FNCT_REF.Get_Pipe_Eq_Ref(FNCT_LIST.Get_List_Itemdata(DAT_LST_QEQN_STK)), 0.1, PAGE_NO, 0)

        ' The valve's ItemData serves twice: as the key for the flow equation reference and as the
        ' index into FNCT_PROP.RLF.
        Local_Sect = FNCT_LIST.Get_List_Itemdata(DAT_LST_VALVE)

        Call FNCT_PRINT.Do_Print_Notes("Relief Valve Flow - " & FNCT_REF.Get_Rlf_Eq_Ref(Local_Sect), 0.1, PAGE_NO, 0)

        ' A zero ItemData skips the RLF lookup entirely; otherwise an empty REF string from
        ' MakeStr suppresses the line.
        If Local_Sect Then
            LTITLE = FNCT_APP.MakeStr(FNCT_PROP.RLF(Local_Sect).REF)
            If LTITLE <> "" Then
                Call FNCT_PRINT.Do_Print_Notes("Relief Valve Data - " & LTITLE, 0.1, PAGE_NO, 0)
            End If
        End If


        FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
        Call FNCT_PRINT.Do_Print_Notes("Calculation Notes:", 0.0, PAGE_NO, 0)
        ' Same guard for the description; the extra line space is added only when a description is
        ' actually printed.
        If Local_Sect Then
            LTITLE = FNCT_APP.MakeStr(FNCT_PROP.RLF(Local_Sect).DESC)
            If LTITLE <> "" Then
                FNCT_PRINT.PRINT_Y = FNCT_PRINT.PRINT_Y + FNCT_PRINT.PRINT_LSPACE
                Call FNCT_PRINT.Do_Print_Notes("Relief Valve Description - " & LTITLE, 0.1, PAGE_NO, 0)
            End If
        End If

        ' The user's own notes are printed last, whether or not the calculation completed.
        Call FNCT_PRINT.Do_Print_Notes(LOCAL_NOTES, 0.1, PAGE_NO, 0)

        'Home grown print job control method.
        Call FNCT_PRINT.Do_Print_Prgm(-PAGE_NO)
        ' Lets pending UI events run so that a cancel raised during the print job can set
        ' APP_CANCEL before it is tested.
        System.Windows.Forms.Application.DoEvents()

        ' A user cancel (-1) maps to status -2 for Do_Print_Msg.
        If FNCT_GLOBAL.APP_CANCEL = -1 Then
            RET = -2
        Else
        End If

' L0 is reached both by normal fall-through and by Resume L0 from the error dialog; setting
' HasMorePages to False ends the job after this page.
L0:     'Do we have more to print?
        FNCT_PRINT.PRINT_EVENT.HasMorePages = False
        SetPrint.Close()
        ' The handler is switched off before cleanup, so a failure in the remaining calls is not
        ' routed back into L_ERR.
        On Error GoTo 0

        Call FNCT_APP.Set_App_Wait(0)   'Turn off the wait symbol.

        'Does an error message if neccessary.
        Call FNCT_PRINT.Do_Print_Msg(RET)
        Exit Sub

L_ERR:
        'Error dectected.
        If MsgBox("Print Error - Check Printer and Connections & Try Again.", vbExclamation + vbYesNo + vbOKCancel, "LantaNia Error...") = vbCancel Then FNCT_GLOBAL.APP_CANCEL = -1 : RET = -3 : Resume L0
        ' Any answer other than Cancel falls through to Resume, which re-executes the statement
        ' that raised the error, so printing retries from that point.
        Resume
    End Sub

    ' 11/19/01
    Public Sub Set_Patm(ByRef PA_METHOD As Short)
        ' LTMSTR saves the unit text before Make_List_Units rebuilds the list, so the previous
        ' selection can be restored afterwards.
        Dim LTMSTR As String
        Dim LABS As Short

        'This is done to keep the code from resetting the list.
        LTMSTR = UNIT_LST_ZUS.Text

        LABS = 0
        ' LABS is 1 when the label already reads "Atm Pressure:" (it starts with "A"). In that
        ' case the saved unit is already an absolute pressure unit and can be reused as is.
        If Microsoft.VisualBasic.Left(LBL_Z.Text, 1) = "A" Then LABS = 1

        ' Method 0 only disables the label, box and unit list without changing them; 11 switches
        ' to an atmospheric pressure input; every other method switches to elevation.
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
                Call FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
                If LABS Then
                    Call FNCT_LIST.Set_List(UNIT_LST_ZUS, LTMSTR)
                Else
                    ' When switching from elevation, the saved unit is not a pressure unit, so the
                    ' default is derived from the upstream pressure unit through Set_Pus_Abs.
                    Call FNCT_LIST.Set_List(UNIT_LST_ZUS, FNCT_CALCFACT.Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If

            Case Else
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                Call FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                Call FNCT_LIST.Set_List(UNIT_LST_ZUS, LTMSTR)
        End Select

    End Sub

    'Copied from CalcFlowSys 09Mar2022
    '08Jun2021 - Modified to resolve timer object assignment issue.
    Private Sub TMR_Tick(eventSender As System.Object, eventArgs As System.EventArgs)
        Dim IDX As Short
        Dim I As Short

        ' The sender's Tag selects the action: 0 blinks TMR_OBJ, and 1 blinks the captions of
        ' flagged tabs.
        IDX = eventSender.tag
        ' Any error raised while toggling is skipped, so the tick always reaches the DoEvents
        ' call.
        On Error Resume Next

        Select Case IDX
            Case 0
                ' TMR_CNT(IDX) alternates between 0 and 1 on each tick, so two ticks make one full
                ' blink cycle.
                If TMR_CNT(IDX) Then
                    TMR_OBJ.Visible = True
                    TMR_CNT(IDX) = 0
                Else
                    'Visible False is automatically applied to the OBJECT on TimerOFF which results in a blank form.
                    TMR_OBJ.Visible = False
                    TMR_CNT(IDX) = 1
                End If

            Case 1
                If TMR_CNT(IDX) Then
                    ' Only tabs with TB_BAD set alternate: a count of 1 restores their saved
                    ' TB_CAP caption, and a count of 0 shows "***Error***".
                    For I = 0 To TAB.TabPages.Count - 1
                        If TB_BAD(I) Then TAB.TabPages.Item(I).Text = TB_CAP(I)
                    Next
                    TMR_CNT(IDX) = 0
                Else
                    For I = 0 To TAB.TabPages.Count - 1
                        If TB_BAD(I) Then TAB.TabPages.Item(I).Text = "***Error***"
                    Next
                    TMR_CNT(IDX) = 1
                End If
        End Select
        ' Gives the form a chance to repaint the changed captions or visibility before the next
        ' tick.
        System.Windows.Forms.Application.DoEvents()
        On Error GoTo 0
    End Sub

    Public Sub Reset_Tmr(ByRef IDX As Short)
        Dim I As Short

        Select Case IDX
            Case 0
                ' Resetting the count to 0 makes the next start begin with the hide phase, because
                ' a count of 0 takes the Visible = False branch.
                TMR_0.Enabled = False
                TMR_CNT(IDX) = 0
                On Error Resume Next
                ' Guarded with Resume Next so the reset completes even if hiding TMR_OBJ raises an
                ' error.
                TMR_OBJ.Visible = False
                On Error GoTo 0

            Case 1
                TMR_CNT(IDX) = 0
                ' Every caption is restored from TB_CAP regardless of its flag, and all TB_BAD
                ' entries are cleared, so Ck_Error rebuilds the flags from scratch. With the count
                ' at 0, the next blink begins by showing "***Error***".
                For I = 0 To TAB.TabPages.Count - 1
                    TAB.TabPages.Item(I).Text = TB_CAP(I)
                    TB_BAD(I) = 0
                Next I
        End Select
    End Sub

    Public Sub CK_Calc()
        ' When CALC_OK is set, the calculation reruns through the Calculate button handler;
        ' otherwise the form is cleared.
        If CALC_OK Then Call CMD_CALC_Click(CMD_CALC, New System.EventArgs()) Else Call Clear_Form()        'Added 08Apr2015
    End Sub

    Public Sub Ck_Error()
        'This subroutine sets the flag for flashing screen error messages.

        '12Jul2022 - Added to support new errorbox system.
        Dim I As Short
        Dim LBAD As Short

        ' With PREF(5) at zero, nothing here changes: TB_BAD and TMR_1 keep their current values.
        If PREF(PREF_IDX_FLASH_TAB) Then
            LBAD = 0
            ' ToOle turns the ForeColor into an OLE color integer so it can be compared with
            ' RED; any red result field marks its tab. Index 1 covers the upstream results.
            If System.Drawing.ColorTranslator.ToOle(DAT_OUTP_UP.ForeColor) = RED Then LBAD = 1
            If System.Drawing.ColorTranslator.ToOle(DAT_MAXV_UP.ForeColor) = RED Then LBAD = 1
            ' Each flag is set both ways, so a tab whose fields are no longer red drops out of the
            ' blinking.
            If LBAD Then TB_BAD(1) = 1 Else TB_BAD(1) = 0

            LBAD = 0
            If System.Drawing.ColorTranslator.ToOle(DAT_INP_V.ForeColor) = RED Then LBAD = 1
            If System.Drawing.ColorTranslator.ToOle(DAT_OUTP_V.ForeColor) = RED Then LBAD = 1
            If System.Drawing.ColorTranslator.ToOle(DAT_Q_V.ForeColor) = RED Then LBAD = 1
            ' Index 2 covers the relief valve results.
            If LBAD Then TB_BAD(2) = 1 Else TB_BAD(2) = 0

            LBAD = 0
            If System.Drawing.ColorTranslator.ToOle(DAT_INP_STK.ForeColor) = RED Then LBAD = 1
            If System.Drawing.ColorTranslator.ToOle(DAT_Q_STK.ForeColor) = RED Then LBAD = 1
            If System.Drawing.ColorTranslator.ToOle(DAT_MAXV_STK.ForeColor) = RED Then LBAD = 1
            ' Index 3 covers the stack results.
            If LBAD Then TB_BAD(3) = 1 Else TB_BAD(3) = 0

            LBAD = 0
            If System.Drawing.ColorTranslator.ToOle(DAT_CAP_CALC.ForeColor) = RED Then LBAD = 1
            If System.Drawing.ColorTranslator.ToOle(DAT_BUILD_CALC.ForeColor) = RED Then LBAD = 1
            If System.Drawing.ColorTranslator.ToOle(DAT_MAXV_CALC.ForeColor) = RED Then LBAD = 1
            ' Index 4 covers the compliance results; index 0 is never set by this routine.
            If LBAD Then TB_BAD(4) = 1 Else TB_BAD(4) = 0

            For I = 0 To TAB.TabPages.Count - 1
                ' The caption timer starts at the first flagged tab found; this routine only
                ' enables it and never disables it.
                If TB_BAD(I) Then TMR_1.Enabled = True : Exit For
            Next I
        End If
    End Sub

End Class
