Partial Friend Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

#Region "Form - Printing..."

    ''' <summary>
    ''' Prints the whole inspection sheet in one call of a PrintPage-style handler, moving down the
    ''' page with the shared PRINT_Y cursor and passing PAGE_NO to every print helper. Both the
    ''' normal path and the error path end at Print_Exit, which always sets HasMorePages to False,
    ''' so the print document stops after this call.
    ''' </summary>
    Public Sub Print_Calc_Inspection(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs)

        ' APP_CANCEL is cleared at the start so that only a cancel raised during this job is seen
        ' by the check after DoEvents. STATUS_FLG stays FALSE on success and becomes -2 or -3 on
        ' the cancel paths below; it is passed to Do_Print_Msg at the exit.
        APP_CANCEL = FALSE : Dim STATUS_FLG As Short = FALSE
        Dim PAGE_NO As Short = 1 : SKIP_DATE = 1
        ' The event args are kept in the shared PRINT_EVENT because the helpers and the exit block
        ' work through it rather than through e.
        PRINT_EVENT = e

        ' From here on, any runtime error jumps to Print_Error. There the user can retry the
        ' statement that failed or abandon the job.
        On Error GoTo Print_Error

        Calc_Line_Height(PRINT_EVENT)

        Do_Print_Title("Regulator & Relief Valve System - 2 Stage - Inspection", LOCAL_TITLE, PAGE_NO)

        ' Adding PRINT_LSPACE to PRINT_Y leaves one blank line before the next block. The same
        ' step opens each section below.
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Three_Line_13("District ID", DAT_DIST_ID.Text, "Station ID", DAT_STA_ID.Text, PAGE_NO)
        Do_Three_Line_13("Location", DAT_LOC.Text, "Legal", DAT_LEGAL.Text, PAGE_NO)
        Do_One_Line("Station Description", DAT_STA_DESC.Text, PAGE_NO, FALSE)
        Do_One_Line("Previous Inspection Date", DAT_PREV_REV.Text, PAGE_NO, FALSE)
        Do_Print_Filename(FILENAME, PAGE_NO)

        ' The fixed heading prints at indent 0 and the stored LOCAL_NOTES text at indent 0.1 under
        ' it. With no notes, only the heading appears.
        PRINT_Y = PRINT_Y + PRINT_LSPACE : Do_Print_Notes("Calculation Notes:", 0, PAGE_NO, 0)
        Do_Print_Notes(LOCAL_NOTES, 0.1, PAGE_NO, 0)

        'FIRST STAGE **********************************************************************************************
        Do_Print_Section_Title("First Stage >> Regulator Data/Results...", PAGE_NO, 1)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_One_Line("Regulator Size/Type Code", DAT_LST_REG1.Text, PAGE_NO, FALSE)

        ' The LST_MODE item data picks which factor box the first stage prints. Modes 2, 4 and 5
        ' print DAT_CFACT_REG1; any other value prints DAT_WFACT_REG1. The same set-pressure text
        ' and unit are printed either way.
        Select Case Get_List_Itemdata(LST_MODE)
            Case 2, 4, 5
                Do_Two_Line("Valve Factor", DAT_CFACT_REG1.Text, "Set Pressure", DAT_SETP_REG1.Text & " " & UNIT_LST_PUS_REG1.Text, PAGE_NO)
            Case Else
                Do_Two_Line("Valve Factor", DAT_WFACT_REG1.Text, "Set Pressure", DAT_SETP_REG1.Text & " " & UNIT_LST_PUS_REG1.Text, PAGE_NO)
        End Select

        Do_Two_Line("Inlet Pressure", DAT_INP_REG1.Text, "Outlet Pressure", DAT_OUTP_REG1.Text, PAGE_NO)

        Do_Print_Section_Title("First Stage >> Relief Valve Data/Results...", PAGE_NO, 1)
        ' LOCAL_SUFFIX makes the valve count plural. For example, a count of "2" gives Val = 2 > 1
        ' and prints "(2) Valves". A count of "1", a blank box or a non-numeric box gives Val of 1
        ' or 0 and prints "(1) Valve" or "() Valve".
        PRINT_Y = PRINT_Y + PRINT_LSPACE : Dim LOCAL_SUFFIX As String = ""
        If Val(DAT_LST_NO_RLF1.Text) > 1 Then LOCAL_SUFFIX = "s"
        Do_Two_Line("Relief Valve Size/Type Code", DAT_LST_RLF1.Text, "(" & DAT_LST_NO_RLF1.Text & ") Valve" & LOCAL_SUFFIX, "", PAGE_NO)

        ' The sizing-factor unit list is printed only while it is enabled. When it is disabled,
        ' the bare factor is printed so no stale unit appears beside it.
        If UNIT_LST_AUS_RLF1.Enabled = True Then
            Do_Two_Line("Sizing Factor", DAT_FACTOR_RLF1.Text & " " & UNIT_LST_AUS_RLF1.Text, "Set Pressure", DAT_SETP_RLF1.Text & " " & UNIT_LST_PUS_RLF1.Text, PAGE_NO)
        Else
            Do_Two_Line("Sizing Factor", DAT_FACTOR_RLF1.Text, "Set Pressure", DAT_SETP_RLF1.Text & " " & UNIT_LST_PUS_RLF1.Text, PAGE_NO)
        End If

        Do_Two_Line("Inlet Pressure", DAT_INP_RLF1.Text, "Outlet Pressure", DAT_OUTP_RLF1.Text, PAGE_NO)

        'SECOND STAGE **********************************************************************************************
        Do_Print_Section_Title("Second Stage >> Regulator Data/Results...", PAGE_NO, 1)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_One_Line("Regulator Size/Type Code", DAT_LST_REG2.Text, PAGE_NO, FALSE)

        ' The second stage tests a different mode set from the first, namely 2, 3 and 5. For
        ' example, mode 3 prints the first stage's DAT_WFACT_REG1 but the second stage's
        ' DAT_CFACT_REG2, while mode 4 does the reverse. Modes 2 and 5 use the CFACT boxes for
        ' both stages.
        Select Case Get_List_Itemdata(LST_MODE)
            Case 2, 3, 5
                Do_Two_Line("Valve Factor", DAT_CFACT_REG2.Text, "Set Pressure", DAT_SETP_REG2.Text & " " & UNIT_LST_PUS_REG2.Text, PAGE_NO)
            Case Else
                Do_Two_Line("Valve Factor", DAT_WFACT_REG2.Text, "Set Pressure", DAT_SETP_REG2.Text & " " & UNIT_LST_PUS_REG2.Text, PAGE_NO)
        End Select

        Do_Two_Line("Inlet Pressure", DAT_INP_REG2.Text, "Outlet Pressure", DAT_OUTP_REG2.Text, PAGE_NO)

        Do_Print_Section_Title("Second Stage >> Relief Valve Data/Results...", PAGE_NO, 1)
        ' LOCAL_SUFFIX is reset before the second count is tested. Otherwise a plural first-stage
        ' count would carry its "s" over to a single second-stage valve.
        PRINT_Y = PRINT_Y + PRINT_LSPACE : LOCAL_SUFFIX = ""
        If Val(DAT_LST_NO_RLF2.Text) > 1 Then LOCAL_SUFFIX = "s"
        Do_Two_Line("Relief Valve Size/Type Code", DAT_LST_RLF2.Text, "(" & DAT_LST_NO_RLF2.Text & ") Valve" & LOCAL_SUFFIX, "", PAGE_NO)

        If UNIT_LST_AUS_RLF2.Enabled = True Then
            Do_Two_Line("Sizing Factor", DAT_FACT_RLF2.Text & " " & UNIT_LST_AUS_RLF2.Text, "Set Pressure", DAT_SETP_RLF2.Text & " " & UNIT_LST_PUS_RLF2.Text, PAGE_NO)
        Else
            Do_Two_Line("Sizing Factor", DAT_FACT_RLF2.Text, "Set Pressure", DAT_SETP_RLF2.Text & " " & UNIT_LST_PUS_RLF2.Text, PAGE_NO)
        End If

        Do_Two_Line("Inlet Pressure", DAT_INP_RLF2.Text, "Outlet Pressure", DAT_OUTP_RLF2.Text, PAGE_NO)

        'COMPLIANCE..
        Do_Print_Section_Title("Compliance Data/Results...", PAGE_NO, 1)
        PRINT_Y = PRINT_Y + PRINT_LSPACE : Do_Print_Notes("Capacity Comparison...", 0, PAGE_NO, 0)

        ' The enabled state of the result labels decides which capacity lines appear. A disabled
        ' stage-one regulator label suppresses the whole first-stage line. An enabled regulator
        ' label with a disabled relief label prints the regulator capacity alone. Label captions
        ' go through Get_Print_Lbl before printing, and the leading two spaces indent the row
        ' under its heading.
        If LBL_REG1.Enabled = True Then
            If LBL_RLFV1.Enabled = True Then
                Do_Two_Line("  " & Get_Print_Lbl(LBL_REG1.Text), DAT_REG1.Text, Get_Print_Lbl(LBL_RLFV1.Text), DAT_RLFV1.Text, PAGE_NO)
            Else
                Do_One_Line("  " & Get_Print_Lbl(LBL_REG1.Text) & " ", DAT_REG1.Text, PAGE_NO, FALSE)
            End If
        End If

        ' The second stage prints only when both its regulator and relief labels are enabled.
        ' Unlike the first stage, there is no single-column fallback.
        If LBL_REG2.Enabled = True Then
            If LBL_RLFV2.Enabled = True Then
                Do_Two_Line("  " & Get_Print_Lbl(LBL_REG2.Text), DAT_REG2.Text, Get_Print_Lbl(LBL_RLFV2.Text), DAT_RLFV2.Text, PAGE_NO)
            End If
        End If

        Do_Print_Section_Title("Field Inspection...", PAGE_NO, 1)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' Each checklist row holds two items side by side, each followed by a box column. This
        ' first row prints only the Y, N and X headings over both box columns. The 17 items split
        ' into 9 on the left and 8 on the right, which is why row 9 leaves its right half empty.
        Do_Print_Four_Line("", "", "  Y       N        X  ", "", "", "", "  Y       N        X  ", "", PAGE_NO, 1, 0.5, 1, 0.5)
        Do_Print_Four_Line("1. Vault/Building OK?", "", "[    ]    [    ]    [    ]", "", "10. Regulators Lock-Up OK?", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1, 0.5, 1, 0.5)
        Do_Print_Four_Line("2. Paint OK?", "", "[    ]    [    ]    [    ]", "", "11. Regulator Internals Inspected?", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1, 0.5, 1, 0.5)
        Do_Print_Four_Line("3. Site Protection OK?", "", "[    ]    [    ]    [    ]", "", "12. Relief/OPP Operated?", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1, 0.5, 1, 0.5)
        Do_Print_Four_Line("4. Required Signs Installed?", "", "[    ]    [    ]    [    ]", "", "13. Relief/OPP Lock-Up OK?", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1, 0.5, 1, 0.5)
        Do_Print_Four_Line("5. All Vents Cleared?", "", "[    ]    [    ]    [    ]", "", "14. OPP Internals Inspected?", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1, 0.5, 1, 0.5)
        Do_Print_Four_Line("6. Strainer Cleaned?", "", "[    ]    [    ]    [    ]", "", "15. Press Recorder Tested?", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1, 0.5, 1, 0.5)
        Do_Print_Four_Line("7. All Valves Operational?", "", "[    ]    [    ]    [    ]", "", "16. Atmospheric Corrosion OK?", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1, 0.5, 1, 0.5)
        Do_Print_Four_Line("8. Required Locks Installed?", "", "[    ]    [    ]    [    ]", "", "17. Other (see below)", "", "[    ]    [    ]    [    ]", "", PAGE_NO, 1, 0.5, 1, 0.5)
        Do_Print_Four_Line("9. Regulators Operated?", "", "[    ]    [    ]    [    ]", "", "", "", "", "", PAGE_NO, 1, 0.5, 1, 0.5)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_One_Line("Other", "", 1, PAGE_NO)

        'PRESSURES..
        PRINT_Y = PRINT_Y + PRINT_LSPACE : Do_Print_Notes("Set Points... ", 0, PAGE_NO, 0)
        ' Each set-point line is a blank for the inspector to fill in. It ends with the pressure
        ' unit currently chosen for that stage's regulator or relief valve, so the handwritten
        ' readings carry the same unit as the printed set pressures.
        Do_Print_Notes("First Stage Regulator - Initial: __________  Final: __________ " & UNIT_LST_PUS_REG1.Text & " ", 0.1, PAGE_NO, 0)
        Do_Print_Notes("First Stage Relief Valve - Initial: __________  Final: __________ " & UNIT_LST_PUS_RLF1.Text & " ", 0.1, PAGE_NO, 0)
        Do_Print_Notes("Second Stage Regulator - Initial: __________  Final: __________ " & UNIT_LST_PUS_REG2.Text & " ", 0.1, PAGE_NO, 0)
        Do_Print_Notes("Second Stage Relief Valve - Initial: __________  Final: __________ " & UNIT_LST_PUS_RLF2.Text & " ", 0.1, PAGE_NO, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_One_Line("Comments", "", 1, PAGE_NO)

        'INSPECTION DETAILS...
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Do_Two_Line("Inspected By: ______________________________", "", "Date: _______________", "", PAGE_NO)

        Do_Print_Prgm(-PAGE_NO)
        ' DoEvents lets pending window messages run before APP_CANCEL is read on the next line. A
        ' cancel there turns STATUS_FLG into -2 without stopping the output already drawn.
        Application.DoEvents()

        If APP_CANCEL = TRUE Then STATUS_FLG = -2

' Both the normal path and the cancel path from Print_Error arrive here. Error trapping is
' switched off before the cleanup calls, so a failure in them is not routed back to Print_Error.
Print_Exit:
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()
        On Error GoTo 0
        Call Set_App_Wait(FALSE)
        Do_Print_Msg(STATUS_FLG)

        Exit Sub

' If the user answers Cancel, the job is marked cancelled with status -3 and control resumes at
' the exit block. Any other answer reaches the plain Resume, which runs the failed statement
' again.
Print_Error:
        If MsgBox("Print Error - Check Printer and Connections & Try Again.", MsgBoxStyle.YesNo + MsgBoxStyle.OkCancel + MsgBoxStyle.Exclamation, "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = TRUE : STATUS_FLG = -3
            Resume Print_Exit
        End If
        Resume

    End Sub

#End Region

End Class
