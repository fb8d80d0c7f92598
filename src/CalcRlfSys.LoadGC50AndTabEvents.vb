Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class CalcRlfSys
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Reads a sequential file field by field, so every Input consumes the next field in a fixed
	''' order; moving, adding or dropping one read shifts every value after it into the wrong
	''' control.
	''' </summary>
	Public Sub Get_GC50(ByRef DATAFILE As String)

		Dim BASE_IDX As Short
		Dim TEMP_SNG As Single
		Dim I As Short
        Dim J As Short
        Dim K As Short
        Dim ID As Short
        Dim TEMP_STR As String = ""
        Dim STR_IN As String = ""
		Dim CK_SET_AP As Short
		
		' Until the file is closed, a failing statement is skipped and loading goes on, so a short
		' file fills only the fields it reaches.
		On Error Resume Next
		
		CALC_OK = False
		I = FreeFile
		
		FileOpen(I, DATAFILE, OpenMode.Input)
        Input(I, TEMP_STR)

        ' The header tag sets BASE_IDX to 0 through 3, and later reads branch on it; a tag that
        ' matches none leaves BASE_IDX at 0, so the file is read with the oldest layout.
        If TEMP_STR = "GC50_RSS" Then
            BASE_IDX = 0
        ElseIf TEMP_STR = "GC51_RSS" Then
            BASE_IDX = 1
        ElseIf TEMP_STR = "GC52_RSS" Then
            BASE_IDX = 2
        ElseIf TEMP_STR = "GC53_RSS" Then
            BASE_IDX = 3
        End If

        ' The rest of the header line is dropped, then J and K give how many leading fields to
        ' skip.
        TEMP_STR = LineInput(I)
        Input(I, J)
        Input(I, K)

        ' Skips K+1 fields, then one field for each index from 100 to J except 106, which has no
        ' field; with J = 108 that is eight more fields. None of these values are kept.
        For ID = 0 To K
            Input(I, STR_IN)
        Next ID
        For ID = 100 To J
            If ID = 106 Then
                'GOT RID OF FUEL SG
            Else
                Input(I, STR_IN)
            End If
        Next ID

        ' The format shows up to ten decimals with no trailing zeros, so 2.50 appears as "2.5".
        Input(I, TEMP_SNG) : DAT_EFF_UP.Text = Format(TEMP_SNG, "0.##########")
        Input(I, TEMP_SNG) : DAT_EFF_STK.Text = Format(TEMP_SNG, "0.##########")
        Input(I, TEMP_SNG) : DAT_PIN_UP.Text = Format(TEMP_SNG, "0.##########")
        Input(I, TEMP_SNG) : DAT_Z.Text = Format(TEMP_SNG, "0.##########")
        Input(I, TEMP_SNG) : DAT_TEMP_UP.Text = Format(TEMP_SNG, "0.##########")
        Input(I, TEMP_SNG) : DAT_Q_UP.Text = Format(TEMP_SNG, "0.##########")

        ' Only GC52 and GC53 files store the previous calculation number at this point.
        If BASE_IDX > 1 Then
            Input(I, STR_IN) : DAT_PREV.Text = STR_IN 'PREV CALC NUM
        End If

        Input(I, TEMP_SNG) : DAT_SETP.Text = Format(TEMP_SNG, "0.##########")
        Input(I, TEMP_SNG) : DAT_MIN_BUILD.Text = Format(TEMP_SNG, "0.##########")
        ' Before GC53 the sign of this value carries the atmospheric-pressure checkbox: -14.7 sets
        ' CK_SET_AP to 1 and shows 14.7, while a positive value gives 0. A GC53 file stores the
        ' flag itself, read further down.
        Input(I, TEMP_SNG)
        If BASE_IDX < 3 Then
            If TEMP_SNG <= 0 Then
                CK_SET_AP = 1
            Else
                CK_SET_AP = 0
            End If
        End If

        DAT_OUTP_STK.Text = Format(Math.Abs(TEMP_SNG), "0.##########")

        Input(I, TEMP_SNG) : DAT_Q_DN.Text = Format(TEMP_SNG, "0.##########")
        Input(I, TEMP_SNG) : DAT_CAP_REQ.Text = Format(TEMP_SNG, "0.##########")
        Input(I, TEMP_SNG) : DAT_BUILD_ALL.Text = Format(TEMP_SNG, "0.##########")

        ' Eight station stamp strings, in this order.
        Input(I, STR_IN) : DAT_STA_ID.Text = STR_IN 'CALC STAMP INFO 
        Input(I, STR_IN) : DAT_STA_DESC.Text = STR_IN
        Input(I, STR_IN) : DAT_DIST_ID.Text = STR_IN
        Input(I, STR_IN) : DAT_LEGAL.Text = STR_IN
        Input(I, STR_IN) : DAT_LOC.Text = STR_IN
        Input(I, STR_IN) : DAT_DATE.Text = STR_IN
        Input(I, STR_IN) : DAT_NEXT.Text = STR_IN
        Input(I, STR_IN) : DAT_BY.Text = STR_IN

        Input(I, TEMP_SNG) : DAT_MAXV_ALL.Text = Format(TEMP_SNG, "0.##########")

        If BASE_IDX = 3 Then
            ' GC53 stores the checkbox state as its own field.
            Input(I, CK_SET_AP)
        End If


        ' A nonzero flag picks sonic and zero picks entered; the second flag can only turn
        ' OPT_PREF on, never off.
        Input(I, TEMP_SNG)
        If TEMP_SNG <> 0 Then OPT_SONIC.Checked = True Else OPT_ENTERED.Checked = True
        Input(I, TEMP_SNG)
        If TEMP_SNG <> 0 Then OPT_PREF.Checked = True

        Input(I, TEMP_STR)
        Set_List(DAT_LST_NO_V, Trim(TEMP_STR))

        ' GC50 stores the pipe equation as text, mapped to a code by Map_PipeEq_Str, while later
        ' versions store the code itself; either way the list item is chosen by its item data.
        If BASE_IDX <> 0 Then
            Input(I, TEMP_SNG)
        Else
            TEMP_STR = LineInput(I)
            TEMP_SNG = Map_PipeEq_Str(TEMP_STR)
        End If
        Set_List_Itemdata(DAT_LST_EQN_UP, CShort(TEMP_SNG))
        TEMP_STR = LineInput(I)
        Set_List(DAT_LST_VALVE, Trim(TEMP_STR))
        If BASE_IDX <> 0 Then
            Input(I, TEMP_SNG)
        Else
            TEMP_STR = LineInput(I)
            TEMP_SNG = Map_PipeEq_Str(TEMP_STR)
        End If
        Set_List_Itemdata(DAT_LST_QEQN_STK, CShort(TEMP_SNG))
        ' Each unit line goes through Convert_Legacy_Units before it is matched against its list.
        TEMP_STR = LineInput(I)
        TEMP_STR = Convert_Legacy_Units(TEMP_STR)
        Set_List(UNIT_LST_EUS, TEMP_STR)
        TEMP_STR = LineInput(I)
        TEMP_STR = Convert_Legacy_Units(TEMP_STR)
        Set_List(UNIT_LST_PUS, TEMP_STR)

        TEMP_STR = LineInput(I)
        ' The Z unit is converted now but applied only after the file is closed, where normal
        ' error handling is back in force.
        Dim VO As String = Convert_Legacy_Units(TEMP_STR)
        TEMP_STR = LineInput(I)
        TEMP_STR = Convert_Legacy_Units(TEMP_STR)
        Set_List(UNIT_LST_TUS, TEMP_STR)
        TEMP_STR = LineInput(I)
        TEMP_STR = Convert_Legacy_Units(TEMP_STR)
        Set_List(UNIT_LST_QUS, TEMP_STR)
        TEMP_STR = LineInput(I)
        TEMP_STR = Convert_Legacy_Units(TEMP_STR)
        Set_List(UNIT_LST_VELUS, TEMP_STR)
        TEMP_STR = LineInput(I)
        TEMP_STR = Convert_Legacy_Units(TEMP_STR)
        Set_List(UNIT_LST_AUS, TEMP_STR)

        ' Picks which calculation label is forced on after load.
        Input(I, CALC_ITEM)

        Select Case CALC_ITEM 'FORCE THE SET CALC AP OPTIONS
            Case CALC_ITEM_P 'MAINTAIN ABSOLUTE PRESSURE
                Calc_Click(CALC_LBL_PIN_UP, DAT_PIN_UP)
            Case CALC_ITEM_Q 'CUT RATE 
                Calc_Click(CALC_LBL_Q_UP, DAT_Q_UP)
        End Select


        ' The count is stored as the last index, so 2 means three lines and -1 means none; blank
        ' lines are read but not added. BASE_IDX is reused here as that count.
        COMP_UP.Items.Clear()
        Input(I, BASE_IDX)
        If BASE_IDX >= 0 Then
            For K = 0 To BASE_IDX
                TEMP_STR = LineInput(I)
                If TEMP_STR = "" Then Else COMP_UP.Items.Add(Get_Comp_Str_GC5(TEMP_STR))
            Next K
        End If

        COMP_STACK.Items.Clear()
        Input(I, BASE_IDX)
        If BASE_IDX >= 0 Then
            For K = 0 To BASE_IDX
                TEMP_STR = LineInput(I)
                If TEMP_STR = "" Then Else COMP_STACK.Items.Add(Get_Comp_Str_GC5(TEMP_STR))
            Next K
        End If

        ' Reads the gas property block into GP, then sets the atmospheric-pressure method from it.
        Read_GP_GC60(I, GP, 0)
        Set_Patm(GP.PATM_METHOD)
        'LOAD LOCAL PROPS 
        LOCAL_TITLE = LineInput(I)
        LOCAL_PROJECT = LineInput(I)
        LOCAL_PREPARED = LineInput(I)
        LOCAL_REVIEWED = LineInput(I)
        ' Notes_IO reads the notes from the same open file number.
        LOCAL_NOTES = CalcNotes.Notes_IO(I)

        FileClose(I)
		
		' From here on, errors are raised again instead of skipped.
		On Error GoTo 0
		
		' Selecting a Z unit raises UNIT_LST_SelectedIndexChanged, which calls Clear_Form.
		Set_List(UNIT_LST_ZUS, VO)

        ' The 0 or 1 becomes Unchecked or Checked; the handler is then called directly, because
        ' CheckStateChanged fires only when the state actually changes.
        CK_PATM.CheckState = CK_SET_AP
		
		CK_SET_AP_CheckStateChanged(CK_PATM, New System.EventArgs())
		
	End Sub
	''' <summary>
	''' Reset_Tmr(0) runs first; when PREF(4) is nonzero, tabs 1 to 3 each hand their gray shape or
	''' picture to TMR_0 through TMR_OBJ, and tabs 0 and 4 start no timer. Focus then moves to the
	''' first input on the chosen tab.
	''' </summary>
	Private Sub TB_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TAB.SelectedIndexChanged
		Static NEXT_TAB As Short = TAB.SelectedIndex
		' Errors are skipped only for the timer part; the focus calls below run with normal error
		' handling.
		On Error Resume Next
		Reset_Tmr(0)
		If PREF(PREF_IDX_FLASH_SCHEMATIC) <> 0 Then
			Select Case TAB.SelectedIndex
				Case 1
					TMR_OBJ = LN_UP_GRAY
					TMR_0.Enabled = True
				Case 2
					TMR_OBJ = IMG_RLF_GRAY
					TMR_0.Enabled = True
				Case 3
					TMR_OBJ = LN_STK_GRAY
					TMR_0.Enabled = True
			End Select
		End If
		On Error GoTo 0
		Select Case TAB.SelectedIndex
			Case 0
				DAT_STA_ID.Focus()
			Case 1
				DAT_EFF_UP.Focus()
			Case 2
				DAT_LST_VALVE.Focus()
			Case 3
				DAT_EFF_STK.Focus()
			Case 4
				DAT_CAP_REQ.Focus()
		End Select
	End Sub

	''' <summary>
	''' Enter becomes a Tab keystroke through Send_Key, and the Enter itself is marked handled so
	''' the control never gets it.
	''' </summary>
	Private Sub TB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then KeyAscii = 0 : Send_Key("{TAB}")
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub

    ''' <summary>
    ''' Changing the Z or temperature unit clears the form through Clear_Form.
    ''' </summary>
    Private Sub UNIT_LST_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_ZUS.SelectedIndexChanged, UNIT_LST_TUS.SelectedIndexChanged
		Clear_Form()
	End Sub

    Private Sub UNIT_LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress, UNIT_LST_TUS.KeyPress, UNIT_LST_EUS.KeyPress, UNIT_LST_QUS.KeyPress, UNIT_LST_VELUS.KeyPress, UNIT_LST_AUS.KeyPress
		' A return of 13 from Form_Key_Press_Clear means Enter, which starts CK_Calc.
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
	End Sub
    ''' <summary>
    ''' A change to any of these three lists reruns CK_Calc; the valve list is absent here and
    ''' recalculates only on Enter.
    ''' </summary>
    Private Sub DAT_LST_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_EQN_UP.SelectedIndexChanged, DAT_LST_NO_V.SelectedIndexChanged, DAT_LST_QEQN_STK.SelectedIndexChanged
		CK_Calc()
    End Sub

    Private Sub DAT_LST_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_EQN_UP.KeyPress, DAT_LST_NO_V.KeyPress, DAT_LST_VALVE.KeyPress, DAT_LST_QEQN_STK.KeyPress
        If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then CK_Calc()
    End Sub

    ''' <summary>
    ''' Empties every text field, both composition lists and the LOCAL_ strings, and resets the file
    ''' name and caption.
    ''' </summary>
    Public Sub Clear_All()
		
		CALC_OK = False
		DAT_EFF_UP.Text = ""
		DAT_EFF_STK.Text = ""
		DAT_PIN_UP.Text = ""
		DAT_Z.Text = ""
		DAT_TEMP_UP.Text = ""
		DAT_Q_UP.Text = ""
		DAT_PREV.Text = ""
		DAT_SETP.Text = ""
		DAT_MIN_BUILD.Text = ""
		DAT_OUTP_STK.Text = ""
		DAT_Q_DN.Text = ""
		DAT_CAP_REQ.Text = ""
		DAT_BUILD_ALL.Text = ""
		DAT_STA_ID.Text = ""
		DAT_STA_DESC.Text = ""
		DAT_DIST_ID.Text = ""
		DAT_LEGAL.Text = ""
		DAT_LOC.Text = ""
		DAT_DATE.Text = ""
		DAT_NEXT.Text = ""
		DAT_BY.Text = ""
		DAT_MAXV_ALL.Text = ""

        ' False becomes Unchecked; the handler is called directly for the same reason as in
        ' Get_GC50.
        CK_PATM.CheckState = False
		CK_SET_AP_CheckStateChanged(CK_PATM, New System.EventArgs())
		
		COMP_UP.Items.Clear()
		COMP_STACK.Items.Clear()
		
		LOCAL_TITLE = "" : LOCAL_PROJECT = "" : LOCAL_PREPARED = ""
		LOCAL_REVIEWED = "" : LOCAL_NOTES = ""
		Clear_Form()
		FILENAME = ""
		Text = "Relief Valve & Piping System..."
	End Sub
End Class
