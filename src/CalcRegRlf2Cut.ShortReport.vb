Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.VisualBasic.PowerPacks

Partial Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

    'START: VARIABLE DECALARATIONS
    'DECLARE THE FILENAME VARIABLE

    'DECLARE THE NOTES VARIABLE


    'DECLARE THE TITLE VARIABLE


    'DECLARE THE PROJECT VARIABLE


    'DECLARE THE PREPARED VARIABLE


    'DECLARE THE REVIEWED VARIABLE

    'END: VARIABLE DECLARATIONS

    ''' <summary>
    ''' Fills one page per call, laying out every section top to bottom by advancing PRINT_Y, and
    ''' always ends with HasMorePages set to False, so the report never spills onto a second page.
    ''' Every exit, whether normal or cancelled after an error, goes through GetBack: SetPrint is
    ''' closed, the wait state is cleared with FNCT_APP.Set_App_Wait(0), and TMP_ERROR is handed to
    ''' FNCT_PRINT.Do_Print_Msg. That value is 0 on success, -2 when APP_CANCEL was raised while
    ''' events were processed, and -3 when the user cancelled from the error prompt.
    ''' </summary>
    Public Sub Print_Calc_Short(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        'START: RESET THE APP_CANCEL VARIABLE
        APP_CANCEL = False
        'START: RESET THE APP_CANCEL VARIABLE

        'START: DECLARE THE VARIABLES
        'DECLARE THE LOCAL VARIABLES
        Dim TMP_ERROR As Short = 0
        ' Set to 1 and never changed in this routine, so the schematic block below always runs.
        Dim DO_SCHEMATIC As Short = 1
        ' The page number goes to every print helper, which counts it up on each new page, and its
        ' negation goes to FNCT_PRINT.Do_Print_Prgm after the notes.
        Dim PAGE_NO As Short = 1

        'SET SKIP_DATE SO THAT SAVES ARE TO PRINT
        SKIP_DATE = False
        'SET SKIP_DATE SO THAT SAVES ARE TO PRINT

        'SET THE PRINT_EVENT VARIABLE
        PRINT_EVENT = e
        'SET THE PRINT_EVENT VARIABLE
        'END: DECLARE THE VARIABLES


        'START: CALCULATE THE LINE HEIGHT
        On Error GoTo GetOut
        ' From here until On Error GoTo 0, any runtime error jumps to GetOut. There, answering
        ' Cancel sets APP_CANCEL, sets TMP_ERROR to -3 and resumes at GetBack to close the page.
        ' Any other answer runs a bare Resume, which re-executes the statement that failed, so
        ' printing continues from that point rather than starting over. PRINT_EVENT must already
        ' hold e, because the line height is calculated from it.
        Call Calc_Line_Height(PRINT_EVENT)
        'START: CALCULATE THE LINE HEIGHT


        'START: PRINT THE TITLE AND NOTES

        'PRINT THE TITLE
        Do_Print_Title("Regulator & Relief Valve System - 2 Stage - Short Report", LOCAL_TITLE, PAGE_NO)


        'PRINT THE PROJECT ID DATE INFO
        Call Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PAGE_NO)

        'PRINT THE FILENAME
        Do_Print_Filename(FILENAME, PAGE_NO)
        'END: PRINT THE TITLE AND NOTES


        'START: PRINT THE SCHEMATIC ROUTINE
        If (DO_SCHEMATIC <> 0) Then
            ' The leading 1 is passed unchanged to Print_Schematic, and PAGE_NO goes along with
            ' it like the other helpers.
            Call Print_Schematic(1, PAGE_NO)
        End If
        'START: PRINT THE SCHEMATIC ROUTINE


        'START: PRINT THE GENERAL DATA
        'DO THE SECTION TITLE
        Do_Print_Section_Title("General Data...", PAGE_NO, 1)


        'DO THE STATION ID
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' The PRINT_LSPACE added just before leaves one blank line between the section title and
        ' the first data row; each section below repeats this pattern.
        Call Do_One_Line("Station Identification", DAT_STA_ID.Text, PAGE_NO, 0)


        'DO THE STATION DESCRIPTION
        Call Do_One_Line("Station Description", DAT_STA_DESC.Text, PAGE_NO, 0)


        'DO THE DISTRICT ID
        Call Do_One_Line("District Identification", DAT_DIST_ID.Text, PAGE_NO, 0)


        'DO THE LEGAL DISCRIPTION
        Call Do_One_Line("Legal Description", DAT_LEGAL.Text, PAGE_NO, 0)


        'DO THE STATION LOC
        Call Do_One_Line("Location", DAT_LOC.Text, PAGE_NO, 0)


        'IF A DATE
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        'IF A DATE


        'DO THE REVIEW DATE AND REVIEW BY
        Call Do_Two_Line("Review Date", DAT_REV_DATE.Text, "Reviewed By", DAT_REV_BY.Text, PAGE_NO)


        'DO THE PREVIOUS REVIEW DATE AND NEXT REVIEW DATE
        Call Do_Two_Line("Previous Review Date", DAT_PREV_REV.Text, "Next Review Date", DAT_NEXT_REV.Text, PAGE_NO)


        'DO THE OPERATING MODE
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' The mode goes through Do_Print_Notes as a single free-text line rather than as a
        ' label/value pair, so it can run the full width.
        Call Do_Print_Notes("Operating Mode: " & LST_MODE.Text, 0, PAGE_NO, 0)
        'END: PRINT THE GENERAL DATA


        'START: PRINT THE FIRST STAGE REGULATOR DATA
        'DO THE SECTION TITLE
        Do_Print_Section_Title("First Stage >> Regulator Data/Results...", PAGE_NO, 1)


        'DO THE VALVE FACTOR AND SET PRESSURE
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' Example: item data 4 prints DAT_CFACT_REG1 here, while at the second stage 4 falls to
        ' Case Else and prints DAT_WFACT_REG2. Item data 3 does the opposite, giving WFACT for
        ' stage 1 and CFACT for stage 2. Values 2 and 5 give CFACT at both stages.
        Select Case Get_List_Itemdata(LST_MODE)
            Case 2, 4 To 5
                ' The set pressure gets its unit appended from UNIT_LST_PUS_REG1, while the inlet
                ' and outlet pressures below print exactly as typed.
                Call Do_Two_Line("Valve Factor", DAT_CFACT_REG1.Text, "Set Pressure", DAT_SETP_REG1.Text & " " & UNIT_LST_PUS_REG1.Text, PAGE_NO)
            Case Else
                Call Do_Two_Line("Valve Factor", DAT_WFACT_REG1.Text, "Set Pressure", DAT_SETP_REG1.Text & " " & UNIT_LST_PUS_REG1.Text, PAGE_NO)
        End Select
        'DO THE VALVE FACTOR AND SET PRESSURE


        'DO THE INLET AND OUTLET PRESSURE
        Call Do_Two_Line("Inlet Pressure", DAT_INP_REG1.Text, "Outlet Pressure", DAT_OUTP_REG1.Text, PAGE_NO)


        'DO THE FLOW RATE
        Call Do_One_Line("Flow Rate", DAT_Q_REG1.Text, PAGE_NO, 0)
        'END: PRINT THE FIRST STAGE REGULATOR DATA


        'START: PRINT THE FIRST STAGE RELIEF DATA
        'DO THE SECTION TITLE
        Do_Print_Section_Title("First Stage >> Relief Valve Data/Results...", PAGE_NO, 1)


        'DO THE VALVE FACTOR AND SET PRESSURE
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        'SIZING FACTOR
        If UNIT_LST_AUS_RLF1.Enabled Then
            ' With "2.5" in the box and the unit list enabled, the row reads the value, a space,
            ' then the list's Text.
            Call Do_One_Line("Sizing Factor", DAT_FACTOR_RLF1.Text & " " & UNIT_LST_AUS_RLF1.Text, PAGE_NO, 0)
        Else
            ' Without the unit, no trailing space is added.
            Call Do_One_Line("Sizing Factor", DAT_FACTOR_RLF1.Text, PAGE_NO, 0)
        End If
        'SIZING FACTOR


        Call Do_Two_Line("Set Pressure", Me.DAT_SETP_RLF1.Text & " " & Me.UNIT_LST_PUS_RLF1.Text, "Minimum Build-Up Pressure", Me.DAT_BUILD_RLF1.Text & " " & Me.UNITS_BUILD_RLF1.Text, PAGE_NO)
        'DO THE VALVE FACTOR AND SET PRESSURE


        'DO THE INLET AND OUTLET PRESSURE
        Call Do_Two_Line("Inlet Pressure", DAT_INP_RLF1.Text, "Outlet Pressure", DAT_OUTP_RLF1.Text, PAGE_NO)


        'DO THE FLOW RATE
        Call Do_One_Line("Flow Rate", DAT_Q_RLF1.Text, PAGE_NO, 0)
        'END: PRINT THE FIRST STAGE RELIEF DATA


        'START: PRINT THE SECOND STAGE REGULATOR DATA
        'DO THE SECTION TITLE
        Call Do_Print_Section_Title("Second Stage >> Regulator Data/Results...", PAGE_NO, 1)


        'DO THE VALVE FACTOR AND SET PRESSURE
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' Same choice as the first stage, but CFACT is picked for 2, 3 and 5 instead of 2, 4 and
        ' 5.
        Select Case Get_List_Itemdata(LST_MODE)
            Case 2 To 3, 5
                Call Do_Two_Line("Valve Factor", DAT_CFACT_REG2.Text, "Set Pressure", DAT_SETP_REG2.Text & " " & UNIT_LST_PUS_REG2.Text, PAGE_NO)
            Case Else
                Call Do_Two_Line("Valve Factor", DAT_WFACT_REG2.Text, "Set Pressure", DAT_SETP_REG2.Text & " " & UNIT_LST_PUS_REG2.Text, PAGE_NO)
        End Select
        'DO THE VALVE FACTOR AND SET PRESSURE


        'DO THE INLET AND OUTLET PRESSURE
        Call Do_Two_Line("Inlet Pressure", DAT_INP_REG2.Text, "Outlet Pressure", DAT_OUTP_REG2.Text, PAGE_NO)


        'DO THE FLOW RATE
        Call Do_One_Line("Flow Rate", DAT_Q_REG2.Text, PAGE_NO, 0)
        'END: PRINT THE SECOND STAGE REGULATOR DATA


        'START: PRINT THE SECOND STAGE RELIEF DATA
        'DO THE SECTION TITLE
        Call Do_Print_Section_Title("Second Stage >> Relief Valve Data/Results...", PAGE_NO, 1)


        'DO THE VALVE FACTOR AND SET PRESSURE
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        'SIZING FACTOR
        If UNIT_LST_AUS_RLF2.Enabled Then
            ' Unlike the first stage, the sizing factor and set pressure share one row here, and
            ' no build-up pressure row is printed.
            Call Do_Two_Line("Sizing Factor", DAT_FACT_RLF2.Text & " " & UNIT_LST_AUS_RLF2.Text, "Set Pressure", DAT_SETP_RLF2.Text & " " & UNIT_LST_PUS_RLF2.Text, PAGE_NO)
        Else
            ' Same row as above, with the sizing factor printed without a unit.
            Call Do_Two_Line("Sizing Factor", DAT_FACT_RLF2.Text, "Set Pressure", DAT_SETP_RLF2.Text & " " & UNIT_LST_PUS_RLF2.Text, PAGE_NO)
        End If


        'DO THE INLET AND OUTLET PRESSURE
        Call Do_Two_Line("Inlet Pressure", DAT_INP_RLF2.Text, "Outlet Pressure", DAT_OUTP_RLF2.Text, PAGE_NO)


        'DO THE FLOW RATE
        Call Do_One_Line("Flow Rate", DAT_Q_RLF2.Text, PAGE_NO, 0)
        'END: PRINT THE SECOND STAGE RELIEF DATA


        'START: PRINT THE REGULATOR CODE INFO
        'DO THE SECTION TITLE
        Call Do_Print_Section_Title("Compliance Data/Results...", PAGE_NO, 1)


        'DO THE REG CODE
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' LST_CODE's Text is the only compliance item printed; the checks themselves show up in
        ' the capacity and pressure comparisons that follow.
        Call Do_Print_Notes("Regulatory Code: " & LST_CODE.Text, 0, PAGE_NO, 0)
        'END: PRINT THE REGULATOR CODE INFO


        'START: PRINT THE CAPACITY COMPARISON
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' Rows under this heading are indented by two leading spaces in their left-hand caption.
        Call Do_Print_Notes("Capacity Comparison...", 0, PAGE_NO, 0)

        'REGULATOR 1
        If LBL_REG1.Enabled = True Then
            If LBL_RLFV1.Enabled = True Then
                ' When both the regulator and relief labels are enabled, they print side by side;
                ' the right-hand caption has no indent because Do_Two_Line places it in its own
                ' column.
                Call Do_Two_Line("  " & Get_Print_Lbl(LBL_REG1.Text), DAT_REG1.Text, Get_Print_Lbl(LBL_RLFV1.Text), DAT_RLFV1.Text, PAGE_NO)
            Else
                ' If only the regulator label is enabled, the row prints alone with a trailing
                ' space after its caption. If the regulator label is disabled, the whole pair is
                ' skipped even when the relief label is enabled.
                Call Do_One_Line("  " & Get_Print_Lbl(LBL_REG1.Text) & " ", DAT_REG1.Text, PAGE_NO, 0)
            End If
        End If

        'REGULATOR 2
        If LBL_REG2.Enabled = True Then
            ' The second pair prints only when both labels are enabled; there is no single-row
            ' case as there is for the first regulator.
            If LBL_RLFV2.Enabled = True Then
                ' Same layout as the first pair, with LBL_REG2/DAT_REG2 on the left and
                ' LBL_RLFV2/DAT_RLFV2 on the right.
                Call Do_Two_Line("  " & Get_Print_Lbl(LBL_REG2.Text), DAT_REG2.Text, Get_Print_Lbl(LBL_RLFV2.Text), DAT_RLFV2.Text, PAGE_NO)
            End If
        End If
        'END: PRINT THE CAPACITY COMPARISON


        'START: PRINT THE MAOP COMPARISON
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' Five rows follow a header row, one each for supply 1, intermediate 1, supply 2,
        ' intermediate 2 and outlet, in that fixed order.
        Call Do_Print_Notes("Pressure Comparison...", 0, PAGE_NO, 0)


        'SUPPLY 1
        Call Do_Print_Five_Line("", "", "MAOP", "", "Max Allowable", "", "Max Calculated", "", "Percent Of MAOP", "", PAGE_NO, 1, 1, 1, 1, 1)
        ' Columns line up with the header just printed: the caption, then the DAT_UP_SUP box with
        ' its unit under "MAOP", then the MAXA box under "Max Allowable", then the MAXC box under
        ' "Max Calculated", then the MAOP box with "%" appended. For example, "85" in DAT_UP1_MAOP
        ' prints as "85%". The trailing 1s and the blank strings are the same for every row.
        Call Do_Print_Five_Line("  Supply 1:", "", DAT_UP_SUP1.Text & " " & UNITS_1.Text, "", DAT_UP1_MAXA.Text, "", DAT_UP1_MAXC.Text, "", DAT_UP1_MAOP.Text & "%", "", PAGE_NO, 1, 1, 1, 1, 1)


        'INTER 1
        Call Do_Print_Five_Line("  Intermediate 1:", "", DAT_INT1.Text & " " & UNITS_2.Text, "", DAT_INT1_MAXA.Text, "", DAT_INT1_MAXC.Text, "", DAT_INT1_MAOP.Text & "%", "", PAGE_NO, 1, 1, 1, 1, 1)


        'SUPPLY 2
        Call Do_Print_Five_Line("  Supply 2:", "", DAT_UP_SUP2.Text & " " & UNITS_3.Text, "", DAT_UP2_MAXA.Text, "", DAT_UP2_MAXC.Text, "", DAT_UP2_MAOP.Text & "%", "", PAGE_NO, 1, 1, 1, 1, 1)


        'INTER 2
        Call Do_Print_Five_Line("  Intermediate 2:", "", DAT_INT2.Text & " " & UNITS_4.Text, "", DAT_INT2_MAXA.Text, "", DAT_INT2_MAXC.Text, "", DAT_INT2_MAOP.Text & "%", "", PAGE_NO, 1, 1, 1, 1, 1)


        'OUTLET
        Call Do_Print_Five_Line("  Outlet:", "", DAT_OUTLET.Text & " " & UNITS_5.Text, "", DAT_OUT_MAXA.Text, "", DAT_OUT_MAXC.Text, "", DAT_OUT_MAOP.Text & "%", "", PAGE_NO, 1, 1, 1, 1, 1)
        'END: PRINT THE MAOP COMPARISON


        'START: PRINT THE NOTES SECTION
        'PRINT THE NOTES TITLE
        Do_Print_Notes_Title(PAGE_NO)


        'PRINT THE MAIN NOTES
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' The notes come last so they can take whatever space is left on the page; 0.1 is the only
        ' non-zero second argument passed to Do_Print_Notes in this routine.
        Call Do_Print_Notes(LOCAL_NOTES, 0.1, PAGE_NO, 0)
        'END: PRINT THE NOTES SECTION


        'START: HANDLE AN ERROR
        'SHOW THE ERROR MESSAGE
        Call FNCT_PRINT.Do_Print_Prgm(-PAGE_NO)


        'PROCESS ANY OUTSTANDING EVENTS
        Call System.Windows.Forms.Application.DoEvents()


        'CHECK TO SEE IF CANCELING THE PRINT JOB
        If (APP_CANCEL = True) Then
            ' Only DoEvents, run just above, gives other handlers a chance to set APP_CANCEL
            ' during this routine, because APP_CANCEL was reset to False on entry. If the flag was
            ' not raised, TMP_ERROR stays 0.
            TMP_ERROR = -2
        End If
        'END: HANDLE AN ERROR


        'START: CLOSE THE PRINTING CONNECTION
GetBack:


        'SEND THE DONE PRINTING MESSAGE
        PRINT_EVENT.HasMorePages = False


        'CLOSE THE PRINT FORM
        SetPrint.Close()
        'END: CLOSE THE PRINTING CONNECTION


        'START: RETURN FROM THE FUNCTION
        'RETURN FROM THE FUNCTION
        On Error GoTo 0


        'TURN OFF THE WAIT MESSAGE
        Call FNCT_APP.Set_App_Wait(0)


        'SHOW THAT PRINTING IS DONE
        Call FNCT_PRINT.Do_Print_Msg(TMP_ERROR)


        'EXIT THE FUNCTION
        Exit Sub
        'END: RETURN FROM THE FUNCTION


        'START: DID AN ERROR OCCUR DURING PRINTING
        'CONTROL WILL TRANSFER HERE IF PRINTING RUNS INTO AN ERROR CONDITION
GetOut:


        'SHOW THE RETRY ERROR MESSAGE
        If MsgBox("Print Error - Check Printer and Connections & Try Again.",
                  vbExclamation + vbYesNo + vbOKCancel,
                  "LantaNia Error...") = vbCancel Then

            'SET THE CANCEL VARIABLE
            APP_CANCEL = True


            'SET THE ERROR VARIABLE
            TMP_ERROR = -3


            'RETURN TO THE ROUTINE
            Resume GetBack
        End If
        'END: DID AN ERROR OCCUR DURING PRINTING

        'GO TO PREV AGAIN
        Resume
    End Sub

End Class
