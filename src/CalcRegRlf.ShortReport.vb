Imports Microsoft.VisualBasic.PowerPacks
Partial Class CalcRegRlf
    Inherits System.Windows.Forms.Form


#Region "Form Variables"

#End Region

#Region "Form Controls"

#End Region

#Region "Printer"

    ''' <summary>
    ''' Handles one PrintPage event and writes the whole short report in that single call, then
    ''' always ends the job. ERR_NUM records how it ended: 0 when normal, -2 when cancelled, -3
    ''' after a print error the user chose not to retry. Do_Print_Msg receives it at the end.
    ''' </summary>
    Sub Print_Calc_Short(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)

        ' Cleared first so that a cancel left over from an earlier job does not mark this run as
        ' cancelled.
        APP_CANCEL = False

        Dim ERR_NUM As Short
        ERR_NUM = 0

        Dim PRINT_PICS As Short
        ' Fixed at 1, so the schematic is always printed in this report.
        PRINT_PICS = 1
        Dim PAGE_NO As Short
        ' Passed to every print helper, which counts it up on each new page; it starts at 1 for
        ' the first page.
        PAGE_NO = 1

        'SET LOCAL ENVIRONMENT
        SKIP_DATE = False
        ' Kept in PRINT_EVENT so that the exit path can set HasMorePages on the same event after
        ' the helpers have run.
        PRINT_EVENT = e

        'PROCESS ON ERROR CONDITIONS
        On Error GoTo ERROR_HANDLER

        'INITIALIZE LINE PARAMETERS
        Calc_Line_Height(PRINT_EVENT)

        'PRINT REPORT TITLE
        Do_Print_Title("Regulator & Relief Valve System Calculation - Short Report", LOCAL_TITLE, PAGE_NO)

        'PRINT PROJECT INFORMATION
        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PAGE_NO)

        'PRINT FILENAME
        Do_Print_Filename(FILENAME, PAGE_NO)

        'PRINT SCHEMATIC DRAWING OF TAP
        If PRINT_PICS <> 0 Then
            ' The first argument matches the 1 given to Do_Print_Project.
            Print_Schematic(1, PAGE_NO)
        End If

        'PRINT TITLE
        Do_Print_Section_Title("General Data...", PAGE_NO, 1)

        'PRINT SECTION DATA
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' Each section starts with one blank line, PRINT_Y advanced by PRINT_LSPACE, before its
        ' rows.
        Do_One_Line("Station Identification", DAT_STA_ID.Text, PAGE_NO, 0)
        Do_One_Line("Station Description", DAT_STA_DESC.Text, PAGE_NO, 0)
        Do_One_Line("District Identification", DAT_DIST_ID.Text, PAGE_NO, 0)
        Do_One_Line("Legal Description", DAT_LEGAL.Text, PAGE_NO, 0)
        Do_One_Line("Location", DAT_LOC.Text, PAGE_NO, 0)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' Two label and value pairs share one row.
        Do_Two_Line("Review Date", DAT_DATE.Text, "Reviewed By", DAT_BY.Text, PAGE_NO)
        Do_Two_Line("Previous Review Date", DAT_PREVIOUS.Text, "Next Review Date", DAT_NEXT.Text, PAGE_NO)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' Prints the selected mode text. The capacity section later branches on this list's item
        ' data, not on its text.
        Do_Print_Notes("Operating Mode: " & LST_MODE.Text, 0, PAGE_NO, 0)

        'PRINT TITLE
        Do_Print_Section_Title("Regulator Data/Results...", PAGE_NO, 1)

        'PRINT SECTION DATA
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' Only the set pressure gets a unit from UNIT_LST_PUS2. Inlet, outlet and flow are printed
        ' exactly as their text boxes show them.
        Do_Two_Line("Valve Factor", DAT_CGRATE.Text, "Set Pressure", DAT_PSET_REG.Text & " " & UNIT_LST_PUS2.Text, PAGE_NO)
        Do_Two_Line("Inlet Pressure", DAT_PIN_REG.Text, "Outlet Pressure", DAT_POUT_REG.Text, PAGE_NO)
        Do_One_Line("Flow Rate", DAT_Q_REG.Text, PAGE_NO, 0)

        'PRINT TITLE
        Do_Print_Section_Title("Relief Valve Data/Results...", PAGE_NO, 1)

        'PRINT SECTION DATA
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' The sizing factor unit is added only while UNIT_LST_AUS is enabled. Otherwise the bare
        ' value is printed.
        If UNIT_LST_AUS.Enabled = True Then
            Do_One_Line("Sizing Factor", DAT_CG_RLF.Text & " " & UNIT_LST_AUS.Text, PAGE_NO, 0)
        Else
            Do_One_Line("Sizing Factor", DAT_CG_RLF.Text, PAGE_NO, 0)
        End If
        Do_One_Line("Set Pressure", DAT_PSET_RLF.Text & " " & UNIT_LST_PUS3.Text, PAGE_NO, 0)
        ' The build-up unit comes from a label's text, not from a list selection.
        Do_One_Line("Minimum Build-Up Pressure", DAT_BUILDUP.Text & " " & UNITS_BUILDUP.Text, PAGE_NO, 0)
        Do_Two_Line("Inlet (Build-Up) Pressure", DAT_PIN_RLF.Text, "Outlet (Back) Pressure", DAT_POUT_RLF.Text, PAGE_NO)
        Do_One_Line("Flow Rate", DAT_Q_RLF.Text, PAGE_NO, 0)

        'PRINT TITLE
        Do_Print_Section_Title("Compliance Data...", PAGE_NO, 1)

        'PRINT SECTION DATA
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Regulatory Code: " & LST_CODE.Text, 0, PAGE_NO, 0)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Capacity Comparison...", 0, PAGE_NO, 0)
        ' Item data 0 labels the pair as station capacity against required capacity. Item data 1
        ' labels it as failed regulator capacity against relief valve capacity. Any other value
        ' prints the heading with no capacity row.
        Select Case Get_List_Itemdata(LST_MODE)
            Case 0
                Do_Two_Line("  Maximum Station Capacity", DAT_REGCAP.Text, "Required Capacity", DAT_RLFCAP.Text, PAGE_NO)
            Case 1
                Do_Two_Line("  Failed Regulator Capacity", DAT_REGCAP.Text, "Relief Valve Capacity", DAT_RLFCAP.Text, PAGE_NO)
        End Select

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Print_Notes("Pressure Comparison...", 0, PAGE_NO, 0)
        ' Header row for the pressure table. The following three rows fill the same five columns
        ' for the supply, intermediate and outlet stages.
        Do_Print_Five_Line("", "", "MAOP", "", "Max Allowable", "", "Max Calculated", "", "Percent Of MAOP", "", PAGE_NO, _
            1, 1, 1, 1, 1)
        ' A percent sign is appended to the percent-of-MAOP text. The MAOP column carries its unit
        ' label.
        Do_Print_Five_Line("  Supply:", "", DAT_MAOPUP.Text & " " & UNITS_MAOPUP.Text, "", DAT_ALLOWUP.Text, "", DAT_CALCUP.Text, "", DAT_PMAOPUP.Text & "%", "", PAGE_NO, _
            1, 1, 1, 1, 1)
        Do_Print_Five_Line("  Intermediate:", "", DAT_MAOPINT.Text & " " & UNITS_MAOPINT.Text, "", DAT_ALLOWINT.Text, "", DAT_CALCINT.Text, "", DAT_PMAOPINT.Text & "%", "", PAGE_NO, _
            1, 1, 1, 1, 1)
        Do_Print_Five_Line("  Outlet:", "", DAT_MAOPOUT.Text & " " & UNITS_MAOPOUT.Text, "", DAT_ALLOWOUT.Text, "", DAT_CALCOUT.Text, "", DAT_PMAOPOUT.Text & "%", "", PAGE_NO, _
            1, 1, 1, 1, 1)

        'PRINT NOTES SECTION
        Do_Print_Notes_Title(PAGE_NO)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' Notes are printed with 0.1 as the second argument, where the earlier single-line notes
        ' use 0.
        Do_Print_Notes(LOCAL_NOTES, 0.1, PAGE_NO, 0)

        'INCREMENT PROGRAM COUNTER
        Do_Print_Prgm(0 - PAGE_NO)
        ' Lets pending window messages run before APP_CANCEL is tested, so a cancel made during
        ' printing can be seen here.
        Application.DoEvents()

        'CHECK IF PRINT CANCELLED DURING RUN
        If APP_CANCEL = True Then

            'CANCEL PRINT AND MESSAGE
            ERR_NUM = -2 'PRINT CANCELLED
        End If

' Shared exit for normal completion, cancel and a refused retry. Setting HasMorePages to False
' means the PrintPage event is not raised again, so the report never spans a second event.
PRINT_EXIT:

        'EXIT PRINT ROUTINE
        PRINT_EVENT.HasMorePages = False

        'UNLOAD PRINTER DIALOG
        My.Forms.SetPrint.Close()

        'SHOW YOU'RE NOW FREE TO MOVE ABOUT THE COUNTRY
        On Error GoTo 0
        ' Error trapping is switched off just before this, so a failure from here on goes to the
        ' caller instead of back into ERROR_HANDLER.
        Call Set_App_Wait(False)

        'TERMINATE PRINTER
        Do_Print_Msg(ERR_NUM)
        Exit Sub
' Any runtime error after trapping starts lands here and asks the user what to do.
ERROR_HANDLER:

        ' A Cancel answer sets APP_CANCEL and ERR_NUM to -3 and jumps to the exit path. The report
        ' is then closed out as an error.
        If MsgBox("Print Error - Check Printer and Connections & Try Again.", vbOKCancel Or vbYesNo Or vbCritical Or vbQuestion, "LantaNia Error...") = vbCancel Then
            APP_CANCEL = True
            ERR_NUM = -3 'PRINT ERROR
            Resume PRINT_EXIT
        End If
        ' Any other answer retries the statement that failed. If the printer keeps failing, the
        ' same prompt appears again until the user cancels.
        Resume

    End Sub


#End Region

#Region "User Functions"

    ''' <summary>
    ''' Sets both grids to select whole rows, whatever arguments are passed.
    ''' </summary>
    Sub Hilit_Row(ByRef GRD As Object, ByRef CLEAR_ONLY As Short)

        'SET ROW SELECTION MODE
        GRD_LIMITS.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        GRD_REQS.SelectionMode = DataGridViewSelectionMode.FullRowSelect

    End Sub


#End Region


End Class
