Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class CalcPipePurge
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Loads a saved calculation into the controls by reading values in a fixed order. Every Input
	''' must match the file layout exactly, so adding or moving a field here shifts every read after
	''' it. With On Error Resume Next in force, a failed read does not stop the load: the control
	''' keeps its old value and reading continues. VERNO picks how the flow equation is stored:
	''' nonzero means a number, zero means a string that Map_PipeEq_Str turns into a number.
	''' </summary>
	Public Sub Get_GC50(ByRef DATAFILE As String, ByRef VERNO As Short)
		
		Dim m_datafile As Short
		Dim m_line As String
		Dim tmp_str As String
		Dim Dummy As Single
		
		Dim start_p_comp As Short
		Dim start_user As Short
        Dim end_user As Short
        Dim vers_str As String
		
		Dim i As Short
		Dim pipe_eq As Short

        m_line = ""
        tmp_str = ""
        vers_str = ""

        On Error Resume Next


        CALC_OK = 0

        m_datafile = FreeFile()
        FileOpen(m_datafile, DATAFILE, OpenMode.Input)

        'Load Version Number
        Input(m_datafile, m_line)
        ' The version entry is read with Input, then LineInput discards whatever remains on that
        ' line so the header counts start on a fresh line.
        m_line = LineInput(m_datafile)

        Input(m_datafile, start_p_comp)
        Input(m_datafile, start_user)

        ' Skips start_user+1 entries. For example, start_user = 2 reads and discards three values.
        For i = 0 To start_user
            Input(m_datafile, tmp_str)
        Next i

        ' Skips start_p_comp-99 entries. For example, 102 skips three, and any count below 100
        ' skips none.
        For i = 100 To start_p_comp
            Input(m_datafile, tmp_str)
        Next i

        ' Thirteen numeric inputs follow in a fixed order. Each is shown with up to ten decimals
        ' and no trailing zeros, so 2.5 displays as "2.5".
        Input(m_datafile, Dummy)
        DAT_NUM.Text = Format(Dummy, "0.##########")

        Input(m_datafile, Dummy)
        DAT_Z.Text = Format(Dummy, "0.##########")

        Input(m_datafile, Dummy)
        DAT_T.Text = Format(Dummy, "0.##########")

        Input(m_datafile, Dummy)
        DAT_POUT.Text = Format(Dummy, "0.##########")

        Input(m_datafile, Dummy)
        DAT_PSUP.Text = Format(Dummy, "0.##########")

        Input(m_datafile, Dummy)
        DAT_VEL.Text = Format(Dummy, "0.##########")

        Input(m_datafile, Dummy)
        DAT_EPIPE.Text = Format(Dummy, "0.##########")

        Input(m_datafile, Dummy)
        DAT_VOLEX.Text = Format(Dummy, "0.##########")

        Input(m_datafile, Dummy)
        DAT_TIME.Text = Format(Dummy, "0.##########")

        Input(m_datafile, Dummy)
        DAT_VSF.Text = Format(Dummy, "0.##########")

        Input(m_datafile, Dummy)
        DAT_DEFF.Text = Format(Dummy, "0.##########")

        Input(m_datafile, Dummy)
        DAT_SLUG.Text = Format(Dummy, "0.##########")

        Input(m_datafile, Dummy)
        DAT_EVENT.Text = Format(Dummy, "0.##########")

        ' The first unit string belongs to UNIT_LST_ZUS. It is held in vers_str until after
        ' Set_Patm, because Set_Patm rebuilds that list and would overwrite any choice made now.
        Input(m_datafile, m_line)
        vers_str = Convert_Legacy_Units(m_line)

        Input(m_datafile, m_line)
        m_line = Convert_Legacy_Units(m_line)
        Set_List(UNIT_LST_TUS, m_line)

        Input(m_datafile, m_line)
        m_line = Convert_Legacy_Units(m_line)
        Set_List(UNIT_LST_PUS, m_line)

        Input(m_datafile, m_line)
        m_line = Convert_Legacy_Units(m_line)
        Set_List(UNIT_LST_EUS, m_line)

        Input(m_datafile, m_line)
        m_line = Convert_Legacy_Units(m_line)
        Set_List(UNIT_LST_LUS, m_line)

        Input(m_datafile, m_line)
        m_line = Convert_Legacy_Units(m_line)
        Set_List(UNIT_LST_VOLUS, m_line)

        Input(m_datafile, m_line)
        m_line = Convert_Legacy_Units(m_line)
        Set_List(UNIT_LST_QUS, m_line)

        Input(m_datafile, m_line)
        m_line = Convert_Legacy_Units(m_line)
        Set_List(UNIT_LST_VELUS, m_line)

        Input(m_datafile, m_line)
        m_line = Convert_Legacy_Units(m_line)
        Set_List(UNIT_LST_TIMEUS, m_line)

        ' Both branches end with a numeric code that selects the LST_EQ entry by its item data.
        If VERNO <> 0 Then
            Input(m_datafile, pipe_eq)
        Else
            Input(m_datafile, m_line)
            pipe_eq = Map_PipeEq_Str(m_line)
        End If
        Set_List_Itemdata(LST_EQ, pipe_eq)

        Input(m_datafile, m_line)
        Set_List(LST_METHOD, m_line)

        ' The stored number becomes the CheckState directly: 0 unchecked, 1 checked.
        Input(m_datafile, i)
        CK_ATMOP.CheckState = i


        ' Initial contents use codes 0 to 2, purge medium 3 to 5, and the margin choice 7 or 8. A
        ' code outside its range leaves the current radio button untouched.
        Input(m_datafile, i)
        Select Case i
            Case 0
                OPT_AIRI.Checked = True
            Case 1
                OPT_GASI.Checked = True
            Case 2
                OPT_NI.Checked = True
        End Select

        Input(m_datafile, i)
        Select Case i
            Case 3
                OPT_AIRP.Checked = True
            Case 4
                OPT_GASP.Checked = True
            Case 5
                OPT_NP.Checked = True
        End Select

        '7 & 8 are reversed in GC45 relative to GC40 for legacy support
        Input(m_datafile, i)
        Select Case i
            Case 7
                OPT_VOLEX.Checked = True
            Case 8
                OPT_TIME.Checked = True
        End Select


        COMP_SEG.Items.Clear()

        ' end_user is the last index, so the loop reads end_user+1 lines. A value of -1 gives an
        ' empty list, and blank lines are read but not added.
        Input(m_datafile, end_user)

        If end_user >= 0 Then
            For i = 0 To end_user
                m_line = LineInput(m_datafile)
                If m_line <> "" Then
                    m_line = Get_Comp_Str_GC5(m_line)
                    COMP_SEG.Items.Add(m_line)
                End If
            Next i
        End If

        COMP_VENT.Items.Clear()

        ' The vent list uses the same count-then-lines layout as the segment list above.
        Input(m_datafile, end_user)

        If end_user >= 0 Then
            For i = 0 To end_user
                m_line = LineInput(m_datafile)
                If m_line <> "" Then
                    m_line = Get_Comp_Str_GC5(m_line)
                    COMP_VENT.Items.Add(m_line)
                End If
            Next i
        End If

        ' GP must be filled before Set_Patm, which reads GP.PATM_METHOD to set up the elevation or
        ' pressure input.
        Call Read_GP_GC60(m_datafile, GP, 0)

        Call Set_Patm(GP.PATM_METHOD)


        LOCAL_TITLE = LineInput(m_datafile)
        LOCAL_PROJECT = LineInput(m_datafile)
        LOCAL_PREPARED = LineInput(m_datafile)
        LOCAL_REVIEWED = LineInput(m_datafile)
        LOCAL_NOTES = CalcNotes.Notes_IO(m_datafile)


        FileClose(m_datafile)

        ' Error trapping stops here, so the steps after the file is closed no longer run under
        ' Resume Next.
        On Error GoTo 0

        ' Runs after Set_Patm has rebuilt the unit list, so the unit stored in the file takes
        ' effect.
        Set_List(UNIT_LST_ZUS, vers_str)


        ' Called after every field is set, the same call the selection handlers make after a
        ' change.
        Clear_Form()

		
	End Sub
	
	Private Sub LST_EQ_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_EQ.SelectedIndexChanged
		Clear_Form()
	End Sub
	
	''' <summary>
	''' Form_Key_Press_Clear returns the key code; 13 (Enter) runs CK_Calc. The same pattern is used
	''' for LST_METHOD.
	''' </summary>
	Private Sub LST_EQ_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_EQ.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If KeyAscii = 13 Then
			CK_Calc()
		End If
	End Sub
	
	''' <summary>
	''' Disables the method-specific inputs, enables the velocity safety factor, then enables only
	''' what the selected method uses: method 3 enables supply pressure and disables the safety
	''' factor, and method 4 enables minimum velocity. Print_Handler relies on LBL_SUPP and LBL_VEL
	''' being enabled to decide which of these inputs to print.
	''' </summary>
	Private Sub LST_METHOD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_METHOD.SelectedIndexChanged
		
		'First clear evertyhing that is enabled only for one
		'method and enable only those that are needed
		LBL_SUPP.Enabled = False
		DAT_PSUP.Enabled = False
		UNITS_SUPP.Enabled = False
		
		LBL_VEL.Enabled = False
		DAT_VEL.Enabled = False
		UNITS_VEL.Enabled = False

        LBL_VSF.Enabled = True
        DAT_VSF.Enabled = True

        Select Case Get_List_Itemdata(LST_METHOD)
            Case 3
                LBL_SUPP.Enabled = True
                DAT_PSUP.Enabled = True
                UNITS_SUPP.Enabled = True
                LBL_VSF.Enabled = False
                DAT_VSF.Enabled = False
            Case 4
                LBL_VEL.Enabled = True
                DAT_VEL.Enabled = True
                UNITS_VEL.Enabled = True
        End Select


        Clear_Form()
	End Sub
	
	Private Sub LST_METHOD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_METHOD.KeyPress
		Dim KeyAscii As Short = Form_Key_Press_Clear(Me, eventArgs, True)
		If KeyAscii = 13 Then
			CK_Calc()
		End If
	End Sub
	
	''' <summary>
	''' Prints the whole report in one page event. Each section moves the shared PRINT_Y cursor down
	''' by PRINT_LSPACE before it writes. On an error, Retry re-runs the failing statement through
	''' Resume; Cancel sets APP_CANCEL and LOCAL_MSG to -3, then jumps to the shared cleanup.
	''' </summary>
	Public Sub Print_Handler(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		
		Dim LOCAL_MSG As Short
        Dim TMP_STR_L As String = ""
        Dim Set_List_End As Short
		
		APP_CANCEL = 0
		
		LOCAL_MSG = 0
		' Passed to every print helper as the same flag, and negated only for the final
		' Do_Print_Prgm call.
		Set_List_End = 1
		SKIP_DATE = 0
		
		
		' Stored in the shared PRINT_EVENT so the helpers can draw on this page and set
		' HasMorePages.
		PRINT_EVENT = e
		
		
		On Error GoTo Print_Error_Handler
		
		
		Call Calc_Line_Height(PRINT_EVENT)
		
        Dim PP As BASE_PROP_OK

		
		Call Do_Print_Title("Pipe Purging & Clearing Calculation", LOCAL_TITLE, Set_List_End)
        Call Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, Set_List_End)
        Call Do_Print_Filename(FILENAME, Set_List_End)
		
		Call Do_Print_Calc_Title(0, Set_List_End, "")
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Call Do_One_Line("Calculation Method", LST_METHOD.Text, Set_List_End, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Call Do_Print_Comp_List(COMP_SEG, "Segments To Be Purged Or Cleared...", "No Components Defined For The Pipe Segments To Be Filled Or Cleared.", 0, "", 1, Set_List_End)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Call Do_Print_Comp_List(COMP_VENT, "Vent Connections...", "No Components Defined For The Vent Connections.", 0, "", 1, Set_List_End)
		
		
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Call Do_One_Line("  Outlet Pressure", DAT_POUT.Text & " " & UNIT_LST_PUS.Text, Set_List_End, 0)
		Call Do_One_Line("  Pipe Flow Efficiency", DAT_EPIPE.Text & " " & UNIT_LST_EUS.Text, Set_List_End, 0)
        Call Do_One_Line("  Vent Flow Efficiency", DAT_EVENT.Text & " " & UNITS_VEFF.Text, Set_List_End, 0)
        Call Do_One_Line("  Pipe & Vent Flow Equation", LST_EQ.Text, Set_List_End, 0)

		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Call Do_Print_Notes("Conditions...", 0, Set_List_End, 0)
		
		
		' The atmospheric pressure line uses the label's current text, so it prints as Elevation
		' or Atm Pressure depending on Set_Patm.
		Call Do_Print_Patm(GP.PATM_METHOD, "  " & LBL_Z.Text, DAT_Z.Text, UNIT_LST_ZUS.Text, Set_List_End)
		
		Call Do_One_Line("  Average Flowing Temperature", DAT_T.Text & " " & UNIT_LST_TUS.Text, Set_List_End, 0)

        Call Do_One_Line("  Inert Slug Length", DAT_SLUG.Text & " " & UNIT_LST_LUS.Text, Set_List_End, 0)

        If LBL_SUPP.Enabled = True Then
            Call Do_One_Line("  Supply Pressure", DAT_PSUP.Text & " " & UNITS_SUPP.Text, Set_List_End, 0)
        End If

        If LBL_VEL.Enabled = True Then
            Call Do_One_Line("  Allowable Minimum Velocity", DAT_VEL.Text & " " & UNITS_VEL.Text, Set_List_End, 0)
        End If


        PRINT_Y = PRINT_Y + PRINT_LSPACE
        TMP_STR_L = "  Volume Exchange Margin - "
		' The wording on this line follows OPT_VOLEX.
		If (OPT_VOLEX.Checked = True) Then
            Call Do_One_Line(TMP_STR_L & "Number Of Volume Exchanges", DAT_VOLEX.Text, Set_List_End, 0)
        Else
            Call Do_One_Line(TMP_STR_L & "Extended Time Duration", DAT_TIME.Text & " %", Set_List_End, 0)
        End If

        Call Do_One_Line("  Velocity Safety Factor", DAT_VSF.Text, Set_List_End, 0)
        Call Do_One_Line("  Displacement Efficiency", DAT_DEFF.Text & " %", Set_List_End, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        If OPT_AIRI.Checked Then TMP_STR_L = "Air"
        If OPT_GASI.Checked Then TMP_STR_L = "Gas"
        If OPT_NI.Checked Then TMP_STR_L = "Nitrogen"
        Call Do_One_Line("  Initial Contents", TMP_STR_L, Set_List_End, 0)

        If OPT_AIRP.Checked Then TMP_STR_L = "Air"
        If OPT_GASP.Checked Then TMP_STR_L = "Gas"
        If OPT_NP.Checked Then TMP_STR_L = "Nitrogen"
        Call Do_One_Line("  Purge Medium", TMP_STR_L, Set_List_End, 0)

        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("Calculated Values...", 0, Set_List_End, 0)
        Call Print_Data_List(FNCT_APP.MakeStr(DAT_CALC.Text), Set_List_End)


        ' PP carries one flag per base property: all are 1 except HV, ZF and Z_METHOD, which are
        ' 0. It goes with GP to Print_Base_Props.
        PP.PB = 1
        PP.TB = 1
        PP.V = 1
        PP.SG = 1
        PP.CPCV = 1
        PP.HV = 0
        PP.PRP = 1
        PP.PATM = 1
        PP.PATM_METHOD = 1
        PP.ZF = 0
        PP.Z_METHOD = 0

        Call Print_Base_Props(GP, PP, PATM, ZF, Set_List_End, 1)


        Call Do_Print_Notes_Title(Set_List_End)

        If CALC_DONE = 0 Then
            PRINT_Y = PRINT_Y + PRINT_LSPACE
            Call Do_Print_Notes("*** Calculation Not Completed ***", 0, Set_List_End, 0)
        Else
            If IGNORED <> 0 Then
                PRINT_Y = PRINT_Y + PRINT_LSPACE
                Call Do_Print_Notes("*** At Least One Calculation Violation Was Ignored ***", 0, Set_List_End, 0)
            End If
        End If


        PRINT_Y = PRINT_Y + PRINT_LSPACE
        Call Do_Print_Notes("References:", 0, Set_List_End, 0)

        ' The reference line is picked by the item data of the selected method, not by its
        ' position in the list.
        Select Case Get_List_Itemdata(LST_METHOD)
            Case 0
                TMP_STR_L = "Gas Research Institute, Pipeline Purging Principles and Practices Research, GRI-91/0104, 1997."
            Case 2
                TMP_STR_L = "American Gas Association, Purging Principles And Practice, Third Ed, 2001."
            Case 3
                TMP_STR_L = "Derived. No Reference Available."
            Case 4
                TMP_STR_L = "Derived. No Reference Available."
            Case 5
                TMP_STR_L = "Industrial Press, Gas Engineers Handbook, 1965."
        End Select

        Call Do_Print_Notes("Calculation Method - " & TMP_STR_L, 0.1, Set_List_End, 0)
        Call Do_Print_Notes("Atmospheric Pressure Method - " & Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, Set_List_End, 0)


        Call Do_Print_Notes("Flame Speed - Derived from Crowell, Harper & Row, Internal Combustion Engines & Air Pollution, Edward F Orbert, 1973.", 0.1, Set_List_End, 0)

        Call Do_Print_Notes("Stratification Velocity - Gas Research Institute, Pipeline Purging Principles and Practices Research, GRI-91/0104, 1997.", 0.1, Set_List_End, 0)
        ' The pipe equation reference is looked up from LST_EQ's item data, converted to Short.
        Call Do_Print_Notes("Pipe & Vent Flow Equation - " & Get_Pipe_Eq_Ref(CShort(Get_List_Itemdata(LST_EQ))), 0.1, Set_List_End, 0)


        PRINT_Y = PRINT_Y + PRINT_LSPACE
		Call Do_Print_Notes("Calculation Notes:", 0, Set_List_End, 0)
		Call Do_Print_Notes(LOCAL_NOTES, 0.1, Set_List_End, 0)
		

        Call Do_Print_Prgm(-Set_List_End)

        ' Lets pending events run, so a cancel made during printing sets APP_CANCEL before it is
        ' checked.
        System.Windows.Forms.Application.DoEvents()

        If APP_CANCEL = -1 Then
            LOCAL_MSG = -2 'DO Program End Msg When Wrapper Calls THIS Function
        End If


Print_Complete:
		
		' The report always ends on this page.
		PRINT_EVENT.HasMorePages = False
		
		SetPrint.Close()
		
		On Error GoTo 0
		
		'Check For Error During Printing, If Cancelled At System Print Dialog Then Just Quit
		Call Set_App_Wait(0)
		
		Call Do_Print_Msg(LOCAL_MSG)
		
		Exit Sub

Print_Error_Handler: 
		
		' Cancel ends printing with LOCAL_MSG -3. Any other answer resumes at the statement that
		' failed.
		If MsgBox("Unknown Print Error.", MsgBoxStyle.RetryCancel + MsgBoxStyle.Exclamation, "LantaNia Error...") = MsgBoxResult.Cancel Then
			APP_CANCEL = -1
			LOCAL_MSG = -3 'Unknown Error During Print, Dont Do Program End Msgs
			Resume Print_Complete
		End If
        Resume
	End Sub
	
	''' <summary>
	''' Returns the form to a new, unsaved calculation. Every input and header string is blanked,
	''' then defaults are set: 1 for the count and volume exchanges, 100 for time, 1 for the safety
	''' factor, 100 percent displacement efficiency, and atmospheric pressure unchecked.
	''' </summary>
	Public Sub Clear_All()
		
		CALC_OK = 0
		
		COMP_SEG.Items.Clear()
		COMP_VENT.Items.Clear()
		
        DAT_NUM.Text = ""
		DAT_Z.Text = ""
		DAT_T.Text = ""
		DAT_POUT.Text = ""
		DAT_PSUP.Text = ""
		DAT_VEL.Text = ""
		DAT_EPIPE.Text = ""
		DAT_VOLEX.Text = ""
		DAT_TIME.Text = ""
		DAT_VSF.Text = ""
		DAT_DEFF.Text = ""
		DAT_SLUG.Text = ""
		DAT_EVENT.Text = ""
		
		
		LOCAL_TITLE = ""
		LOCAL_PROJECT = ""
		LOCAL_PREPARED = ""
		LOCAL_REVIEWED = ""
		
		LOCAL_NOTES = ""
		
		
		DAT_NUM.Text = "1"
		DAT_VOLEX.Text = "1"
		DAT_TIME.Text = "100"
		DAT_VSF.Text = "1"
		DAT_DEFF.Text = "100"
		CK_ATMOP.CheckState = System.Windows.Forms.CheckState.Unchecked
		
		Call Clear_Form()
		
		FILENAME = ""
		
		Me.Text = "Pipe Purging & Clearing..."
		
	End Sub
	
	''' <summary>
	''' Sets up the elevation or pressure input from the atmospheric pressure method: 0 disables it,
	''' 11 asks for an absolute atmospheric pressure, and any other value asks for an elevation. The
	''' unit text is saved first because Make_List_Units rebuilds the list.
	''' </summary>
	Public Sub Set_Patm(ByRef PA_METHOD As Short)
		
		Dim SAVE_STR As String
        Dim ALTERNATIVE As Short
		
		SAVE_STR = UNIT_LST_ZUS.Text
		
		'***** changed 10/08*****
		ALTERNATIVE = 0
        ' A label starting with "A" means the input already shows Atm Pressure, so the user's
        ' pressure unit is kept. Otherwise the unit is derived from the outlet pressure unit. For
        ' example, switching from Elevation to method 11 makes Set_Pus_Abs pick the matching
        ' absolute unit for UNIT_LST_PUS.
        If VB.Left(LBL_Z.Text, 1) = "A" Then
            ALTERNATIVE = 1
        End If
        ' ****************************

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
                If ALTERNATIVE Then
                    Set_List(UNIT_LST_ZUS, SAVE_STR)
                Else
                    Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If
            Case Else
                LBL_Z.Text = "Elevation:"
                LBL_Z.Enabled = True
                DAT_Z.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                Call Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                Set_List(UNIT_LST_ZUS, SAVE_STR)
        End Select
	End Sub
	
    ''' <summary>
    ''' Returns the largest table value among the components present in the mixture described by
    ''' PRP. If none of the present components has a nonzero table entry, it falls back to entry 0.
    ''' </summary>
    Function Calc_Flame_Speed(ByRef PRP As String) As Single
        Dim gasflame(23) As Single
        Dim gas(23) As Single
        Dim Dummy As Single
        Dim Dum_Str As String = ""
        Dim Dum_Sng As Single
        Dim Dum_Str2 As String = ""
        Dim Dum_Sng2 As Single
        Dim Dum_Int As Short
        Dim Dum_Sng3 As Single


        Dim i As Short

        ' Entries not assigned below stay 0, so components without a value never win the
        ' comparison.
        For i = 0 To 23
            gasflame(i) = 0
        Next i

        gasflame(0) = 1.108978 'methane
        gasflame(3) = 1.27959  'ethane
        gasflame(4) = 1.243499 'propane
        gasflame(5) = 1.243499 'butane
        gasflame(6) = 1.263185
        gasflame(7) = 1.263185
        gasflame(9) = 1.266466
        gasflame(8) = 1.269747 'pentane - isopentane
        gasflame(20) = 6.39795 'heptane

        ' Only the gas array is used afterwards. Its nonzero entries mark the components present,
        ' indexed the same as gasflame.
        Call Get_GP(0, PRP, gas, Dummy, Dum_Str, Dum_Sng, Dum_Str2, Dum_Sng2, Dum_Int, Dum_Sng3, _
        0)

        Calc_Flame_Speed = 0

        ' Takes the largest value. For example, with nonzero gas(0) and gas(3), it compares
        ' 1.108978 with 1.27959 and returns 1.27959.
        For i = 0 To 23
            If (gas(i) <> 0) Then
                If (gasflame(i) > Calc_Flame_Speed) Then
                    Calc_Flame_Speed = gasflame(i)
                End If
            End If
        Next i

        ' Also covers a mixture whose only components have no table entry. The result is then
        ' entry 0, 1.108978.
        If (Calc_Flame_Speed = 0) Then
            Calc_Flame_Speed = gasflame(0)
        End If

    End Function

End Class
