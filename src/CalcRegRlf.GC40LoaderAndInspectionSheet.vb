Partial Friend Class CalcRegRlf
    Inherits System.Windows.Forms.Form

#Region "REGRLF Calculation Routines"

    ''' <summary>
    ''' Loads a saved regulator and relief station file from one of four older formats into the
    ''' calculation form, and prints the one-page field inspection sheet for the loaded station. The
    ''' loader reads the file's first field to choose the format, then skips a block of leading
    ''' numbers. It then reads values in a fixed order into text boxes, unit lists, selection lists,
    ''' four component lists, the title and the notes, and finally fills defaults for fields the
    ''' older formats lack. The print routine is a PrintPage handler that writes the sheet through
    ''' shared print helpers and shared position state (PRINT_EVENT, PRINT_Y, PRINT_LSPACE), with a
    ''' retry/cancel path for printer errors.
    ''' </summary>
    Sub Get_GC40(ByRef DATAFILE As String)

        'Obtain RLF/REG DATA from 'DATAFILE' and assign to RegRlf Calc form
        Dim ANSWER As String = ""
        Dim CONSTI As Short
        Dim RESULT As Single
        Dim N1, N2, N3 As Short
        Dim loops, mloops As Short
        Dim i As Short

        ' Any read or conversion error is passed over and execution continues with the next
        ' statement, so the whole load runs through to FileClose without raising to the caller.
        On Error Resume Next
        CALC_OK = False
        i = FreeFile()
        FileOpen(i, DATAFILE, OpenMode.Input)
        Input(i, ANSWER)
        ' An unrecognised header matches no case and leaves N1 and N2 at zero, so the file is read
        ' as the first format with one leading value skipped.
        Select Case ANSWER
            Case "GC40_RRS" : N1 = 0 : N2 = 25
            Case "GC41_RRS" : N1 = 1 : N2 = 45
            Case "GC42_RRS" : N1 = 2 : N2 = 46
            Case "GC43_RRS" : N1 = 3 : N2 = 46
        End Select

        ' Reads N2 + 1 leading values that are discarded; for example, GC41 skips 46 values (0 to
        ' 45) and GC40 skips 26.
        For loops = 0 To N2 : Input(i, RESULT) : Next

        ' The first format stores 23 values (0 to 22) in this block and later formats store 38 (0
        ' to 37), so case 28 below is only reached for GC41 and after.
        If N1 = 0 Then
            N3 = 22
        Else : N3 = 37
        End If

        For loops = 0 To N3
            Input(i, RESULT)
            Select Case loops
                ' The format shows up to ten decimals and drops trailing zeros, so 12.5 is shown
                ' as "12.5" rather than "12.5000000000".
                Case 0 : DAT_EFF_SUP.Text = Format(RESULT, "0.##########")
                Case 1 : DAT_MAOPUP.Text = Format(RESULT, "0.##########")
                Case 2 : DAT_PMAX_SUP.Text = Format(RESULT, "0.##########")
                Case 3 : DAT_Z.Text = Format(RESULT, "0.##########")
                Case 4 : DAT_T_SUP.Text = Format(RESULT, "0.##########")
                Case 13 : DAT_QMIN_OUT.Text = Format(RESULT, "0.##########")
                Case 14 : DAT_MAOPOUT.Text = Format(RESULT, "0.##########")
                Case 21 : DAT_PSET_RLF.Text = Format(RESULT, "0.##########")
                Case 22 : DAT_MAOPINT.Text = Format(RESULT, "0.##########")
                Case 28
                    ' The stored valve count is turned into text so it can be passed to Set_List
                    ' with the count list.
                    ANSWER = Format(RESULT, "")
                    Call Set_List(DAT_LST_NV, ANSWER)
            End Select
        Next

        ' Station text fields exist only from GC41 on, and the regulator capacity value only from
        ' GC42 on.
        If N1 > 0 Then
            ' LineInput takes the whole line, so station text containing commas is read intact,
            ' unlike Input, which stops at a delimiter.
            ANSWER = LineInput(i) : DAT_STA_ID.Text = ANSWER 'strStaID
            ANSWER = LineInput(i) : DAT_DIST_ID.Text = ANSWER 'strDistID
            ANSWER = LineInput(i) : DAT_DATE.Text = ANSWER 'strDate
            ANSWER = LineInput(i) : DAT_NEXT.Text = ANSWER 'strNextDate
            ANSWER = LineInput(i) : DAT_LEGAL.Text = ANSWER 'strLegal
            ANSWER = LineInput(i) : DAT_STA_DESC.Text = ANSWER 'strStaDesc
            ANSWER = LineInput(i) : DAT_LOC.Text = ANSWER 'strLoc
            Input(i, RESULT) : DAT_PSET_REG.Text = Format(RESULT, "0.##########") 'RegSetPress
            If N1 > 1 Then
                Input(i, RESULT) : DAT_BUILDUP.Text = Format(RESULT, "0.##########") 'REG capacity
            End If
        End If

        ' The file is sequential, so these reads must stay in exactly this order to line up with
        ' the saved layout.
        ANSWER = LineInput(i)
        ANSWER = Convert_Legacy_Units(ANSWER)
        Call Set_List(UNIT_LST_EUS, Trim(ANSWER))

        ANSWER = LineInput(i) : Call Set_List(DAT_LST_RLF, Trim(ANSWER))   'strRLFCode
        ANSWER = LineInput(i) : Call Set_List(UNIT_LST_PUS1, Trim(ANSWER)) 'strPsideUnits1SELECTED
        ANSWER = LineInput(i) : ANSWER = Convert_Legacy_Units(ANSWER)
        Call Set_List(UNIT_LST_ZUS, Trim(ANSWER)) 'strZUnitsSELECTED
        ANSWER = LineInput(i) : ANSWER = Convert_Legacy_Units(ANSWER) 'Tsideunitsselected
        Call Set_List(UNIT_LST_TUS, Trim(ANSWER))
        ANSWER = LineInput(i) 'strRegPipeEquation
        ' The saved equation text is mapped to a number, and the supply equation list is then
        ' selected by matching that number as item data.
        RESULT = Map_PipeEq_Str(ANSWER)
        Call Set_List_Itemdata(DAT_LST_EQ_SUP, RESULT)

        ANSWER = LineInput(i)
        ANSWER = Convert_Legacy_Units(ANSWER) 'strQ_units_Selected
        Call Set_List(UNIT_LST_QUS, Trim(ANSWER))

        ANSWER = LineInput(i)
        Call Set_List(DAT_LST_REG, Trim(ANSWER))
        ANSWER = LineInput(i)
        ANSWER = Convert_Legacy_Units(ANSWER)
        Call Set_List(UNIT_LST_AUS, Trim(ANSWER))
        'file 35.  SUPPLY Components
        COMP_SUPPLY.Items.Clear()
        ' Each component block starts with a count CONSTI followed by CONSTI + 1 lines; for
        ' example, a count of 2 reads three lines, and blank lines are skipped rather than added.
        Input(i, CONSTI)
        For mloops = 0 To CONSTI
            ANSWER = LineInput(i)
            If ANSWER <> "" Then
                COMP_SUPPLY.Items.Add(Get_Comp_Str_GC4(ANSWER))
            End If
        Next
        'file 40 INTERMEDIATE Components
        COMP_INT.Items.Clear()
        Input(i, CONSTI)
        For mloops = 0 To CONSTI
            ANSWER = LineInput(i)
            If ANSWER <> "" Then
                COMP_INT.Items.Add(Get_Comp_Str_GC4(ANSWER))
            End If
        Next

        'file 42.  STACK Components
        COMP_STACK.Items.Clear()
        Input(i, CONSTI)
        For mloops = 0 To CONSTI
            ANSWER = LineInput(i)
            If ANSWER <> "" Then
                COMP_STACK.Items.Add(Get_Comp_Str_GC4(ANSWER))
            End If
        Next

        'file 43.  OUTLET Components
        COMP_OUT.Items.Clear()
        Input(i, CONSTI)
        For mloops = 0 To CONSTI
            ANSWER = LineInput(i)
            If ANSWER <> "" Then
                COMP_OUT.Items.Add(Get_Comp_Str_GC4(ANSWER))
            End If
        Next
        LOCAL_TITLE = LineInput(i)

        ' Notes are read from the same open file handle, so this read must follow the title and
        ' come before FileClose.
        LOCAL_NOTES = My.Forms.CalcNotes.Notes_IO(i)

        FileClose(i)
        ' From here on, errors are raised normally again while the form is adjusted.
        On Error GoTo 0

        'Set up Outlet Units
        Call Set_List(UNIT_LST_PUS2, UNIT_LST_PUS1.Text)

        'Set up Inlet Units
        Call Set_List(UNIT_LST_PUS3, UNIT_LST_PUS1.Text)
        ' Fields that the older formats do not store are filled from related loaded values or set
        ' to fixed defaults.
        DAT_PMIN_SUP.Text = DAT_PMAX_SUP.Text 'SubSonic
        DAT_EFF_STK.Text = DAT_EFF_SUP.Text 'SubSonic
        DAT_EFF_INT.Text = DAT_EFF_SUP.Text 'SubSonic
        DAT_BUILDUP.Text = "0.0" 'Outbiud

        ' This resets the valve count list to its first entry, replacing any value set from case
        ' 28 above.
        DAT_LST_NV.SelectedIndex = 0 'RelVFactor
        DAT_PVENT.Text = "0.0" 'RLFPArea
        DAT_BY.Text = ""

        DAT_QMAX_OUT.Text = DAT_QMIN_OUT.Text
        DAT_LST_EQ_INT.Text = DAT_LST_EQ_SUP.Text
        DAT_LST_EQ_STK.Text = DAT_LST_EQ_SUP.Text

        LOCAL_PROJECT = "" 'strProject
        LOCAL_PREPARED = "" : LOCAL_REVIEWED = "" ' strBy & strCheckby
        ' For GC42 and GC43, the atmospheric option is checked and the regulator and relief
        ' selection handlers are called directly, as if the user had changed those selections.
        If N1 > 1 Then
            CK_PATM.CheckState = CheckState.Checked
            Call DAT_LST_REG_SelectedIndexChanged(DAT_LST_REG, New System.EventArgs())
            Call DAT_LST_RLF_SelectedIndexChanged(DAT_LST_RLF, New System.EventArgs())
        End If

        Call Clear_Form()

    End Sub


    ''' <summary>
    ''' Prints the whole inspection sheet on one page; HasMorePages is always set to False at the
    ''' end.
    ''' </summary>
    Sub Print_Calc_Inspection(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
        Dim ERRNUM As Short
        ' ERRNUM is the outcome code handed to Do_Print_Msg: 0 for a normal finish, -2 for a user
        ' cancel, -3 for an abandoned print error.
        APP_CANCEL = 0 : ERRNUM = 0
        ' KX is passed to every print helper; it is negated for Do_Print_Prgm and then reused as
        ' False for Set_App_Wait.
        Dim KX As Short = 1
        SKIP_DATE = 1
        ' The event arguments are kept in shared state so the print helpers can draw on the same
        ' page.
        PRINT_EVENT = e
        On Error GoTo PrintError

        Call Calc_Line_Height(PRINT_EVENT)

        Dim P_TEXT As String
        Dim VAL_TEXT As String

        P_TEXT = "Regulator & Relief Valve System - Inspection"
        Call Do_Print_Title(P_TEXT, LOCAL_TITLE, KX)
        ' PRINT_Y is the shared vertical position, and adding PRINT_LSPACE leaves one blank line
        ' between blocks.
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Three_Line_13("District ID", DAT_DIST_ID.Text, "Station ID", DAT_STA_ID.Text, KX)
        Call Do_Three_Line_13("Location", DAT_LOC.Text, "Legal", DAT_LEGAL.Text, KX)
        Call Do_One_Line("Station Description", DAT_STA_DESC.Text, KX, 0)
        Call Do_One_Line("Previous Inspection Date", DAT_PREVIOUS.Text, KX, 0)

        Call Do_Print_Filename(FILENAME, KX)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Calculation Notes:", 0.0, KX, 0)
        Call Do_Print_Notes(LOCAL_NOTES, 0.1, KX, 0)

        'Regulator Information
        Call Do_Print_Section_Title("Regulator Data/Results...", KX, 1)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_One_Line("Regulator Size/Type Code", DAT_LST_REG.Text, KX, 0)
        Call Do_Two_Line("Valve Factor", DAT_CGRATE.Text, "Set Pressure", DAT_PSET_REG.Text & " " & UNIT_LST_PUS2.Text, KX)
        Call Do_Two_Line("Inlet Pressure", DAT_PIN_REG.Text, "Outlet Pressure", DAT_POUT_REG.Text, KX)
        Call Do_One_Line("Flow Rate", DAT_Q_REG.Text, KX, 0)

        'Vent Valve Information
        Call Do_Print_Section_Title("Relief Valve Data/Results...", KX, 1)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        VAL_TEXT = ""
        ' Val reads the leading number of the count, so "2" prints "(2) Valves", while "1", or
        ' text that is not a number, prints "(1) Valve".
        If Val(DAT_LST_NV.Text) > 1 Then VAL_TEXT = "s"
        Call Do_Two_Line("Relief Valve Size/Type Code", DAT_LST_RLF.Text, "(" & DAT_LST_NV.Text & ") Valve" & VAL_TEXT, "", KX)

        ' The sizing factor unit is appended only while its unit list is enabled.
        If UNIT_LST_AUS.Enabled Then
            Call Do_Two_Line("Sizing Factor", DAT_CG_RLF.Text & " " & UNIT_LST_AUS.Text, "Set Pressure", DAT_PSET_RLF.Text & " " & UNIT_LST_PUS3.Text, KX)
        Else
            Call Do_Two_Line("Sizing Factor", DAT_CG_RLF.Text, "Set Pressure", DAT_PSET_RLF.Text & " " & UNIT_LST_PUS3.Text, KX)
        End If

        Call Do_Two_Line("Inlet (Build-Up) Pressure", DAT_PIN_RLF.Text, "Outlet (Back) Pressure", DAT_POUT_RLF.Text, KX)
        Call Do_One_Line("Flow Rate", DAT_Q_RLF.Text, KX, 0)

        'Compliance WITH Capacity METHODS
        Call Do_Print_Section_Title("Compliance Data/Results...", KX, 1)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Capacity Comparison...", 0.0, KX, 0)
        'Compare required capacity vs total available
        Select Case Get_List_Itemdata(LST_MODE)
            Case 0
                Call Do_Two_Line("  Maximum Station Capacity", DAT_REGCAP.Text, "Required Capacity", DAT_RLFCAP.Text, KX)
            Case 1
                Call Do_Two_Line("  Failed Regulator Capacity", DAT_REGCAP.Text, "Relief Valve Capacity", DAT_RLFCAP.Text, KX)
        End Select

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Pressure Comparison...", 0.0, KX, 0)
        Call Do_Three_Line("  Supply (Upstream)", "", "MAOP", DAT_MAOPUP.Text & " " & UNITS_MAOPUP.Text, "Max Value", DAT_ALLOWUP.Text, KX)
        Call Do_Three_Line("  Intermediate", "", "MAOP", DAT_MAOPINT.Text & " " & UNITS_MAOPINT.Text, "Max Value", DAT_ALLOWINT.Text, KX)
        Call Do_Three_Line("  Outlet", "", "MAOP", DAT_MAOPOUT.Text & " " & UNITS_MAOPOUT.Text, "Max Value", DAT_ALLOWOUT.Text, KX)

        'Inspection Items
        Call Do_Print_Section_Title("Field Inspection...", KX, 1)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        ' Column headings Y, N and X are printed once above each of the two checklist columns.
        Call Do_Print_Four_Line("", "", "  Y       N        X  ", "", "", "", "  Y       N        X  ", "", KX, 1, 0.5, 1, 0.5)
        Call Do_Print_Four_Line("1. Vault/Building OK?", "", "[    ]    [    ]    [    ]", "", "10. Regulators Lock-Up OK?", "", "[    ]    [    ]    [    ]", "", KX, 1, 0.5, 1, 0.5)
        Call Do_Print_Four_Line("2. Paint OK?", "", "[    ]    [    ]    [    ]", "", "11. Regulator Internals Inspected?", "", "[    ]    [    ]    [    ]", "", KX, 1, 0.5, 1, 0.5)
        Call Do_Print_Four_Line("3. Site Protection OK?", "", "[    ]    [    ]    [    ]", "", "12. Relief/OPP Operated?", "", "[    ]    [    ]    [    ]", "", KX, 1, 0.5, 1, 0.5)
        Call Do_Print_Four_Line("4. Required Signs Installed?", "", "[    ]    [    ]    [    ]", "", "13. Relief/OPP Lock-Up OK?", "", "[    ]    [    ]    [    ]", "", KX, 1, 0.5, 1, 0.5)
        Call Do_Print_Four_Line("5. All Vents Cleared?", "", "[    ]    [    ]    [    ]", "", "14. OPP Internals Inspected?", "", "[    ]    [    ]    [    ]", "", KX, 1, 0.5, 1, 0.5)
        Call Do_Print_Four_Line("6. Strainer Cleaned?", "", "[    ]    [    ]    [    ]", "", "15. Press Recorder Tested?", "", "[    ]    [    ]    [    ]", "", KX, 1, 0.5, 1, 0.5)
        Call Do_Print_Four_Line("7. All Valves Operational?", "", "[    ]    [    ]    [    ]", "", "16. Atmospheric Corrosion OK?", "", "[    ]    [    ]    [    ]", "", KX, 1, 0.5, 1, 0.5)
        Call Do_Print_Four_Line("8. Required Locks Installed?", "", "[    ]    [    ]    [    ]", "", "17. Other (see below)", "", "[    ]    [    ]    [    ]", "", KX, 1, 0.5, 1, 0.5)
        Call Do_Print_Four_Line("9. Regulators Operated?", "", "[    ]    [    ]    [    ]", "", "", "", "", "", KX, 1, 0.5, 1, 0.5)

        'Other Information - Inspection Comments
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_One_Line("Other", "", 1, KX)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        'Set points given
        Call Do_Print_Notes("Set Points... ", 0.0, KX, 0)
        Call Do_Print_Notes("Regulator - Initial: __________  Final: __________ " & UNIT_LST_PUS2.Text, 0.1, KX, 0)
        Call Do_Print_Notes("Relief Valve - Initial: __________  Final: __________ " & UNIT_LST_PUS3.Text, 0.1, KX, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_One_Line("Comments", "", 1, KX)
        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Two_Line("Inspected By: ______________________________", "", "Date: _______________", "", KX)

        Call Do_Print_Prgm(-KX)
        Application.DoEvents()
        ' On a user cancel, the code records -2 and joins the normal cleanup below; both paths end
        ' at the same label.
        If APP_CANCEL = True Then ERRNUM = -2 : GoTo Print_Calc_Header

' Cleanup shared by the normal, cancel and abandoned-error exits: it ends the page, closes the
' print dialog, clears the wait state and reports the outcome.
Print_Calc_Header:
        PRINT_EVENT.HasMorePages = False
        SetPrint.Close()
        On Error GoTo 0
        KX = False
        Call Set_App_Wait(KX)
        Call Do_Print_Msg(ERRNUM)
        Exit Sub

PrintError:
        ' Retry falls through to Resume, which reruns the failing statement; Cancel records -3 and
        ' jumps to the cleanup.
        If MsgBox("Print Error - Check Printer and Connections & Try Again.", CType(MsgBoxStyle.Exclamation + MsgBoxStyle.RetryCancel, MsgBoxStyle), "LantaNia Error...") = MsgBoxResult.Cancel Then
            APP_CANCEL = True : ERRNUM = -3 : Resume Print_Calc_Header
        End If
        ' Reruns the statement that raised the error, so the prompt repeats until that statement
        ' succeeds or the user cancels.
        Resume

    End Sub

#End Region

End Class
