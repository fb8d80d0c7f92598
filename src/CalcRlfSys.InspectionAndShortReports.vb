Option Explicit On

Imports System.Math

Partial Class CalcRlfSys
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Handles a PrintPage event and lays out the whole inspection sheet in one pass, moving the
  ''' shared PRINT_Y cursor down the page with each helper call and the PRINT_LSPACE gaps between
  ''' sections.
  ''' </summary>
  Public Sub Print_Calc_Inspection(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
    ' SKIP_DATE is set to 1 here and to 0 in the short report, and PRINT_RESULT starts at 0 so a
    ' run with no cancel or error reports 0.
    APP_CANCEL = 0 : Dim PRINT_RESULT As Short = 0 : Dim PAGE_NO As Short = 1 : SKIP_DATE = 1
    ' The layout helpers below take no event argument, so the event is stored in PRINT_EVENT
    ' before Calc_Line_Height and any drawing call.
    PRINT_EVENT = e : On Error GoTo PRINT_ERROR : Calc_Line_Height(PRINT_EVENT)
    '------------------------------------------ TITLE ------------------------------------------
    Do_Print_Title("Relief Valve & Piping System - Inspection", LOCAL_TITLE, PAGE_NO) : PRINT_Y += PRINT_LSPACE
    Do_Three_Line_13("District ID", DAT_DIST_ID.Text, "Station ID", DAT_STA_ID.Text, PAGE_NO)
    Do_Three_Line_13("Location", DAT_LOC.Text, "Legal", DAT_LEGAL.Text, PAGE_NO)
    Do_One_Line("Station Description", DAT_STA_DESC.Text, PAGE_NO, 0)
    Do_One_Line("Previous Inspection Date", DAT_PREV.Text, PAGE_NO, 0)
    Do_Print_Filename(FILENAME, PAGE_NO) : PRINT_Y += PRINT_LSPACE
    Do_Print_Notes("Calculation Notes:", 0, PAGE_NO, 0) : Do_Print_Notes(LOCAL_NOTES, 0.1, PAGE_NO, 0)
    '------------------------------------------ Relief Valve Data/Results... ------------------------------------------
    Do_Print_Section_Title("Relief Valve Data/Results...", PAGE_NO, 1) : PRINT_Y += PRINT_LSPACE
    ' Val turns the count text into a number, so "2" gives "(2) Valves" while "1", an empty box or
    ' non-numeric text (Val gives 0) give "(1) Valve" or "() Valve".
    Dim V_PLURAL As String = "" : If Val(DAT_LST_NO_V.Text) > 1 Then V_PLURAL = "s"
    Do_Two_Line("Relief Valve Size/Type Code", DAT_LST_VALVE.Text, "(" & DAT_LST_NO_V.Text & ") Valve" & V_PLURAL, "", PAGE_NO)
    ' The sizing factor gets the UNIT_LST_AUS text as a unit only while that list is enabled;
    ' otherwise the factor prints bare, and the set pressure always carries UNIT_LST_PUS.
    If UNIT_LST_AUS.Enabled = True Then
      Do_Two_Line("Sizing Factor", DAT_SIZEF.Text & " " & UNIT_LST_AUS.Text, "Set Pressure", DAT_SETP.Text & " " & UNIT_LST_PUS.Text, PAGE_NO)
    Else
      Do_Two_Line("Sizing Factor", DAT_SIZEF.Text, "Set Pressure", DAT_SETP.Text & " " & UNIT_LST_PUS.Text, PAGE_NO)
    End If
    Do_Two_Line("Inlet (Build-Up) Pressure", DAT_INP_V.Text, "Outlet (Back) Pressure", DAT_OUTP_V.Text, PAGE_NO)
    Do_One_Line("Calculated Capacity", DAT_Q_V.Text, PAGE_NO, 0)
    '------------------------------------------ Compliance Data/Results... ------------------------------------------
    Do_Print_Section_Title("Compliance Data/Results...", PAGE_NO, 1) : PRINT_Y += PRINT_LSPACE
    Do_Print_Notes("Capacity Comparison...", 0, PAGE_NO, 0)
    Do_Two_Line("  Required Capacity", DAT_CAP_REQ.Text & " " & UNITS_CAPUS.Text, "Calculated Relief Valve Capacity", DAT_CAP_CALC.Text, PAGE_NO) : PRINT_Y += PRINT_LSPACE
    Do_Print_Notes("Pressure Comparison...", 0, PAGE_NO, 0)
    Do_Two_Line("  Allowable Build-Up", DAT_BUILD_ALL.Text & " " & UNITS_BUILDUS.Text, "Maximum Calculated", DAT_BUILD_CALC.Text, PAGE_NO)
    Do_Print_Section_Title("Field Inspection...", PAGE_NO, 1) : PRINT_Y += PRINT_LSPACE
    ' The header row has the Y, N and X captions. Every checklist row below passes the same 1,
    ' 0.5, 1, 0.5 layout values, so the three box columns line up under the header.
    Do_Print_Four_Line("", "", "  Y       N        X  ", "", "", "", "  Y       N        X  ", "", PAGE_NO, 1, 0.5, 1, 0.5)
    Do_Print_Four_Line("1. Vault/Building OK?", "", "[    ]    [    ]    [    ]", "", "10. Regulators Lock-Up OK?", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1, 0.5, 1, 0.5)
    Do_Print_Four_Line("2. Paint OK?", "", "[    ]    [    ]    [    ]", "", "11. Regulator Internals Inspected?", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1, 0.5, 1, 0.5)
    Do_Print_Four_Line("3. Site Protection OK?", "", "[    ]    [    ]    [    ]", "", "12. Relief/OPP Operated?", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1, 0.5, 1, 0.5)
    Do_Print_Four_Line("4. Required Signs Installed?", "", "[    ]    [    ]    [    ]", "", "13. Relief/OPP Lock-Up OK?", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1, 0.5, 1, 0.5)
    Do_Print_Four_Line("5. All Vents Cleared?", "", "[    ]    [    ]    [    ]", "", "14. OPP Internals Inspected?", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1, 0.5, 1, 0.5)
    Do_Print_Four_Line("6. Strainer Cleaned?", "", "[    ]    [    ]    [    ]", "", "15. Press Recorder Tested?", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1, 0.5, 1, 0.5)
    Do_Print_Four_Line("7. All Valves Operational?", "", "[    ]    [    ]    [    ]", "", "16. Atmospheric Corrosion OK?", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1, 0.5, 1, 0.5)
    Do_Print_Four_Line("8. Required Locks Installed?", "", "[    ]    [    ]    [    ]", "", "17. Other (see below)", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1, 0.5, 1, 0.5)
    ' Seventeen items are split nine on the left and eight on the right, so the last row leaves
    ' its right half empty.
    Do_Print_Four_Line("9. Regulators Operated?", "", "[    ]    [    ]    [    ]", "", "", "", "", "", PAGE_NO, 1, 0.5, 1, 0.5)
    PRINT_Y += PRINT_LSPACE : Do_One_Line("Other", "", 1, PAGE_NO)
    '------------------------------------------ Relief Valve Data/Results... ------------------------------------------
    PRINT_Y += PRINT_LSPACE
    Do_Print_Notes("Set Points... ", 0, PAGE_NO, 0)
    ' The blanks are filled in by hand in the field. The pressure unit comes from UNIT_LST_PUS,
    ' the same list used for the set pressure above.
    Do_Print_Notes("Relief Valve - Initial: __________  Final: __________ " & UNIT_LST_PUS.Text & " ", 0.1, PAGE_NO, 0)
    PRINT_Y += PRINT_LSPACE : Do_One_Line("Comments", "", PAGE_NO, 1)
    PRINT_Y += PRINT_LSPACE : Do_Two_Line("Inspected By: ______________________________", "", "Date: _______________", "", PAGE_NO)
    '------------------------------------------------------------------------------------------------------------------------------------
    Do_Print_Prgm(-PAGE_NO) : Application.DoEvents() : If APP_CANCEL = -1 Then PRINT_RESULT = -2
' Runs on normal completion and after a cancelled error. Setting HasMorePages to False ends the
' job after this single page, and PRINT_RESULT (0, -2 or -3) goes to Do_Print_Msg.
PRINT_EXIT : PRINT_EVENT.HasMorePages = False : SetPrint.Close() : On Error GoTo 0 : Set_App_Wait(0) : Do_Print_Msg(PRINT_RESULT) : Exit Sub
' Answering Cancel sets APP_CANCEL to -1 and PRINT_RESULT to -3, then skips to PRINT_EXIT, so the
' cleanup still runs.
PRINT_ERROR : If MsgBox("Print Error - Check Printer and Connections & Try Again.", vbExclamation + vbOKCancel + vbYesNo, "LantaNia Error...") = vbCancel Then APP_CANCEL = -1 : PRINT_RESULT = -3 : Resume PRINT_EXIT
    ' Any other answer re-executes the statement that raised the error, so printing retries from
    ' the failed call with PRINT_Y wherever it had reached.
    Resume
  End Sub

  ''' <summary>
  ''' Same event-driven single-page flow as the inspection sheet, but it adds project data, a
  ''' schematic, review dates, operating status and a velocity comparison.
  ''' </summary>
  Public Sub Print_Calc_Short(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
    ' SHEMATIC is fixed at 1 and never changed, so the schematic is always printed. SKIP_DATE is 0
    ' here, unlike the inspection sheet.
    APP_CANCEL = 0 : Dim PRINT_RESULT As Short = 0 : Dim PAGE_NO, SHEMATIC As Short : SHEMATIC = 1 : PAGE_NO = 1 : SKIP_DATE = 0
    PRINT_EVENT = e : On Error GoTo PRINT_ERROR : Calc_Line_Height(PRINT_EVENT)
    '------------------------------------------ TITLE ------------------------------------------
    Do_Print_Title("Relief Valve & Piping System Calculation - Short Report", LOCAL_TITLE, PAGE_NO)
    Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PAGE_NO)
    Do_Print_Filename(FILENAME, PAGE_NO)
    ' The schematic is drawn right after the header block and before the first section title, so
    ' the General Data section starts below it on the page.
    If SHEMATIC Then Print_Schematic(1, PAGE_NO)
    '------------------------------------------ General Data... ------------------------------------------
    Do_Print_Section_Title("General Data...", PAGE_NO, 1) : PRINT_Y += PRINT_LSPACE
    Do_One_Line("Station Identification", DAT_STA_ID.Text, PAGE_NO, 0)
    Do_One_Line("Station Description", DAT_STA_DESC.Text, PAGE_NO, 0)
    Do_One_Line("District Identification", DAT_DIST_ID.Text, PAGE_NO, 0)
    Do_One_Line("Legal Description", DAT_LEGAL.Text, PAGE_NO, 0)
    Do_One_Line("Location", DAT_LOC.Text, PAGE_NO, 0)
    PRINT_Y += PRINT_LSPACE
    Do_Two_Line("Review Date", DAT_DATE.Text, "Reviewed By", DAT_BY.Text, PAGE_NO)
    Do_Two_Line("Previous Review Date", DAT_PREV.Text, "Next Review Date", DAT_NEXT.Text, PAGE_NO)
    '------------------------------------------ Relief Valve Data/Results... ------------------------------------------
    Do_Print_Section_Title("Relief Valve Data/Results...", PAGE_NO, 1) : PRINT_Y += PRINT_LSPACE
    ' Same enabled-list rule as the inspection sheet, but the caption comes from LBL_SIZEF.Text,
    ' so the printed label follows the form's label.
    If UNIT_LST_AUS.Enabled = True Then
      Do_One_Line(LBL_SIZEF.Text, DAT_SIZEF.Text & " " & UNIT_LST_AUS.Text, PAGE_NO, 0)
    Else
      Do_One_Line(LBL_SIZEF.Text, DAT_SIZEF.Text, PAGE_NO, 0)
    End If
    ' Units here come from the UNITS_SETP and UNITS_MIN_BUILD labels, while the inspection sheet
    ' takes the set-pressure unit from UNIT_LST_PUS.
    Do_Two_Line("Set Pressure", DAT_SETP.Text & " " & UNITS_SETP.Text, "Minimum Build-Up Pressure", DAT_MIN_BUILD.Text & " " & UNITS_MIN_BUILD.Text, PAGE_NO)
    Do_One_Line("Minimum Downstream Flow Rate", DAT_Q_DN.Text & " " & UNITS_QUS_DN.Text, PAGE_NO, 0)
    Do_Two_Line("Inlet (Build-Up) Pressure", DAT_INP_V.Text, "Outlet (Back) Pressure", DAT_OUTP_V.Text, PAGE_NO)
    Do_One_Line("Flow Rate", DAT_Q_V.Text, PAGE_NO, 0)
    '------------------------------------------ Operating Status... ------------------------------------------
    PRINT_Y += PRINT_LSPACE : Do_Print_Notes("Operating Status...", 0, PAGE_NO, 0) : Do_Print_Notes(DAT_STATUS.Text, 0.1, PAGE_NO, 0)
    '------------------------------------------ Compliance Data/Results... ------------------------------------------
    Do_Print_Section_Title("Compliance Data/Results...", PAGE_NO, 1) : PRINT_Y += PRINT_LSPACE
    Do_Print_Notes("Capacity Comparision...", 0, PAGE_NO, 0)
    Do_Two_Line("  Required Capacity", DAT_CAP_REQ.Text & " " & UNITS_CAPUS.Text, "Calculated Relief Valve Capacity", DAT_CAP_CALC.Text, PAGE_NO) : PRINT_Y += PRINT_LSPACE
    Do_Print_Notes("Pressure Comparision...", 0, PAGE_NO, 0)
    Do_Two_Line("  Allowable Build-Up", DAT_BUILD_ALL.Text & " " & UNITS_BUILDUS.Text, "Maximum Calculated", DAT_BUILD_CALC.Text, PAGE_NO) : PRINT_Y += PRINT_LSPACE
    Do_Print_Notes("Velocity Comparision...", 0, PAGE_NO, 0)
    Do_Two_Line("  Allowable Velocity", DAT_MAXV_ALL.Text & " " & UNITS_MAXVUS.Text, "Maximum Calculated", DAT_MAXV_CALC.Text, PAGE_NO)
    '------------------------------------------ Report Notes ------------------------------------------
    Do_Print_Notes_Title(PAGE_NO) : PRINT_Y += PRINT_LSPACE : Do_Print_Notes(LOCAL_NOTES, 0.1, PAGE_NO, 0)
    ' Do_Print_Prgm gets the negated PAGE_NO. Application.DoEvents lets queued UI events run
    ' before APP_CANCEL is checked, and a value of -1 found then is reported as -2.
    Do_Print_Prgm(-PAGE_NO) : Application.DoEvents() : If APP_CANCEL = -1 Then PRINT_RESULT = -2
' The shared exit path closes SetPrint, restores the wait state with Set_App_Wait(0) and reports
' the result whether printing finished, was cancelled or failed.
PRINT_EXIT : PRINT_EVENT.HasMorePages = False : SetPrint.Close() : On Error GoTo 0 : Set_App_Wait(0) : Do_Print_Msg(PRINT_RESULT) : Exit Sub
' A Cancel answer records -3 and jumps to the exit path; any other answer falls through to the
' retry below.
PRINT_ERROR : If MsgBox("Print Error - Check Printer and Connections & Try Again.", vbExclamation + vbOKCancel + vbYesNo, "LantaNia Error...") = vbCancel Then APP_CANCEL = -1 : PRINT_RESULT = -3 : Resume PRINT_EXIT
    ' Retries the failing statement and continues the layout from that point.
    Resume
  End Sub

End Class
