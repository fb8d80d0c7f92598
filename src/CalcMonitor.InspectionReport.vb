Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Partial Friend Class CalcMonitor
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the intermediate piping inputs into the ByRef arguments, then validates them, checking
    ''' the component list first, then diameter, then length, then efficiency. Only the first
    ''' failure is reported. Returns 1 when the data is accepted and -99 when the user has been
    ''' shown a bad input. A runtime error returns -96. The outputs are filled even when the result
    ''' is -99. E is the efficiency text scaled by EU, so "0.9" with EU = 1 gives E = 0.9.
    ''' </summary>
    Function Get_Int_Data(ByRef EQ As Short, ByRef D As Single, ByRef L As Single, ByRef R As Single, ByRef E As Single, ByRef EU As Single, ByRef ALLOW_EMPTY As Short) As Short
        ' Starts at 1 so that every exit that does not set a code reports success.
        Get_Int_Data = 1
        On Error GoTo ERROR_TRAP

        ' GET INT PIPE SIZE
        EQ = FNCT_LIST.Get_List_Itemdata(DAT_LST_EQ_I)
        ' Fills D, L and R from the components in COMP_INT for the selected EQ. The remaining
        ' arguments are passed as zero.
        FNCT_COMP.Get_Comp_Values(COMP_INT, EQ, D, L, R, 0, 0, 0, 0)

        ' GET INT EFF
        E = CVal(DAT_EFF_I.Text) * EU

        ' NOTE THAT COMPONENTS ARE NOT CHECK IN GAS CALC - SO PERFORM THAT CHECK HERE
        If COMP_INT.Items.Count = 0 Then
            ' When the caller allows an empty list, this returns 1 at once and skips the diameter,
            ' length and efficiency checks.
            If Not ALLOW_EMPTY = 0 Then GoTo EXIT_FUNCTION
            ' The default button is No, so pressing Enter rejects the empty list. Answering Yes
            ' returns 1 and also skips the remaining checks.
            If MsgBox("No Components Are Assigned To The Intermediate Piping - Ignore & Continue...", vbQuestion + vbYesNo + vbCritical + vbDefaultButton2, "LantaNia Warning...") = vbYes Then GoTo EXIT_FUNCTION
            ' The tab is switched first so that the Focus call that follows lands on a visible
            ' control.
            TAB.SelectedIndex = 3
            COMP_INT.Focus()
            ' -99 means the input was rejected and the user has already been told why and where.
            Get_Int_Data = -99

            GoTo EXIT_FUNCTION
        End If

        ' CHECK DIAMETER
        If D <= 0 Then
            ' The diameter comes from the component totals, so zero or a negative value is
            ' reported against the component list rather than a text box.
            MsgBox("Unacceptable Intermediate Piping Diameter Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            TAB.SelectedIndex = 3
            COMP_INT.Focus()
            Get_Int_Data = -99

            GoTo EXIT_FUNCTION
        End If

        ' CHECK LENGTH
        If L <= 0 Then
            ' The length also comes from the component totals, so focus goes back to COMP_INT.
            MsgBox("Unacceptable Intermediate Piping Length Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            TAB.SelectedIndex = 3
            COMP_INT.Focus()
            Get_Int_Data = -99

            GoTo EXIT_FUNCTION
        End If

        ' CHECK INT EFF
        If E <= 0 Then
            ' E includes the EU factor, so an EU of zero fails here even when the efficiency text
            ' is valid.
            MsgBox("Unacceptable Intermediate Pipe Efficiency Value.", vbCritical + vbOKOnly, "LantaNia Error...")
            TAB.SelectedIndex = 3
            DAT_EFF_I.Focus()
            Get_Int_Data = -99

            GoTo EXIT_FUNCTION
        End If


EXIT_FUNCTION:
        ' Turns off the error handler before leaving, on every path, including the one that comes
        ' back from ERROR_TRAP.
        On Error GoTo 0
        Exit Function

ERROR_TRAP:
        ' Any runtime error in the reads or checks above ends here. The return code is -96 and
        ' whatever the outputs already hold is kept.
        Get_Int_Data = -96
        Resume EXIT_FUNCTION

    End Function
    ''' <summary>
    ''' Reruns the calculation through its button handler when CALC_OK is nonzero, and otherwise
    ''' resets the form.
    ''' </summary>
    Sub CK_Calc()

        ' CALC SIMPLY CHECKS CONDITIONS
        ' MONITOR REDUCES FLOW AND CONTINUES
        If Not CALC_OK = 0 Then
            ' The handler is called directly with a new EventArgs, which has the same effect as
            ' clicking the button.
            Call CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Call Clear_Form()
        End If

    End Sub
    ''' <summary>
    ''' PrintPage handler that draws the whole inspection sheet on one page and then sets
    ''' HasMorePages to False. Vertical position lives in the shared PRINT_Y, which the helper
    ''' routines and the explicit PRINT_LSPACE steps move down. PAGE_NO starts at 1 and is passed
    ''' to every helper. RET_VAL stays 0 on success, becomes -2 when the user cancels and -3 when a
    ''' print error is cancelled, and is handed to Do_Print_Msg.
    ''' </summary>
    Sub Print_Calc_Inspection(ByVal sender As Object, ByVal e As PrintPageEventArgs)

        Dim PAGE_NO As Short
        Dim RET_VAL As Short

        ' RESET THE CANCEL FLAG
        APP_CANCEL = 0

        ' PLOT TITLE ON A NEW PAGE
        PAGE_NO = 1

        ' SKIP THE DATE ON EACH PAGE DURING PRINTING
        SKIP_DATE = 1

        ' GET THE LINE HEIGHT AND PRINTER WIDTH
        PRINT_EVENT = e
        ' The error trap is installed only after PRINT_EVENT is stored, so it covers everything
        ' from measuring the line height onward.
        On Error GoTo ERROR_TRAP

        Call Calc_Line_Height(PRINT_EVENT)

        'CHECK TO SEE IF THERE IS ENOUGH ROOM ON THE PAGE TO PRINT THE NEXT TITLE
        Call Do_Print_Title("Regulator & Monitor System - Inspection", LOCAL_TITLE, PAGE_NO)
        ' Adding PRINT_LSPACE to PRINT_Y leaves one blank line. The same step separates each block
        ' below.
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' SITE INFO
        Call Do_Three_Line_13("District ID", DAT_DIST_ID.Text, "Station ID", DAT_STA_ID.Text, PAGE_NO)
        Call Do_Three_Line_13("Location", DAT_LOC.Text, "Legal", DAT_LEGAL.Text, PAGE_NO)
        Call Do_One_Line("Station Description", DAT_STA_DESC.Text, PAGE_NO, 0)
        Call Do_One_Line("Previous Inspection Date", DAT_PREVIOUS.Text, PAGE_NO, 0)
        Call Do_Print_Filename(FILENAME, PAGE_NO)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' CALC MODE
        Call Do_Print_Notes("Operating Configuration: " & LST_CONFIG.Text, 0, PAGE_NO, 0)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' NOTES
        Call Do_Print_Notes("Calculation Notes:", 0, PAGE_NO, 0)
        Call Do_Print_Notes(LOCAL_NOTES, 0.1, PAGE_NO, 0)

        ' UPSTREAM REGULATOR
        Call Do_Print_Section_Title("Upstream Regulator Data/Results...", PAGE_NO, 1)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_One_Line("Regulator Size/Type Code", DAT_LST_UPREG.Text, PAGE_NO, 0)
        ' With monitor pressure shown, the valve factor gets its own row, and set and monitor
        ' pressures share the next row with the PUS4 unit. Without it, the valve factor and set
        ' pressure share one row with the PUS2 unit.
        If DAT_PMON_UP.Visible = True Then
            Call Do_One_Line("Valve Factor", DAT_CGRATE_UP.Text, PAGE_NO, 0)
            Call Do_Two_Line("Set Pressure", DAT_PSET_UP.Text, "Monitor Pressure", DAT_PMON_UP.Text & " " & UNIT_LST_PUS4.Text, PAGE_NO)
        Else
            Call Do_Two_Line("Valve Factor", DAT_CGRATE_UP.Text, "Set Pressure", DAT_PSET_UP.Text & " " & UNIT_LST_PUS2.Text, PAGE_NO)
        End If
        ' Inlet and outlet pressures are printed without any unit text.
        Call Do_Two_Line("Inlet Pressure", DAT_PIN_UP.Text, "Outlet Pressure", DAT_POUT_UP.Text, PAGE_NO)
        Call Do_One_Line("Flow Rate", DAT_Q_UP.Text, PAGE_NO, 0)

        ' DOWNSTREAM REGULATOR
        Call Do_Print_Section_Title("Downstream Regulator Data/Results...", PAGE_NO, 1)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_One_Line("Regulator Size/Type Code", DAT_LST_DNREG.Text, PAGE_NO, 0)
        Call Do_Two_Line("Valve Factor", DAT_CGRATE_DN.Text, "Set Pressure", DAT_PSET_DN.Text & " " & UNIT_LST_PUS3.Text, PAGE_NO)
        Call Do_Two_Line("Inlet Pressure", DAT_PIN_DN.Text, "Outlet Pressure", DAT_POUT_DN.Text, PAGE_NO)
        Call Do_One_Line("Flow Rate", DAT_Q_DN.Text, PAGE_NO, 0)

        ' REGULATOR STATION CAPACITY
        Call Do_Print_Section_Title("Compliance Data/Results...", PAGE_NO, 1)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        Call Do_Print_Notes("Capacity Comparison...", 0, PAGE_NO, 0)
        ' Both capacities are printed exactly as they are shown on the form. No comparison is
        ' computed here.
        Call Do_Two_Line("  Maximum Station Capacity", DAT_MAXCAP.Text, "Required Capacity", DAT_REQCAP.Text, PAGE_NO)

        ' PRESSURE COMPARISONS
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Pressure Comparison...", 0, PAGE_NO, 0)
        ' Each pressure row appends its UNITS_MAOP label text to the MAOP value. The allowed
        ' maximum is printed with no unit.
        Call Do_Three_Line("  Supply (Upstream)", "", "MAOP", DAT_MAOPUP.Text & " " & UNITS_MAOP1.Text, "Max Value", DAT_ALLOWUP.Text, PAGE_NO)
        Call Do_Three_Line("  Intermediate", "", "MAOP", DAT_MAOPINT.Text & " " & UNITS_MAOP2.Text, "Max Value", DAT_ALLOWINT.Text, PAGE_NO)
        Call Do_Three_Line("  Downstream", "", "MAOP", DAT_MAOPDN.Text & " " & UNITS_MAOP3.Text, "Max Value", DAT_ALLOWDN.Text, PAGE_NO)
        Call Do_Three_Line("  Outlet", "", "MAOP", DAT_MAOPOUT.Text & " " & UNITS_MAOP4.Text, "Max Value", DAT_ALLOWOUT.Text, PAGE_NO)

        ' FIELD INSPECTION
        Call Do_Print_Section_Title("Field Inspection...", PAGE_NO, 1)
        PRINT_Y = PRINT_Y + PRINT_LSPACE

        ' Header row that puts Y, N and X over the two checkbox columns. Every checklist row
        ' passes the same four trailing values so the columns line up.
        Call Do_Print_Four_Line("", "", "  Y       N        X  ", "", "", "", "  Y       N        X  ", "", PAGE_NO, 1.0#, 0.5#, 1.0#, 0.5#)
        Call Do_Print_Four_Line("1. Vault/Building OK?", "", "[    ]    [    ]    [    ]", "", "10. Regulators Lock-Up OK?", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1.0#, 0.5#, 1.0#, 0.5#)
        Call Do_Print_Four_Line("2. Paint OK?", "", "[    ]    [    ]    [    ]", "", "11. Regulator Internals Inspected?", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1.0#, 0.5#, 1.0#, 0.5#)
        Call Do_Print_Four_Line("3. Site Protection OK?", "", "[    ]    [    ]    [    ]", "", "12. Relief/OPP Operated?", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1.0#, 0.5#, 1.0#, 0.5#)
        Call Do_Print_Four_Line("4. Required Signs Installed?", "", "[    ]    [    ]    [    ]", "", "13. Relief/OPP Lock-Up OK?", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1.0#, 0.5#, 1.0#, 0.5#)
        Call Do_Print_Four_Line("5. All Vents Cleared?", "", "[    ]    [    ]    [    ]", "", "14. OPP Internals Inspected?", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1.0#, 0.5#, 1.0#, 0.5#)
        Call Do_Print_Four_Line("6. Strainer Cleaned?", "", "[    ]    [    ]    [    ]", "", "15. Press Recorder Tested?", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1.0#, 0.5#, 1.0#, 0.5#)
        Call Do_Print_Four_Line("7. All Valves Operational?", "", "[    ]    [    ]    [    ]", "", "16. Atmospheric Corrosion OK?", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1.0#, 0.5#, 1.0#, 0.5#)
        Call Do_Print_Four_Line("8. Required Locks Installed?", "", "[    ]    [    ]    [    ]", "", "17. Other (see below)", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1.0#, 0.5#, 1.0#, 0.5#)
        ' Item 9 has no partner, so the right half of this row is left empty.
        Call Do_Print_Four_Line("9. Regulators Operated?", "", "[    ]    [    ]    [    ]", "", "", "", "", "", PAGE_NO, 1.0#, 0.5#, 1.0#, 0.5#)

        ' OTHER
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_One_Line("Other", "", 1, PAGE_NO)

        ' SET POINT
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Set Points... ", 0, PAGE_NO, 0)

        ' Uses the same visibility test as the upstream data block, so the set-point blanks match
        ' the regulator rows printed above.
        If DAT_PMON_UP.Visible = True Then
            Call Do_Print_Notes("Upstream Regulator, Working Pressure - Initial: __________  Final: __________ " & UNIT_LST_PUS2.Text & " ", 0.1, PAGE_NO, 0)
            Call Do_Print_Notes("Upstream Regulator, Monitor Pressure - Initial: __________  Final: __________ " & UNIT_LST_PUS4.Text & " ", 0.1, PAGE_NO, 0)
        Else
            Call Do_Print_Notes("Upstream Regulator - Initial: __________  Final: __________ " & UNIT_LST_PUS2.Text & " ", 0.1, PAGE_NO, 0)
        End If

        ' The downstream blank always uses the PUS3 unit, matching the downstream set pressure
        ' row.
        Call Do_Print_Notes("Downstream Regulator - Initial: __________  Final: __________ " & UNIT_LST_PUS3.Text & " ", 0.1, PAGE_NO, 0)

        ' COMMENTS
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_One_Line("Comments", "", 1, PAGE_NO)
        PRINT_Y = PRINT_Y + PRINT_LSPACE


        ' The sign-off blanks are literal underscores in the labels, printed with empty values.
        Call Do_Two_Line("Inspected By: ______________________________", "", "Date: _______________", "", PAGE_NO)

        ' PRINT STATEMENT PROGRAMATICALLY BLOCK OUT MARGIN IF IT IS NOT TO BE USED
        Call Do_Print_Prgm(-PAGE_NO)

        ' ALLOW USER TO CANCEL
        System.Windows.Forms.Application.DoEvents()
        ' DoEvents lets a pending cancel request set APP_CANCEL before this check, which turns a
        ' cancellation into RET_VAL -2.
        If APP_CANCEL = -1 Then RET_VAL = -2

' Reached both by normal completion and from a cancelled print error, so the cleanup below runs on
' both paths.
EXIT_RPT:

        ' EXIT REPORT
        PRINT_EVENT.HasMorePages = False

        ' Called on every exit, whether the page finished or was cancelled.
        Call SetPrint.Close()

        On Error GoTo 0
        Call Set_App_Wait(0)

        ' NOTIFY USER IF PRINT WAS CANCELED
        Call Do_Print_Msg(RET_VAL)

        Exit Sub

ERROR_TRAP:
        ' Retry uses Resume, which re-runs the statement that failed. Each further failure asks
        ' again. Cancel marks the job as cancelled with -3 and jumps to the exit block.
        If MsgBox("Print Error - Check Printer and Connections & Try Again.", vbExclamation + vbRetryCancel, "LantaNia Error...") = vbCancel Then
            ' Setting APP_CANCEL to -1 records the cancellation in shared state as well as in
            ' RET_VAL.
            APP_CANCEL = -1
            RET_VAL = -3
            Resume EXIT_RPT
        Else
            ' EXIT RPT AND TRY AGAIN
            Resume
        End If

    End Sub
End Class
