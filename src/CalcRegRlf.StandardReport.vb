Imports System.Drawing.Printing

Partial Friend Class CalcRegRlf
    Inherits System.Windows.Forms.Form

#Region "Printing"
    ''' <summary>
    ''' PrintPage handler that draws the whole standard report in one pass by calling the shared Do_
    ''' print helpers in a fixed order, each placing text at PRINT_Y, so moving a block moves it on
    ''' the page; every exit path goes through PRINT_EXIT, which ends the job after this page.
    ''' </summary>
    Private Sub Print_Calc_Standard(ByVal sender As Object, ByVal e As PrintPageEventArgs)

        Dim CONTROLLING As Short
        Dim MSG As String
        Dim PROP As BASE_PROP_OK
        Dim PRINT_LINES As Short = 1 'True for printing details
        Dim POS As Short
        Dim EQ_REF As Short
        Dim REG_REF As Short
        Dim RLF_REF As Short
        Dim STR As String
        Dim PAGE_NO As Short = 1 'page number, counted up by the print helpers on each new page
        Dim T_TEXT As String

        ' Reset the cancel flag and the result code; PRINT_MSG stays 0 unless the user cancels
        ' (-2) or gives up after a print error (-3), and is handed to Do_Print_Msg at the exit.
        APP_CANCEL = 0
        Dim PRINT_MSG As Short = 0
        FNCT_PRINT.SKIP_DATE = 0

        ' Stored in shared state so every helper called below draws on this same page event.
        PRINT_EVENT = e

        ' Any runtime error from here on jumps to PRINT_ERROR, where Retry repeats the failing
        ' statement and Cancel leaves through PRINT_EXIT.
        On Error GoTo PRINT_ERROR

        ' Line height is measured from this page's event before any text is placed, since every
        ' helper below positions text by line.
        Calc_Line_Height(PRINT_EVENT)

        Do_Print_Title("Regulator & Relief Valve System Calculation - Standard Report", LOCAL_TITLE, PAGE_NO)
        Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, PAGE_NO)

        Do_Print_Filename(FILENAME, PAGE_NO)

        If PRINT_LINES Then Print_Schematic(0, PAGE_NO)

        Do_Print_Section_Title("General Data...", PAGE_NO, 1)

        ' Advancing PRINT_Y by PRINT_LSPACE leaves a blank line between groups; the same step is
        ' used throughout the report.
        PRINT_Y += PRINT_LSPACE

        Do_One_Line("Station Identification", DAT_STA_ID.Text, PAGE_NO, 0)
        Do_One_Line("Station Description", DAT_STA_DESC.Text, PAGE_NO, 0)
        Do_One_Line("District Identification", DAT_DIST_ID.Text, PAGE_NO, 0)
        Do_One_Line("Legal Description", DAT_LEGAL.Text, PAGE_NO, 0)
        Do_One_Line("Location", DAT_LOC.Text, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE

        Do_One_Line("Review Date", DAT_DATE.Text, PAGE_NO, 0)
        Do_One_Line("Reviewed By", DAT_BY.Text, PAGE_NO, 0)
        Do_One_Line("Previous Review Date", DAT_PREVIOUS.Text, PAGE_NO, 0)
        Do_One_Line("Next Review Date", DAT_NEXT.Text, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE

        ' The mode's item data is kept for the end of the report: 1 prints the minimum-flow
        ' comment and picks the regulator's EQ_F reference, 0 picks EQ_C, and any other value
        ' prints the maximum-flow comment.
        POS = Get_List_Itemdata(LST_MODE)

        Do_Print_Notes("Operating Mode: " & LST_MODE.Text, 0, PAGE_NO, 0)

        Do_Print_Section_Title("Supply Piping Data/Results...", PAGE_NO, 1)

        PRINT_Y += PRINT_LSPACE

        ' Each pipe section prints its component list through the same helper, which prints the
        ' given fallback sentence when the list has no components.
        Do_Print_Comp_List(COMP_SUPPLY, "Components...", "No Components Are Defined For The Supply Piping.", 0, "", 1, PAGE_NO)

        PRINT_Y += PRINT_LSPACE

        Do_One_Line("  Pipe Efficiency", DAT_EFF_SUP.Text & " " & UNIT_LST_EUS.Text, PAGE_NO, 0)
        Do_One_Line("  Pipe Flow Equation", DAT_LST_EQ_SUP.Text, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE

        Do_Print_Notes("Flow Conditions...", 0, PAGE_NO, 0)

        Do_One_Line("  Minimum Inlet Pressure", DAT_PMIN_SUP.Text & " " & UNITS_PMAX.Text, PAGE_NO, 0)
        Do_One_Line("  Maximum Inlet Pressure", DAT_PMAX_SUP.Text & " " & UNIT_LST_PUS1.Text, PAGE_NO, 0)

        ' The atmospheric pressure method and the caption from LBL_Z are passed together so
        ' Do_Print_Patm decides how the elevation or pressure line is written.
        Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, PAGE_NO)

        Do_One_Line("  Flowing Temperature", DAT_T_SUP.Text & " " & UNIT_LST_TUS.Text, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE

        Do_Print_Notes("Calculated Values...", 0, PAGE_NO, 0)

        ' Calculated values are printed as shown on the form, with no unit text appended here.
        Do_One_Line("  Inlet Pressure", DAT_PIN_SUP.Text, PAGE_NO, 0)
        Do_One_Line("  Outlet Pressure", DAT_POUT_SUP.Text, PAGE_NO, 0)
        Do_One_Line("  Flow Rate", DAT_Q_SUP.Text, PAGE_NO, 0)
        Do_One_Line("  Maximum Velocity", DAT_VEL_SUP.Text & " " & UNIT_LST_VELUS.Text, PAGE_NO, 0)

        Do_Print_Section_Title("Regulator Data/Results...", PAGE_NO, 1)

        PRINT_Y += PRINT_LSPACE

        Do_Print_Notes("Regulator Data...", 0, PAGE_NO, 0)

        Do_One_Line("  Regulator Size/Type Code", DAT_LST_REG.Text, PAGE_NO, 0)
        ' The caption comes from the form label through Get_Print_Lbl, so the printed wording
        ' follows whatever the label currently shows.
        Do_One_Line("  " & Get_Print_Lbl(LBL_CGRATE.Text), DAT_CGRATE.Text, PAGE_NO, 0)
        Do_One_Line("  Required Valve Factor", DAT_CGCALC.Text, PAGE_NO, 0)
        Do_One_Line("  Ratio Of Required Valve Factor To Rated Factor (Factor Ratio)", DAT_CGRATIO.Text, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE

        Do_One_Line("  Set Pressure", DAT_PSET_REG.Text & " " & UNIT_LST_PUS2.Text, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE

        Do_Print_Notes("Calculated Values...", 0, PAGE_NO, 0)

        Do_One_Line("  Inlet Pressure", DAT_PIN_REG.Text, PAGE_NO, 0)
        Do_One_Line("  Outlet Pressure", DAT_POUT_REG.Text, PAGE_NO, 0)
        Do_One_Line("  Outlet Temperature", DAT_T_REG.Text, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE

        Do_One_Line("  Flow Rate", DAT_Q_REG.Text, PAGE_NO, 0)
        Do_One_Line("  Flow Mode", DAT_MODE_REG.Text, PAGE_NO, 0)
        Do_One_Line("  Outlet Velocity", DAT_VEL_REG.Text, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE

        CONTROLLING = (POS <> 1)
        If CONTROLLING Then
            MSG = "Normal Controlling"
        Else
            MSG = "Failed Wide-Open"
        End If

        Do_One_Line("Operating Status", MSG, PAGE_NO, 0)

        Do_Print_Section_Title("Intermediate Piping Data/Results...", PAGE_NO, 1)

        PRINT_Y += PRINT_LSPACE

        Do_Print_Comp_List(COMP_INT, "Components...", "No Components Are Defined For The Intermediate Piping.", 0, "", 1, PAGE_NO)

        PRINT_Y += PRINT_LSPACE

        Do_One_Line("  Pipe Efficiency", DAT_EFF_INT.Text & " " & UNITS_EFF_INT.Text, PAGE_NO, 0)
        Do_One_Line("  Pipe Flow Equation", DAT_LST_EQ_INT.Text, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE

        Do_Print_Notes("Calculated Values...", 0, PAGE_NO, 0)

        Do_One_Line("  Inlet Pressure", DAT_PIN_INT.Text, PAGE_NO, 0)
        Do_One_Line("  Outlet Pressure", DAT_POUT_INT.Text, PAGE_NO, 0)
        Do_One_Line("  Flowing Temperature", DAT_T_INT.Text, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE

        Do_One_Line("  Flow Rate", DAT_Q_INT.Text, PAGE_NO, 0)
        Do_One_Line("  Maximum Velocity", DAT_VEL_INT.Text, PAGE_NO, 0)

        Do_Print_Section_Title("Relief Valve Data/Results...", PAGE_NO, 1)

        PRINT_Y += PRINT_LSPACE

        Do_Print_Notes("Relief Valve Data...", 0, PAGE_NO, 0)

        Do_One_Line("  Relief Valve Size/Type Code", DAT_LST_RLF.Text, PAGE_NO, 0)

        ' The unit text is appended only while its list is enabled, so a unitless sizing factor
        ' prints as the bare value.
        If UNIT_LST_AUS.Enabled = True Then

            'Cg units are enabled
            Do_One_Line("  Sizing Factor", DAT_CG_RLF.Text & " " & UNIT_LST_AUS.Text, PAGE_NO, 0)

        Else

            'Cg units are disabled
            Do_One_Line("  Sizing Factor", DAT_CG_RLF.Text, PAGE_NO, 0)

        End If

        PRINT_Y += PRINT_LSPACE

        Do_One_Line("  Set Pressure", DAT_PSET_RLF.Text & " " & UNIT_LST_PUS1.Text, PAGE_NO, 0)
        Do_One_Line("  Minimum Build-Up Pressure", DAT_BUILDUP.Text & " " & UNIT_LST_PUS1.Text, PAGE_NO, 0)
        Do_One_Line("  Number Of Valves", DAT_LST_NV.Text, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE

        Do_Print_Notes("Calculated Values...", 0, PAGE_NO, 0)

        Do_One_Line("  Inlet (Build-Up) Pressure", DAT_PIN_RLF.Text, PAGE_NO, 0)
        Do_One_Line("  Outlet (Back) Pressure", DAT_POUT_RLF.Text, PAGE_NO, 0)
        Do_One_Line("  Outlet Temperature", DAT_T_RLF.Text, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE

        Do_One_Line("  Flow Rate", DAT_Q_RLF.Text, PAGE_NO, 0)
        Do_One_Line("  Outlet Velocity", DAT_VEL_RLF.Text, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE

        ' The relief valve status is taken directly from the form's status field rather than
        ' worked out here.
        Do_Print_Notes("Operating Status: " & DAT_STATUS.Text, 0, PAGE_NO, 0)

        Do_Print_Section_Title("Stack Piping Data/Results...", PAGE_NO, 1)

        PRINT_Y += PRINT_LSPACE

        Do_Print_Comp_List(COMP_STACK, "Components...", "No Components Are Defined For The Stack Piping.", 0, "", 1, PAGE_NO)

        PRINT_Y += PRINT_LSPACE

        Do_One_Line("  Pipe Efficiency", DAT_EFF_STK.Text & " " & UNITS_EFF_STK.Text, PAGE_NO, 0)
        Do_One_Line("  Pipe Flow Equation", DAT_LST_EQ_STK.Text, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE

        Do_Print_Notes("Calculated Values...", 0, PAGE_NO, 0)

        Do_One_Line("  Inlet Pressure", DAT_PIN_STK.Text, PAGE_NO, 0)

        ' Any checked state other than Unchecked counts as true and appends the atmospheric note
        ' to the set outlet pressure line.
        If CK_PATM.CheckState Then
            MSG = " (Set To Atmospheric Pressure)"
        Else
            MSG = ""
        End If

        Do_One_Line("  Set Outlet Pressure", DAT_PVENT.Text & " " & UNITS_PVENT.Text & MSG, PAGE_NO, 0)

        Do_One_Line("  Calculated Outlet Pressure", DAT_POUT_STK.Text, PAGE_NO, 0)

        Do_One_Line("  Inlet Flowing Temperature", DAT_T_STK.Text, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE

        Do_One_Line("  Flow Rate", DAT_Q_STK.Text, PAGE_NO, 0)
        Do_One_Line("  Maximum Velocity", DAT_VEL_STK.Text, PAGE_NO, 0)

        Do_Print_Section_Title("Outlet Piping Data/Results...", PAGE_NO, 1)

        PRINT_Y += PRINT_LSPACE

        Do_Print_Comp_List(COMP_OUT, "Components...", "No Components Are Defined For The Outlet Piping.", 0, "", 1, PAGE_NO)

        PRINT_Y += PRINT_LSPACE

        Do_Print_Notes("Downstream Flow Rates...", 0, PAGE_NO, 0)

        Do_One_Line("  Minimum Flow Rate", DAT_QMIN_OUT.Text & " " & UNIT_LST_QUS.Text, PAGE_NO, 0)
        Do_One_Line("  Maximum Flow Rate", DAT_QMAX_OUT.Text & " " & UNITS_Q_OUT.Text, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE

        Do_Print_Notes("Calculated Values...", 0, PAGE_NO, 0)

        Do_One_Line("  Inlet Pressure", DAT_PIN_OUT.Text, PAGE_NO, 0)
        Do_One_Line("  Outlet Pressure", DAT_POUT_OUT.Text, PAGE_NO, 0)
        Do_One_Line("  Average Flowing Temperature", DAT_T_OUT.Text, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE

        Do_One_Line("  Flow Rate", DAT_Q_OUT.Text, PAGE_NO, 0)
        Do_One_Line("  Maximum Velocity", DAT_VEL_OUT.Text, PAGE_NO, 0)

        Do_Print_Section_Title("Compliance Data/Results...", PAGE_NO, 1)

        PRINT_Y += PRINT_LSPACE

        Do_Print_Notes("Regulatory Code: " & LST_CODE.Text, 0, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE

        Do_Print_Notes("Capacity Comparison...", 0, PAGE_NO, 0)

        ' MSG and STR are reused here as the two capacity captions, taken from the form labels so
        ' they match the screen.
        MSG = Get_Print_Lbl(LBL_REGCAP.Text)
        STR = Get_Print_Lbl(LBL_RLFCAP.Text)

        Do_One_Line("  " & MSG, DAT_REGCAP.Text, PAGE_NO, 0)
        Do_One_Line("  " & STR, DAT_RLFCAP.Text, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE

        Do_Print_Notes("Pressure Comparison...", 0, PAGE_NO, 0)

        Do_One_Line("  Upstream (Supply) Piping:", "", PAGE_NO, 0)
        ' T_TEXT holds the MAOP unit with a leading space and is reset for each piping section
        ' before its MAOP line.
        T_TEXT = " " & UNITS_MAOPUP.Text

        Do_One_Line("    MAOP", DAT_MAOPUP.Text & T_TEXT, PAGE_NO, 0)
        Do_One_Line("    Maximum Allowable Value", DAT_ALLOWUP.Text, PAGE_NO, 0)
        Do_One_Line("    Maximum Calculated Value", DAT_CALCUP.Text, PAGE_NO, 0)
        Do_One_Line("    Percent (%) Of MAOP", DAT_PMAOPUP.Text, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE

        Do_One_Line("  Intermediate Piping:", "", PAGE_NO, 0)
        T_TEXT = " " & UNITS_MAOPINT.Text

        Do_One_Line("    MAOP", DAT_MAOPINT.Text & T_TEXT, PAGE_NO, 0)
        Do_One_Line("    Maximum Allowable Value", DAT_ALLOWINT.Text, PAGE_NO, 0)
        Do_One_Line("    Maximum Calculated Value", DAT_CALCINT.Text, PAGE_NO, 0)
        Do_One_Line("    Percent (%) Of MAOP", DAT_PMAOPINT.Text, PAGE_NO, 0)

        PRINT_Y += PRINT_LSPACE

        Do_One_Line("  Outlet Piping:", "", PAGE_NO, 0)
        T_TEXT = " " & UNITS_MAOPOUT.Text

        Do_One_Line("    MAOP", DAT_MAOPOUT.Text & T_TEXT, PAGE_NO, 0)
        Do_One_Line("    Maximum Allowable Value", DAT_ALLOWOUT.Text, PAGE_NO, 0)
        Do_One_Line("    Maximum Calculated Value", DAT_CALCOUT.Text, PAGE_NO, 0)
        Do_One_Line("    Percent (%) Of MAOP", DAT_PMAOPOUT.Text, PAGE_NO, 0)

        Do_Print_Section_Title("Design Data...", PAGE_NO, 1)

        Print_Design_Data(PAGE_NO)

        ' Each field is set to 1 or 0 before the call to Print_Base_Props; here HV, ZF and
        ' Z_METHOD are the fields given 0, and the rest are given 1.
        With PROP

            .PB = 1
            .TB = 1
            .V = 1
            .SG = 1
            .CPCV = 1
            .HV = 0
            .PRP = 1
            .PATM = 1
            .PATM_METHOD = 1
            .ZF = 0
            .Z_METHOD = 0
        End With

        ' Base gas properties follow the design data, then the notes heading is printed before
        ' comments and references.
        Print_Base_Props(GP, PROP, PATM, ZF, PAGE_NO, 1)
        Do_Print_Notes_Title(PAGE_NO)

        ' The comments describe how the calculation was run, so they appear only once CALC_DONE is
        ' nonzero.
        If CALC_DONE Then

            PRINT_Y += PRINT_LSPACE

            Do_Print_Notes("Comments:", 0, PAGE_NO, 0)

            Do_Print_Notes("The Supply Elevation is used to calculate results for all pipe sections and devices.", 0.1, PAGE_NO, 0)

            Do_Print_Notes("The Intermediate Pipe Flow Equation is used to calculate results for the Intermediate and Downstream pipe section.", 0.1, PAGE_NO, 0)

            Do_Print_Notes("The Relief Valve Set Pressure is assumed to be sensed at the Relief Valve inlet.", 0.1, PAGE_NO, 0)

            ' POS from the operating mode selects the sentence: 1 names the minimum downstream
            ' flow rate, any other value names the maximum.
            If POS = 1 Then
                MSG = "The Minimum Downstream Flow Rate was used in the calculations."
            Else
                MSG = "The Maximum Downstream Flow Rate was used in the calculations."
            End If

            Do_Print_Notes(MSG, 0.1, PAGE_NO, 0)

            Do_Print_Notes("The Downstream Flow Rate is applied at the downstream end of the Outlet piping.", 0.1, PAGE_NO, 0)

        End If

        PRINT_Y += PRINT_LSPACE

        Do_Print_Notes("References:", 0, PAGE_NO, 0)

        Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, PAGE_NO, 0)

        ' EQ_REF is reused for each pipe section; the item data of that section's equation list is
        ' turned into reference text by Get_Pipe_Eq_Ref.
        EQ_REF = Get_List_Itemdata(DAT_LST_EQ_SUP)
        Do_Print_Notes("Supply Pipe Flow Equation - " & Get_Pipe_Eq_Ref(EQ_REF), 0.1, PAGE_NO, 0)

        EQ_REF = Get_List_Itemdata(DAT_LST_EQ_INT)
        Do_Print_Notes("Intermediate & Outlet Pipe Flow Equation - " & Get_Pipe_Eq_Ref(EQ_REF), 0.1, PAGE_NO, 0)

        EQ_REF = Get_List_Itemdata(DAT_LST_EQ_STK)
        Do_Print_Notes("Stack Pipe Flow Equation - " & Get_Pipe_Eq_Ref(EQ_REF), 0.1, PAGE_NO, 0)

        REG_REF = Get_List_Itemdata(DAT_LST_REG)

        ' The regulator's flow equation reference is chosen by operating mode: POS 1 uses the EQ_F
        ' entry of the selected regulator, POS 0, 2 and 3 use EQ_C.
        Select Case POS
            Case 0
                MSG = Get_Reg_Eq_Ref(REG(REG_REF).EQ_C)
            Case 1
                MSG = Get_Reg_Eq_Ref(REG(REG_REF).EQ_F)
            Case Else
                MSG = Get_Reg_Eq_Ref(REG(REG_REF).EQ_C)
        End Select

        Do_Print_Notes("Regulator Flow - " & MSG, 0.1, PAGE_NO, 0)

        RLF_REF = Get_List_Itemdata(DAT_LST_RLF)
        Do_Print_Notes("Relief Valve Flow - " & Get_Rlf_Eq_Ref(RLF_REF), 0.1, PAGE_NO, 0)

        ' The regulator data reference is printed only when the selected item data is nonzero and
        ' its REF text is not empty.
        If REG_REF Then

            MSG = MakeStr(REG(REG_REF).REF)

            If MSG <> "" Then Do_Print_Notes("Regulator Data - " & MSG, 0.1, PAGE_NO, 0)

        End If

        ' Same rule for the relief valve: a nonzero selection and a non-empty REF text are both
        ' needed for the line to print.
        If RLF_REF Then

            MSG = MakeStr(RLF(RLF_REF).REF)

            If MSG <> "" Then Do_Print_Notes("Relief Valve Data - " & MSG, 0.1, PAGE_NO, 0)

        End If

        PRINT_Y += PRINT_LSPACE

        Do_Print_Notes("Calculation Notes:", 0, PAGE_NO, 0)

        ' Descriptions follow the same nonzero-selection and non-empty-text rules as the
        ' references above; only the regulator description is preceded by a blank line.
        If REG_REF Then

            MSG = MakeStr(REG(REG_REF).DESC)

            If MSG <> "" Then
                PRINT_Y += PRINT_LSPACE
                Do_Print_Notes("Regulator Description - " & MSG, 0.1, PAGE_NO, 0)
            End If

        End If

        If RLF_REF Then

            MSG = MakeStr(RLF(RLF_REF).DESC)

            If MSG <> "" Then Do_Print_Notes("Relief Valve Description - " & MSG, 0.1, PAGE_NO, 0)

        End If

        ' The project's own notes always close the notes section, whether or not a calculation has
        ' been done.
        Do_Print_Notes(LOCAL_NOTES, 0.1, PAGE_NO, 0)

        ' Program footer, passed the negated PAGE_NO.
        Do_Print_Prgm(-PAGE_NO)

        ' Lets pending window messages run so a cancel request can set APP_CANCEL before it is
        ' tested.
        Application.DoEvents()

        ' APP_CANCEL holds a VB Boolean, so True compares as -1; a cancel here still finishes the
        ' page and only changes the result code.
        If APP_CANCEL = True Then
            PRINT_MSG = -2
        End If

PRINT_EXIT:

        ' Set False on every exit path, so no further PrintPage event is raised and the report is
        ' always a single page event.
        PRINT_EVENT.HasMorePages = False

        ' SetPrint is closed whether printing finished, was cancelled, or failed and was
        ' abandoned.
        SetPrint.Close()

        ' The error trap is turned off so a failure during cleanup cannot jump back to PRINT_ERROR
        ' and loop.
        On Error GoTo 0

        ' The wait state is cleared before the result message is shown.
        Call Set_App_Wait(0)

        Do_Print_Msg(PRINT_MSG)

        Exit Sub

PRINT_ERROR:

        ' Cancel records the user's choice, sets result code -3 and leaves through the normal
        ' cleanup; Retry falls through to the Resume below.
        If MsgBox("Print Error - Check Printer and Connections & Try Again.",
            MsgBoxStyle.Exclamation + MsgBoxStyle.RetryCancel, "LantaNia Error...") = MsgBoxResult.Cancel Then

            APP_CANCEL = True
            PRINT_MSG = -3
            Resume PRINT_EXIT

        End If

        ' Resume reruns the statement that raised the error, so the user is asked again for as
        ' long as it keeps failing and Retry is chosen.
        Resume

    End Sub

#End Region

End Class
