Option Strict Off
Option Explicit On

Imports LantaNia.FNCT_CONST
Imports LantaNia.FNCT_GLOBAL
Imports LantaNia.FNCT_MATH
Imports LantaNia.FNCT_STRING

Imports VB = Microsoft.VisualBasic

Partial Friend Class CalcMAOP
	Inherits System.Windows.Forms.Form

#Region "Form_Events"
	''' <summary>
	''' Enforces which entries of the conditions checklist may be checked together and picks which
	''' extra pressure field to show. Items are matched by their ItemData code (CID), not by their
	''' position. ItemCheck fires before the state changes, so the toggled item's new state comes
	''' from e.NewValue (CHK) while every other item is read with GetItemChecked. METHOD picks the
	''' rule table: 0 and 3 to 5 share one, and 1 and 2 each have their own. Each SetItemChecked
	''' call raises ItemCheck again for the item it unchecks, so this handler re-enters once per
	''' forced uncheck before the outer call finishes.
	''' </summary>
	Private Sub CK_LST_OTHER_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles CK_LST_OTHER.ItemCheck
		
		Dim RETID As Short
        Dim POS As Short
        ' NEXTPOS picks the label for the DAT_MSP field (1 to 5) and leaves the field hidden while
        ' it stays zero. POS does the same for the HOP field. Both start at zero on every call and
        ' are rebuilt from the whole list, so the fields always follow the combined checked state.
        Dim NEXTPOS As Short
        Dim MX As Short
		Dim ITMDATA As Short
        Dim CID As Short
		Dim CHK As Short
		
		' Clearing CALC_OK stops a change of pipe OD selection from recalculating automatically
		' until Calculate is pressed again, because the old result no longer matches the
		' conditions.
		CALC_OK = 0
		
		ITMDATA = e.Index
		' CHK is nonzero when the item is being checked (Checked or Indeterminate) and zero when
		' it is being cleared.
		CHK = e.NewValue
		CID = FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, ITMDATA)
		
		With CK_LST_OTHER
			Select Case METHOD
				' In this rule table, checking one member of an exclusive pair or group unchecks
				' the others. 101 and 103 exclude each other, as do 102 and 303. 106, 107 and 108
				' exclude one another, and each of them also excludes 201 and 202. For example,
				' with 107 checked, checking 106 makes the loop reach 107 with CID = 106 and CHK
				' set, so 107 is unchecked.
				Case 0, 3 To 5
                    For RETID = 0 To .Items.Count - 1
                        Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, RETID)
                            ' 101 and 103 both select "Uprated Pressure" (5), but only while
                            ' NEXTPOS is still unset. An earlier 102 or 303 in the list therefore
                            ' keeps its own label. The toggled item 101 counts by its new state,
                            ' and any other item counts by its stored state.
                            Case 101
                                Select Case CID
                                    Case 103
                                        If CHK Then
                                            .SetItemChecked(RETID, False)
                                        End If
                                    Case 101
                                        If NEXTPOS = OFF Then
                                            If CHK Then NEXTPOS = 5
                                        End If
                                    Case Else
                                        If NEXTPOS = OFF Then
                                            If .GetItemChecked(RETID) Then NEXTPOS = 5
                                        End If
                                End Select
                            ' 102 always sets NEXTPOS to 1 (Maximum Safe Pressure) when it ends up
                            ' checked, overriding an uprated choice made earlier in the loop.
                            Case 102
                                Select Case CID
                                    Case 303
                                        If CHK Then
                                            .SetItemChecked(RETID, False)
                                        End If
                                    Case 102
                                        If CHK Then
                                            NEXTPOS = 1
                                        End If
                                    Case 101, 103
                                        If .GetItemChecked(RETID) Then
                                            NEXTPOS = 1
                                        End If
                                    Case Else
                                        If .GetItemChecked(RETID) Then
                                            NEXTPOS = 1
                                        End If
                                End Select
                            Case 103
                                Select Case CID
                                    Case 101
                                        If CHK Then
                                            .SetItemChecked(RETID, False)
                                        End If
                                    Case 103
                                        If NEXTPOS = OFF Then
                                            If CHK Then NEXTPOS = 5
                                        End If
                                    Case Else
                                        If NEXTPOS = OFF Then
                                            If .GetItemChecked(RETID) Then NEXTPOS = 5
                                        End If
                                End Select
                            ' 104 only drives POS, which shows the HOP field, and has no
                            ' exclusions.
                            Case 104
                                If CID = 104 Then
                                    If CHK Then
                                        POS = 1
                                    End If
                                Else
                                    If .GetItemChecked(RETID) Then
                                        POS = 1
                                    End If
                                End If
                            ' 105 has no rule in this table, so it can combine with anything.
                            Case 105
                            Case 106
                                Select Case CID
                                    Case 107, 108, 112, 201, 202
                                        If CHK Then
                                            .SetItemChecked(RETID, False)
                                        End If
                                End Select
                            Case 107
                                Select Case CID
                                    Case 106, 108, 112, 201, 202
                                        If CHK Then
                                            .SetItemChecked(RETID, False)
                                        End If
                                End Select
                            Case 108
                                Select Case CID
                                    Case 106, 107, 112, 201, 202
                                        If CHK Then
                                            .SetItemChecked(RETID, False)
                                        End If
                                End Select
                            ' 201, 202 and 203 exclude one another, and 201 and 202 also exclude
                            ' 106 to 108. 203 is only cleared by 201 and 202, so it can stay
                            ' checked alongside 106, 107 or 108.
                            Case 201
                                Select Case CID
                                    Case 106, 107, 108, 202, 203
                                        If CHK Then
                                            .SetItemChecked(RETID, False)
                                        End If
                                End Select
                            Case 202
                                Select Case CID
                                    Case 106, 107, 108, 201, 203
                                        If CHK Then
                                            .SetItemChecked(RETID, False)
                                        End If
                                End Select
                            Case 203
                                Select Case CID
                                    Case 201, 202
                                        If CHK Then
                                            .SetItemChecked(RETID, False)
                                        End If
                                End Select
                            ' Example: 102 is checked and the user checks 303. At 102 the loop
                            ' sees CID = 303 and unchecks 102. At 303 it sets NEXTPOS = 2, and the
                            ' label becomes "Pipe Joint Parting Pressure:".
                            Case 303
                                Select Case CID
                                    Case 102
                                        If CHK Then
                                            .SetItemChecked(RETID, False)
                                        End If
                                    Case 303
                                        If CHK Then
                                            NEXTPOS = 2
                                        End If
                                    Case 101, 103
                                        If .GetItemChecked(RETID) Then
                                            NEXTPOS = 2
                                            ' When 101 or 103 is toggled while 303 is checked, the
                                            ' loop stops here. Items listed after 303 are not
                                            ' visited on this call, so they add no exclusions and
                                            ' no POS.
                                            Exit For
                                        End If
                                    Case Else
                                        If .GetItemChecked(RETID) Then
                                            NEXTPOS = 2
                                        End If
                                End Select
                        End Select
                    Next RETID
				' In the method 1 table, 100 and 101 exclude each other, and 102 and 104 exclude
				' each other. 102 selects label 1 and 104 selects label 2.
				Case 1
					MX = 0
					
                    For RETID = 0 To .Items.Count - 1
                        Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, RETID)
                            Case 100
                                If (CID = 101) And (CHK <> OFF) Then
                                    .SetItemChecked(RETID, False)
                                End If
                            Case 101
                                If (CID = 100) And (CHK <> OFF) Then
                                    .SetItemChecked(RETID, False)
                                End If
                            Case 102
                                Select Case CID
                                    Case 104
                                        If CHK Then
                                            .SetItemChecked(RETID, False)
                                        End If
                                    Case 102
                                        If CHK Then
                                            NEXTPOS = 1
                                        End If
                                    Case Else
                                        If .GetItemChecked(RETID) Then
                                            NEXTPOS = 1
                                        End If
                                End Select
                            Case 104
                                Select Case CID
                                    Case 102
                                        If CHK Then
                                            .SetItemChecked(RETID, False)
                                        End If
                                    Case 104
                                        If CHK Then
                                            NEXTPOS = 2
                                        End If
                                    Case Else
                                        If .GetItemChecked(RETID) Then
                                            NEXTPOS = 2
                                        End If
                                End Select
                            Case 105
                                Select Case CID
                                    Case 102, 104
                                        ' 105 is cleared whenever 102 or 104 is toggled in either
                                        ' direction, because there is no CHK test here.
                                        .SetItemChecked(RETID, False)
                                End Select
                        End Select
                    Next RETID
				' In the method 2 table, 400 (Operator Established MOP, 3) and 406 (Pipe Joint
				' Failure Pressure, 4) exclude each other. 408 to 411 form a group in which at
				' most one stays checked. 407 has no exclusions but controls the MSAOP fields
				' below.
				Case 2
                    For RETID = 0 To .Items.Count - 1
                        Select Case FNCT_LIST.Get_List_ItemData_Idx(CK_LST_OTHER, RETID)
                            Case 400
                                Select Case CID
                                    Case 406
                                        If CHK Then
                                            .SetItemChecked(RETID, False)
                                        End If
                                    Case 400
                                        If CHK Then
                                            NEXTPOS = 3
                                        End If
                                    Case Else
                                        If .GetItemChecked(RETID) Then
                                            NEXTPOS = 3
                                        End If
                                End Select
                            Case 406
                                Select Case CID
                                    Case 400
                                        If CHK Then
                                            .SetItemChecked(RETID, False)
                                        End If
                                    Case 406
                                        If CHK Then
                                            NEXTPOS = 4
                                        End If
                                    Case Else
                                        If .GetItemChecked(RETID) Then
                                            NEXTPOS = 4
                                        End If
                                End Select
                            Case 407
                            Case 408
                                Select Case CID
                                    Case 409, 410, 411
                                        If CHK Then
                                            .SetItemChecked(RETID, False)
                                        End If
                                End Select
                            Case 409
                                Select Case CID
                                    Case 408, 410, 411
                                        If CHK Then
                                            .SetItemChecked(RETID, False)
                                        End If
                                End Select
                            Case 410
                                Select Case CID
                                    Case 408, 409, 411
                                        If CHK Then
                                            .SetItemChecked(RETID, False)
                                        End If
                                End Select
                            Case 411
                                Select Case CID
                                    Case 408, 409, 410
                                        If CHK Then
                                            .SetItemChecked(RETID, False)
                                        End If
                                End Select
                        End Select
                    Next RETID
					
                    ' The MSAOP fields follow 407's new state only when 407 itself is the toggled
                    ' item. Toggling any other item leaves their visibility as it was.
                    If CID = 407 Then
                        If CHK Then
                            LBL_MSAOP.Visible = True
                            DAT_MSAOP.Visible = True
                            UNIT_LST_PUS3.Visible = True
                        Else
                            LBL_MSAOP.Visible = NO
                            DAT_MSAOP.Visible = NO
                            UNIT_LST_PUS3.Visible = NO
                        End If
                    End If
			End Select
		End With
		
		' If two label-setting items survive, the last one assigned in list order wins. The
		' exception is 101/103, which only fill an empty NEXTPOS.
		If NEXTPOS > 0 Then	
			Select Case NEXTPOS
				Case 1
					LBL_MSP.Text = "Maximum Safe Pressure:"
				Case 2
					LBL_MSP.Text = "Pipe Joint Parting Pressure:"
				Case 3
					LBL_MSP.Text = "Operator Established MOP:"
				Case 4
					LBL_MSP.Text = "Pipe Joint Failure Pressure:"
				Case 5
					LBL_MSP.Text = "Uprated Pressure:"
			End Select
			LBL_MSP.Visible = YES
			DAT_MSP.Visible = YES
			UNITS_MSP.Visible = YES
		Else
			LBL_MSP.Visible = NO
			DAT_MSP.Visible = NO
			UNITS_MSP.Visible = NO
		End If
		
		If POS > 0 Then	
			LBL_HOP.Visible = YES
			DAT_HOP.Visible = YES
			UNITS_HOP.Visible = YES
		Else
			LBL_HOP.Visible = NO
			DAT_HOP.Visible = NO
			UNITS_HOP.Visible = NO
		End If
		
		' Any checklist change invalidates the shown results.
		Clear_Form()
	End Sub
	
	
	Private Sub CK_LST_OTHER_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_LST_OTHER.KeyPress
        ' Form_Key_Press_Clear handles the key and returns its code. Enter runs CK_Calc, and the
        ' other key handlers on this form follow the same pattern.
        Dim KeyAscii As Integer = Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub
	
	
	''' <summary>
	''' Enables or disables the design pressure entry according to the "unknown" box, with rules
	''' that depend on MTRL_IDX and, for MTRL_IDX 2, on the selected method's ItemData. FLAG is a
	''' shared global that is reused as a scratch value here.
	''' </summary>
	Private Sub CK_UNK_DP_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CK_UNK_DP.CheckStateChanged
		
		Dim MTHD As Long
		
		Select Case MTRL_IDX
			Case 1
				If CK_UNK_DP.CheckState Then
					FLAG = NO
				Else
					FLAG = YES
				End If
				DAT_DP.Enabled = FLAG
				UNIT_LST_PUS1.Enabled = FLAG
				CMD_DFACT.Enabled = FLAG
			' The method codes are the ItemData values 1 to 5 given to LST_METHOD items in
			' CalcMAOP_Load.
			Case 2
				MTHD = Get_List_Itemdata(LST_METHOD)
				Select Case MTHD
					Case 1, 4, 5
						If CK_UNK_DP.CheckState Then
							FLAG = NO
						Else
							FLAG = YES
						End If
						DAT_DP.Enabled = FLAG
						UNIT_LST_PUS1.Enabled = FLAG
						CMD_DFACT.Enabled = FLAG
					' For these methods the design pressure field stays enabled, and DAT_DP is
					' passed to Set_Calc with ON or OFF instead. While the "unknown" box is
					' checked, the yield/test pressure group (LBL_YTP, DAT_YTP, its units and
					' CK_UNK_YTP) is shown.
					Case 0, 3
						DAT_DP.Enabled = YES
						UNIT_LST_PUS1.Enabled = YES
						If CK_UNK_DP.CheckState Then
							Set_Calc(DAT_DP, [ON], OFF, TT)
							CMD_DFACT.Enabled = NO
							FLAG = YES
						Else
							Set_Calc(DAT_DP, OFF, OFF, TT)
							CMD_DFACT.Enabled = YES
							FLAG = NO
							' CK_UNK_YTP is reset while it is still visible, so its own
							' CheckStateChanged handler runs. That handler re-enables DAT_YTP,
							' hides the OD fields and sets FLAG to NO, which is the value the next
							' lines use anyway.
							CK_UNK_YTP.CheckState = System.Windows.Forms.CheckState.Unchecked
						End If
						LBL_YTP.Visible = FLAG
						DAT_YTP.Visible = FLAG
						UNIT_LST_PUS2.Visible = FLAG
						CK_UNK_YTP.Visible = FLAG
				End Select
			' For MTRL_IDX 3 the design factor button is always disabled, whatever the box state.
			Case 3
				CMD_DFACT.Enabled = NO
				If CK_UNK_DP.CheckState Then
					FLAG = NO
				Else
					FLAG = YES
				End If
				DAT_DP.Enabled = FLAG
				UNIT_LST_PUS1.Enabled = FLAG
		End Select
		
		Clear_Form()
	End Sub
	
	
	Private Sub CK_UNK_DP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_UNK_DP.KeyPress
        Dim KeyAscii As Integer = Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub
	
	
	''' <summary>
	''' A checked "unknown" box disables the install date entry, and unchecking it enables the entry
	''' again.
	''' </summary>
	Private Sub CK_UNK_ID_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CK_UNK_ID.CheckStateChanged
		
		If CK_UNK_ID.CheckState Then
			FLAG = NO
		Else
			FLAG = YES
		End If
		DAT_IDATE.Enabled = FLAG
		
		Clear_Form()
	End Sub
	
	
	Private Sub CK_UNK_ID_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_UNK_ID.KeyPress
        Dim KeyAscii As Integer = Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub
	
	
	''' <summary>
	''' For methods 0 and 3 to 5, the test date is enabled only while CK_UNK_TP is unchecked. Other
	''' methods reset the test pressure label text and apply the same rule to the date.
	''' </summary>
	Private Sub CK_UNK_TD_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
		Dim MTHD As Long
		
		MTHD = Get_List_Itemdata(LST_METHOD)
		
		Select Case MTHD
			Case 0, 3, 4, 5
				If CK_UNK_TP.CheckState Then
					FLAG = NO
				Else
					FLAG = YES
				End If
				DAT_TDATE.Enabled = FLAG
			Case Else
				LBL_TP.Text = "Test Pressure:"
				If CK_UNK_TP.CheckState Then
					DAT_TDATE.Enabled = NO
				Else
					DAT_TDATE.Enabled = YES
				End If
		End Select
		
		Clear_Form()
	End Sub
	
	
	Private Sub CK_UNK_TD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_UNK_TP.KeyPress
        Dim KeyAscii As Integer = Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub
	
	
	''' <summary>
	''' Acts only while the box is both visible and enabled; otherwise the pipe OD group is hidden.
	''' Here FLAG is YES when the box is checked. An unknown yield/test pressure disables its entry
	''' and shows the OD list and its units in its place.
	''' </summary>
	Private Sub CK_UNK_YTP_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CK_UNK_YTP.CheckStateChanged
		
		If CK_UNK_YTP.Visible And CK_UNK_YTP.Enabled Then
			If CK_UNK_YTP.CheckState Then
				FLAG = YES
				DAT_YTP.Enabled = NO
				UNIT_LST_PUS2.Enabled = NO
			Else
				FLAG = NO
				DAT_YTP.Enabled = YES
				UNIT_LST_PUS2.Enabled = YES
			End If
			LBL_OD.Visible = FLAG
			DAT_LST_OD.Visible = FLAG
			UNIT_LST_DUS.Visible = FLAG
		Else
			LBL_OD.Visible = NO
			DAT_LST_OD.Visible = NO
			UNIT_LST_DUS.Visible = NO
		End If
		
		Clear_Form()
	End Sub
	
	
	Private Sub CK_UNK_YTP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_UNK_YTP.KeyPress
        Dim KeyAscii As Integer = Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub
	
	
	''' <summary>
	''' Clear_Form runs before CALC_OK is set, so old results are cleared ahead of the new
	''' calculation. Setting CALC_OK lets later pipe OD selections recalculate on their own.
	''' </summary>
	Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
		Clear_Form()
		
		CALC_OK = 1
		
		Calculate()
	End Sub
	
	
	Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
		' A nonzero CANCEL_OK makes CalcMAOP_Deactivate skip publishing shared pipe data while the
		' form closes.
		CANCEL_OK = 1
		
		MAOP_OPEN = NO
		
		Close()
	End Sub
	
	
	Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
		Clear_All()
	End Sub
	
	
	Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
		Dim VAL As Double
		Dim FCDE, TCDE As String
		Dim FFACT As Single
		
		' A save prompt appears only for a named file with unsaved changes. Cancel aborts the
		' close, a Yes answer saves first, and any other answer closes without saving.
		If (FILENAME <> "") And (CHANGED) Then
			Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, "LantaNia Message...")
				Case MsgBoxResult.Cancel
					Exit Sub
				Case MsgBoxResult.Yes
					Save_Data(FILENAME)
			End Select
		End If
		
		' The button reads "&Apply..." when the form hands its result back. The MAOP text is
		' multiplied by the factor Calc_Fact returns for the "PUS" category and the unit shown in
		' UNIT_LST_PUS6, then stored in MAOP_P as a Single.
		If CMD_CLOSE.Text = "&Apply..." Then
			VAL = CVal(DAT_MAOP.Text)
			FCDE = "PUS"
			TCDE = UNIT_LST_PUS6.Text
			FFACT = 0
			MAOP_P = CSng(VAL * Calc_Fact(FCDE, TCDE, FFACT))
		End If
		
		' Resetting CANCEL_OK means the Deactivate handler still publishes shared data as the form
		' closes.
		CANCEL_OK = NO
		
		MAOP_OPEN = NO
		
		Close()
	End Sub
	
	
	Private Sub CMD_DFACT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_DFACT.Click
		Calc_Design_P()
	End Sub
	
	
	Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
		Show_Help_PDF(Me.Name)
	End Sub
	
	
	Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
		Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
	End Sub
	
	
	Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
		' After a file loads, CALC_OK is reset so the loaded inputs are not recalculated until the
		' user asks. The window title then shows the file name in lower case.
		If Get_File(Me, [ON], FILENAME, FILE_EXT, FORM_TITLE) Then
			CALC_OK = 0
			Clear_Form()
			CHANGED = False
			Me.Text = "Maximum (Allowable) Operating Pressure - " & LCase(FILENAME) & "..."
		End If
	End Sub
	
	
	Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
		' The print settings dialog reports a cancel through the global APP_CANCEL, which ends
		' printing before anything is printed.
		Call SetPrint.ShowDialog()
		If APP_CANCEL Then Exit Sub
		Call Print_Calc(Me)
	End Sub
	
	
	Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
		' File_IO returns "CANCEL" when the user abandons the save dialog. In that case nothing is
		' written and the title stays unchanged.
		If File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, [ON]) <> "CANCEL" Then
			Save_Data(FILENAME)
			CHANGED = False
			Me.Text = "Maximum (Allowable) Operating Pressure - " & LCase(FILENAME) & "..."
		End If
	End Sub
	
	
	Private Sub CMD_SHOW_SEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SHOW_SEL.Click
		' The current yield/test pressure value and unit travel to SelectData through the
		' SET_SELECT_* globals, using style 2. If the dialog is not cancelled, the chosen value
		' and unit are written back and the form recalculates.
		SET_SELECT_VAL = DAT_YTP.Text
		SET_SELECT_UNIT = UNIT_LST_PUS2.Text
		SET_SELECT_STYLE = 2
		Call SelectData.ShowDialog()
		If APP_CANCEL Then Exit Sub
		DAT_YTP.Text = SET_SELECT_VAL
		Call Set_List(UNIT_LST_PUS2, SET_SELECT_UNIT)
		Call CK_Calc()
	End Sub
	
	
	Private Sub DAT_DP_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_DP.Enter
		Form_Got_Focus(DAT_DP)
	End Sub
	
	
	Private Sub DAT_IDATE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_IDATE.Enter
		Form_Got_Focus(DAT_IDATE)
	End Sub
	
	
	Private Sub DAT_LST_OD_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_LST_OD.SelectedIndexChanged
		' A new pipe OD selection reruns the full Calculate path only after a calculation has been
		' made since the last input change.
		If CALC_OK Then
			CMD_CALC_Click(CMD_CALC, New System.EventArgs())
		Else
			Clear_Form()
		End If
	End Sub
	
	
	Private Sub DAT_LST_OD_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_LST_OD.KeyPress
        ' Every keypress in the OD list first passes the install date field to Set_Calc with both
        ' flags OFF, before the key itself is handled.
        Set_Calc(DAT_IDATE, OFF, OFF, TT)

        Dim KeyAscii As Integer = Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub
	
	
	Private Sub DAT_MAXIOP_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_MAXIOP.Enter
		Form_Got_Focus(DAT_MAXIOP)
	End Sub
	
	
	Private Sub DAT_MAXIOP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_MAXIOP.KeyPress
        Dim KeyAscii As Integer = Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub
	
	
	Private Sub DAT_MSAOP_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_MSAOP.Enter
		Form_Got_Focus(DAT_MSAOP)
	End Sub
	
	
	Private Sub DAT_MSAOP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_MSAOP.KeyPress
        Dim KeyAscii As Integer = Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub
	
	
	Private Sub DAT_TDATE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TDATE.Enter
		Form_Got_Focus(DAT_TDATE)
	End Sub
	
	
	Private Sub DAT_TDATE_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TDATE.KeyPress
        Dim KeyAscii As Integer = Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub
	
	
	Private Sub DAT_TP_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_TP.Enter
		Form_Got_Focus(DAT_TP)
	End Sub
	
	
	Private Sub DAT_TP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_TP.KeyPress
        Dim KeyAscii As Integer = Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub
	
	
	Private Sub DAT_YTP_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_YTP.Enter
		Form_Got_Focus(DAT_YTP)
	End Sub
	
	
	Private Sub DAT_YTP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_YTP.KeyPress
        Dim KeyAscii As Integer = Form_Key_Press_Clear(Me, eventArgs, True)

        If KeyAscii = System.Windows.Forms.Keys.Return Then
            CK_Calc()
        End If
    End Sub
	
	
	''' <summary>
	''' When the pipe data sharing preference is on, the form's pipe data is published each time the
	''' form loses focus, unless it is being cancelled. Clear_Share empties the shared record using
	''' this form's APPFORM style before the new values go in.
	''' </summary>
	Private Sub CalcMAOP_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Deactivate
		If CANCEL_OK Then Exit Sub
		If PREF(PREF_IDX_SHARE_DATA) = NO Then Exit Sub
		SHARED_FORMNO = FORMNO
		SHARED_FORM = Me
		Call Clear_Share(APPFORM(FORMNO).STYLE)
		With SHARED_PIPE_DATA
			' OD data is shared only while the OD list is visible. Wall thickness is always left
			' blank because this form has no thickness input.
			If DAT_LST_OD.Visible Then
				.CODE = DAT_LST_OD.Text
				.THICK = ""
				.DUS = UNIT_LST_DUS.Text
			End If
			' The design pressure text and its unit are always shared, even when the field is
			' disabled.
			.P1 = DAT_DP.Text
			.PUS = UNIT_LST_PUS1.Text
		End With
	End Sub
	
	
	Private Sub CalcMAOP_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		CALC_OK = 0
		
		' FORM_LOADING stays set for the whole setup, so handlers raised by filling lists and
		' restoring values can tell that the form is still loading.
		FORM_LOADING = 1
		
		min_fact = 0
		
		CALC_DONE = 0
		CMD_CALC.Text = "*** Ca&lculate ***"
		
		Call Place_Form(Me, FORMNO, 0.5, 0.5, 1, 0)
		Call Enable_Help_CMD(Me.Name, CMD_HELP)
		
		' FORMNO identifies this form in Place_Form, the APPFORM table and SHARED_FORMNO.
		APPFORM(FORMNO).STYLE = 1
		
		Call Make_List_Units(UNIT_LST_DUS, "DUS", -1)
		Call Make_List_Units(UNIT_LST_PUS5, "PUS", -1)
		Call Make_List_Units(UNIT_LST_PUS4, "PUS", -1)
		Call Make_List_Units(UNIT_LST_PUS1, "PUS", -1)
		Call Make_List_Units(UNIT_LST_PUS2, "PUS", -1)
		Call Make_List_Units(UNIT_LST_PUS3, "PUS", -1)
		Call Make_List_Units(UNIT_LST_PUS6, "PUS", -1)
		Call Make_List_Prop(DAT_LST_OD, "PIPE", -1)
		
		With LST_METHOD
			.Items.Clear()
			' The ItemData values 1 to 5 given here are the method codes that the other handlers
			' read back through Get_List_Itemdata.
			Call .Items.Add(New LISTITEM("ASME B31.8.845 - 2007 - Control And Limiting Of Gas Pressure", 1))
			Call .Items.Add(New LISTITEM("CSA Z662-19 - 2019 - Maximum Operating Pressures", 2))
			Call .Items.Add(New LISTITEM("US DOT 192.619 - 2020 - Maximum Allowable Operating Pressure: Steel Or Plastic Pipelines", 3))
			Call .Items.Add(New LISTITEM("US DOT 192.620 - 2020 - Alternative Maximum Allowable Operating Pressure For Certain Steel Pipelines", 4))
			Call .Items.Add(New LISTITEM("US DOT 192.624 - 2020 - Maximum Allowable Operating Pressure Reconfirmation: Onshore Steel Transmission Pipelines", 5))
		End With
		
		' DEC(37) gets three decimals and DEC(33) gets none. DEC(33) formats the design pressure
		' passed in below.
		DEC(37).FORMAT_STR = Set_Dec(3)
		DEC(33).FORMAT_STR = Set_Dec(0)
		
		' The unit lists, the pipe list and the method list are filled before Form_Initialize
		' runs.
		Call Form_Initialize(Me, VER_NO, FRM_INI_PATH)
		
		' When another form opened this one, its design pressure and unit are copied in after
		' initialization, so they replace whatever Form_Initialize restored.
		If MAOP_OPEN Then
			DAT_DP.Text = Format(DESIGN_P, DEC(33).FORMAT_STR)
			Call Set_List(UNIT_LST_PUS1, DESIGN_PUS)
		End If
		
		DAT_MAOP.BackColor = Set_VB_Color(8454143)
		DAT_BASIS.BackColor = Set_VB_Color(8454143)
		' DAT_ADJF gets the result background color only while the override box is unchecked.
		' DAT_MAOP and DAT_BASIS always get it.
		If Not CK_OVERRIDE.Checked Then
			DAT_ADJF.BackColor = Set_VB_Color(8454143)
		End If
		
		FIRST_PAINT = True
		
		FORM_LOADING = NO
	End Sub
#End Region
	
End Class
