Option Strict Off
Option Explicit On

Partial Friend Class CalcPipeFill
    Inherits System.Windows.Forms.Form

	Private WithEvents LN_4 As Microsoft.VisualBasic.PowerPacks.LineShape
	Private WithEvents LN_3 As Microsoft.VisualBasic.PowerPacks.LineShape
	Private WithEvents LN_1 As Microsoft.VisualBasic.PowerPacks.LineShape
	Private WithEvents LN_2 As Microsoft.VisualBasic.PowerPacks.LineShape
	Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Public WithEvents CMD_CON_MEN As System.Windows.Forms.Button
	
	''' <summary>
	''' Reads every input, converts pressures, lengths, time and efficiency with Calc_Fact and the
	''' temperature to Rankine with Calc_T, and validates them. It then sets PATM and passes
	''' everything to Calc_Fill, which solves for the unknown picked by CALC_ITEM. At the first
	''' failed check it shows a message, focuses the control to correct and returns, so no output is
	''' changed.
	''' </summary>
	Private Sub Calculate()
		
		' D_SEG and L_SEG receive the pipe segment diameter and length from Get_Comp_Values. D_FILL
		' and L_FILL receive the fill connection diameter and length, and R_FILL is passed on to
		' Calc_Fill.
		Dim D_SEG As Single
		Dim L_SEG As Single
		Dim R_SEG As Single
		Dim D_FILL As Single
		Dim L_FILL As Single
		Dim R_FILL As Single
		Dim VOL_INIT As Double
		Dim VOL_FINAL As Double

        Dim PB As Single
        Dim TB As Single
        Dim SG As Single
        Dim MU As Single
        Dim CPCV As Single
        Dim HV As Single
        Dim PA_METHOD As Short
        Dim Z_METHOD As Short
		
		' P_INIT and P_FINAL hold the initial and final pressures in base units, and D_PIPE_COMP and
		' D_FILL_COMP are scratch values for the per-item list checks. ELEV holds the elevation
		' converted as a length, and P_SUPPLY holds the supply pressure.
		Dim D_PIPE_COMP As Single
		Dim D_FILL_COMP As Single
		Dim P_INIT As Single
		Dim P_FINAL As Single
		Dim ELEV As Single
		Dim P_SUPPLY As Single
        Dim Z_ENTRY As Single
		
		' ET is the elapsed time, TF the absolute temperature and EFF the efficiency. VOL_FACT is
		' only the volume unit factor; the Double values VOL_INIT and VOL_FINAL come back from
		' Calc_Fill as the initial and final volumes and are divided by VOL_FACT for display.
		Dim ET As Single
		Dim TF As Single
		Dim EFF As Single
        Dim VOL_FACT As Single
        Dim EQ As Short
		Dim JJ As Short
		Dim CALC_VAR As String
		Dim PRP_FILE As String

        ' PRP_FILE is cleared before it is handed to Get_GP_Calc_Values and Calc_Fill.
        PRP_FILE = ""
		' - IGNORE FLOW RATE MESSAGE.
		IGNORED = 0
		
		' - LOAD PIPE COMPONENT PROPERTIES.
        Call FNCT_COMP.Get_Comp_Values(COMP_PIPE, 97, D_SEG, L_SEG, R_SEG, 0.0#, 0.0#, 0.0#, 0.0#)

        ' - LOAD PRESSURE.
        P_SUPPLY = CVal(DAT_P.Text) * Calc_Fact("PUS", UNIT_LST_PUS.Text, 0.0#)
        ' The raw elevation entry is kept in Z_ENTRY because it is reused below when PA_METHOD is
        ' 11, where it is converted as a pressure in the ZUS unit.
        Z_ENTRY = CVal(DAT_Z.Text)
        ELEV = Z_ENTRY * Calc_Fact("LUS", UNIT_LST_ZUS.Text, 0.0#)

        ' - LOAD TEMPERATURE.
        TF = Calc_T(UNIT_LST_TUS.Text, "R", CVal(DAT_T.Text))

        ' - LOAD INITIAL AND FINAL PRESSURE.
        P_INIT = CVal(DAT_PI.Text) * Calc_Fact("PUS", UNIT_LST_PUS.Text, 0.0#)
        ' All three pressures use the one PUS unit list. In final-pressure mode P_FINAL is displayed
        ' after Calc_Fill returns, so its entered value is not validated.
        P_FINAL = CVal(DAT_PF.Text) * Calc_Fact("PUS", UNIT_LST_PUS.Text, 0.0#)
		
		' - LOAD FLOW EQUATION CODE.
        EQ = Get_List_Itemdata(LST_EQ)
		
        ' - LOAD VENT COMPONENT PROPERTIES.
        Call FNCT_COMP.Get_Comp_Values(COMP_FILL, EQ, D_FILL, L_FILL, R_FILL, 0.0#, 0.0#, 0.0#, 0.0#)

        ' - LOAD EFFICIENCY.
        EFF = CVal(DAT_EFF.Text) * Calc_Fact("EUS", UNIT_LST_EUS.Text, 0.0#)
		
		' - LOAD TIME AND VOLUME.
        ET = CVal(DAT_TIME.Text) * Calc_Fact("TIMESUS", UNIT_LST_TIMEUS.Text, 0.0#)
        ' Only the factor is loaded here. For example, with a factor of 2 and VOL_FINAL of 10 base
        ' units, DAT_VF shows 10 / 2 = 5.
        VOL_FACT = Calc_Fact("VOLUS", UNIT_LST_VOLUS.Text, 0.0#)

        ' - LOAD BASE GAS PROPERTIES.
        If (FNCT_GP.Get_GP_Calc_Values(GP, PB, TB, SG, MU, CPCV, HV, PRP_FILE, PA_METHOD, Z_METHOD, 0) < 0) Then
            ' A negative return means the gas properties cannot be evaluated from the base
            ' conditions. Focus moves to the base conditions button, and no other check runs.
            MsgBox("Unable To Calculate - Check Base Conditions.", MsgBoxStyle.Critical, "LantaNia Error...")
            CMD_BASE.Focus()
            Exit Sub
        End If

        ' - LOAD CALCULATION ITEM CODE.
        Select Case CALC_ITEM
            ' CALC_VAR tells Calc_Fill which value to solve for: "PF" when CALC_ITEM is 5 and "ET"
            ' when it is 8. CALC_ITEM comes from the clicked label's Tag in Calc_Click.
            Case 5 : CALC_VAR = "PF"
            Case 8 : CALC_VAR = "ET"
            Case Else
                ' Any other CALC_ITEM means no unknown has been chosen, so nothing is computed.
                MsgBox("No Item Selected For Calculation.", MsgBoxStyle.Critical, "LantaNia Error...")
                Exit Sub
        End Select
		
		' ----------------------------------------------------------------------
		' - ERROR CHECKING.
		
		' - INITIAL PRESSURE.
	    If (P_INIT < 0.0#) Then
            ' Zero pressures are accepted, and only negative ones are rejected.
            MsgBox("Unacceptable Initial Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_PI.Focus()
            Exit Sub
		End If
		' - FINAL PRESSURE.
        If ((P_FINAL < 0.0#) And (CALC_ITEM <> 5)) Then
            ' The final pressure is an input only when solving for time, so a negative value is
            ' ignored when CALC_ITEM is 5.
            MsgBox("Unacceptable Final Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_PF.Focus()
            Exit Sub
        End If
		' - SUPPLY PRESSURE.
		If (P_SUPPLY < 0.0#) Then
            MsgBox("Unacceptable Supply Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_P.Focus()
            Exit Sub
		End If
		' - TEMPERATURE.
		If (TF < 0.0#) Then
            MsgBox("Unacceptable Temperature Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_T.Focus()
            Exit Sub
		End If
		' - EFFICIENCY.
        If (EFF < 0.0#) Then
            MsgBox("Unacceptable Efficiency Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_EFF.Focus()
            Exit Sub
        End If
		' - ELAPSED TIME.
        If ((ET < 0.0#) And (CALC_ITEM <> 8)) Then
            ' The elapsed time is checked only when it is an input, which is when CALC_ITEM is not
            ' 8.
            MsgBox("Unacceptable Elapsed Time Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            DAT_TIME.Focus()
            Exit Sub
        End If
        ' - SEGMENT DIAMETER.
        If (D_SEG <= 0.0#) Then
            ' Unlike the pressures, the geometry values must be strictly positive, so zero is also
            ' rejected.
            MsgBox("Unacceptable Segment Diameter Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            COMP_PIPE.Focus()
            Exit Sub
        End If
        ' - SEGMENT LENGTH.
        If (L_SEG <= 0.0#) Then
            MsgBox("Unacceptable Segment Length Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            COMP_PIPE.Focus()
            Exit Sub
        End If
        ' - FILL CONNECTION DIAMETER.
        If (D_FILL <= 0.0#) Then
            MsgBox("Unacceptable Fill Connection Diameter Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            COMP_FILL.Focus()
            Exit Sub
        End If
        ' - FILL CONNECTION LENGTH.
        If (L_FILL <= 0.0#) Then
            MsgBox("Unacceptable Fill Connection Length Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            COMP_FILL.Focus()
            Exit Sub
        End If
		
		
		' - CHECK PIPE PROPERTIES.
        For JJ = 0 To COMP_PIPE.Items.Count - 1
            ' Get_Comp_D is applied to the text of every entry, and a zero for any one entry
            ' rejects the whole list. For an empty list, Count - 1 is -1 and the loop body never
            ' runs.
            D_PIPE_COMP = Get_Comp_D(COMP_PIPE.Items(JJ).ToString())
            If (D_PIPE_COMP = 0.0#) Then
                MsgBox("Unacceptable Pipe Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                COMP_PIPE.Focus()
                Exit Sub
            End If
        Next JJ
		' - CHECK VENT PROPERTIES.
        For JJ = 0 To COMP_FILL.Items.Count - 1
            ' This applies the same per-entry rule to the fill connection list.
            D_FILL_COMP = Get_Comp_D(COMP_FILL.Items(JJ).ToString())
            If (D_FILL_COMP = 0.0#) Then
                MsgBox("Unacceptable Vent Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                COMP_FILL.Focus()
                Exit Sub
            End If
        Next JJ
		
		
		' - CALCULATE ATMOSPHERIC PRESSURE.
		If (PA_METHOD = 11) Then
            ' With PA_METHOD 11 the elevation field is read directly as atmospheric pressure.
            ' Otherwise Calc_Patm derives PATM from the elevation ELEV. PATM is form-level, so its
            ' value outlives this call.
            PATM = Z_ENTRY * Calc_Fact("PUS", UNIT_LST_ZUS.Text, 0.0#)
		Else
            PATM = Calc_Patm(ELEV, ELEV, PA_METHOD)
		End If
		
		
        ' - CALCULATE VALUE.
		Select Case Calc_Fill(CALC_VAR, EQ, D_SEG, L_SEG, TF, ELEV, D_FILL, L_FILL, EFF, R_FILL, PB, TB, SG, MU, CPCV, PATM, Z_METHOD, PRP_FILE, P_SUPPLY, P_INIT, P_FINAL, VOL_INIT, VOL_FINAL, ET, IGNORED)
			' Calc_Fill returns 0 on success. It returns -1, -2 or -3 for flow rate, elapsed time
			' and initial volume failures, and any other value shows nothing.
			Case 0
				' - ENABLE PROFILE AND RESULTS SUMMARY PLOT.
                If (File_Ck(INI_PATH & "calcpipefill.log", 0) <> 0) Then CMD_PLOT.Enabled = True
				
				Select Case CALC_ITEM
					Case 5 ' - PRESSURE FINAL
                        ' Each result is divided by the same factor used on input, which returns it
                        ' to the chosen display unit. For example, a factor of 2 and P_FINAL of 100
                        ' shows 50.
                        DAT_PF.Text = Format$(P_FINAL / Calc_Fact("PUS", UNIT_LST_PUS.Text, 0.0#), DEC(10).FORMAT_STR)
					Case 8 ' - TIME
                        DAT_TIME.Text = Format$(ET / Calc_Fact("TIMESUS", UNIT_LST_TIMEUS.Text, 0.0#), DEC(34).FORMAT_STR)
				End Select
                ' The added volume is the difference of the two results. For example, VOL_INIT 40
                ' and VOL_FINAL 100 with VOL_FACT 1 show 40, 100 and 60.
                DAT_VI.Text = Format$(VOL_INIT / VOL_FACT, DEC(16).FORMAT_STR)
                DAT_VF.Text = Format$(VOL_FINAL / VOL_FACT, DEC(16).FORMAT_STR)
                DAT_VOL.Text = Format$((VOL_FINAL - VOL_INIT) / VOL_FACT, DEC(16).FORMAT_STR)
				CALC_DONE = 1 ' - TABLE HAS BEEN BUILD.
                CMD_CALC.Text = "Ca&lculate"
			Case - 1
                MsgBox("Error Calculating Fill Flow Rate.", MsgBoxStyle.Critical, "LantaNia Error...")
			Case - 2
                MsgBox("Error Calculating Elapsed Fill Time Value.", MsgBoxStyle.Critical, "LantaNia Error...")
			Case - 3
                MsgBox("Error Calculating Initial Volume Value.", MsgBoxStyle.Critical, "LantaNia Error...")
		End Select
		
L1:
        On Error GoTo 0
		
	End Sub
	
	
	''' <summary>
	''' Calc_Click makes LBL's value the unknown to solve for. It first resets both candidate labels
	''' and boxes, then underlines LBL, sets its tip and marks DAT through Set_Calc. The label Tags
	''' must be 5 and 8 to match Calculate.
	''' </summary>
	Private Sub Calc_Click(ByRef LBL As Object, ByRef DAT As Object)
		
        Call Set_Font_Underline(CALC_LBL_PF, 0)
        Call Set_Font_Underline(CALC_LBL_TIME, 0)
        Call Set_Calc_Tip_(CALC_LBL_PF, 0, TT)
        Call Set_Calc_Tip_(CALC_LBL_TIME, 0, TT)
        Call Set_Calc(DAT_PF, 0, 0, TT)
        Call Set_Calc(DAT_TIME, 0, 0, TT)

        ' LBL is late bound (Option Strict Off), so Tag is converted to the numeric CALC_ITEM when
        ' assigned.
        CALC_ITEM = LBL.Tag
        Call Set_Font_Underline(LBL, 1)
        Call Set_Calc_Tip_(LBL, 1, TT)
        Call Set_Calc(DAT, 1, 0, TT)

        ' In final-pressure mode DAT_PF is an output, so the supply checkbox that copies DAT_P
        ' into it is disabled. In time mode, a checked box refills DAT_PF from DAT_P and marks it
        ' again, overriding the reset above.
        If (CALC_ITEM = 5) Then
            CK_SUPP.Enabled = False
        Else
            CK_SUPP.Enabled = True
            If (CK_SUPP.CheckState <> 0) Then
                DAT_PF.Text = Format$(CVal(DAT_P.Text), DEC(10).FORMAT_STR)
                Call Set_Calc(DAT_PF, 1, 0, TT)
            End If
        End If
		
		' If the box that just became the output has focus, focus moves on to the next control.
		If (DAT.Focused = True) Then Call Me.SelectNextControl(DAT, True, True, True, True)
		
		' Choosing a different unknown makes any shown results stale, so they are cleared.
		Call Clear_Form()
		
		
	End Sub

    Private Sub CALC_LBL_PF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_PF.Click
        Call Calc_Click(CALC_LBL_PF, DAT_PF)
    End Sub

    Private Sub CALC_LBL_TIME_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CALC_LBL_TIME.Click
        Call Calc_Click(CALC_LBL_TIME, DAT_TIME)
    End Sub

    Private Sub CK_ATMOP_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CK_ATMOP.CheckStateChanged
        ' When checked, the initial pressure is set to a formatted 0 and DAT_PI is marked through
        ' Set_Calc; unchecking unmarks it. The value 0 passes the S3 check in Calculate.
        If (CK_ATMOP.CheckState <> 0) Then
            DAT_PI.Text = Format$(0, DEC(10).FORMAT_STR)
            Call Set_Calc(DAT_PI, 1, 0, TT)
        Else
            Call Set_Calc(DAT_PI, 0, 0, TT)
        End If
        ' Every input change in this form ends with Clear_Form, so results never remain beside
        ' altered inputs.
        Call Clear_Form()
    End Sub

    Private Sub CK_ATMOP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_ATMOP.KeyPress
        ' Form_Key_Press_Clear returns Keys.Return for Enter, which calls CK_Calc. Every KeyPress
        ' handler here follows this pattern.
        If (Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Return) Then Call CK_Calc()
    End Sub

    Private Sub CK_SUPP_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CK_SUPP.CheckStateChanged
        ' While checked, the final pressure follows the supply pressure, and DAT_P_TextChanged
        ' keeps the two in step. The PF label also loses its underline and tip.
        If (CK_SUPP.CheckState <> 0) Then
            Call Set_Font_Underline(CALC_LBL_PF, 0)
            Call Set_Calc_Tip_(CALC_LBL_PF, 0, TT)
            DAT_PF.Text = Format$(CVal(DAT_P.Text), DEC(10).FORMAT_STR)
            Call Set_Calc(DAT_PF, 1, 0, TT)
        Else
            Call Set_Calc(DAT_PF, 0, 0, TT)
        End If
        Call Clear_Form()
    End Sub

    Private Sub CK_SUPP_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles CK_SUPP.KeyPress
        If (Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Return) Then Call CK_Calc()
    End Sub

    Private Sub CMD_ADD1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_ADD1.Click
        ' Comp_Add returns 0 when the list changed, and only then are results cleared. The last
        ' argument is 0 here but 1 for the fill list.
        If (Comp_Add(COMP_PIPE, 1, 0) = 0) Then Call Clear_Form()
    End Sub

    Private Sub CMD_ADD2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_ADD2.Click
        If (Comp_Add(COMP_FILL, 1, 1) = 0) Then Call Clear_Form()
    End Sub

    Private Sub CMD_BCOND_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_BASE.Click
        ' Nonzero APP_CANCEL after the dialog means it was cancelled, so GP is not reloaded.
        ' Otherwise Get_Base_Props reloads GP and Set_Patm applies GP.PATM_METHOD.
        Call Set_Base_Props(0, GP)
        If (APP_CANCEL <> 0) Then Exit Sub
        Call Get_Base_Props(0, GP)
        Call Set_Patm(GP.PATM_METHOD)
        Call Clear_Form()
    End Sub

    Private Sub CMD_CALC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CALC.Click
        ' Results are cleared first, so a calculation that stops at a validation failure leaves no
        ' stale outputs.
        Call Clear_Form()
        CALC_OK = 1
        Call Calculate()
    End Sub

    Private Sub CMD_CANCEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CANCEL.Click
        ' CANCEL_OK is 1 here and 0 in CMD_CLOSE, which tells the two ways of closing apart.
        CANCEL_OK = 1
        Me.Close()
    End Sub

    Private Sub CMD_CLEAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLEAR.Click
        Call Clear_All()
    End Sub

    Private Sub CMD_CLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLOSE.Click
        ' The prompt appears only when a file name is set and CHANGED is nonzero. Choosing Cancel
        ' keeps the form open.
        If FILENAME <> "" And CHANGED <> 0 Then
            Select Case MsgBox("Save Changes To Calculation File Before Closing.", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "LantaNia Message...")
                Case MsgBoxResult.Cancel : Exit Sub
                Case MsgBoxResult.Yes : Call Save_Data(FILENAME)
            End Select
        End If
        ' The profile window is closed only if this form opened it, shown by PROFILE_HWND matching
        ' this handle, and APPFORM(95).OPEN says it is still open.
        If (PROFILE_HWND = Me.Handle.ToInt32) Then
            If APPFORM(95).OPEN <> 0 Then View_Profile.Close()
        End If
        CANCEL_OK = 0
        Me.Close()
    End Sub

    Private Sub CMD_CLR1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLR1.Click
        ' Emptying either list invalidates the results.
        COMP_PIPE.Items.Clear()
        Call Clear_Form()
    End Sub

    Private Sub CMD_CLR2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_CLR2.Click
        COMP_FILL.Items.Clear()
        Call Clear_Form()
    End Sub

    Private Sub CMD_DEL1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_DEL1.Click
        If (Comp_Del(COMP_PIPE) = 0) Then Call Clear_Form()
    End Sub

    Private Sub CMD_DEL2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_DEL2.Click
        If (Comp_Del(COMP_FILL) = 0) Then Call Clear_Form()
    End Sub

    Private Sub CMD_HELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_HELP.Click
        Call Show_Help_PDF(Me.Name)
    End Sub

    Private Sub CMD_INS1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_INS1.Click
        If (Comp_Insert(COMP_PIPE, 1, 0) = 0) Then Call Clear_Form()
    End Sub

    Private Sub CMD_INS2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_INS2.Click
        If (Comp_Insert(COMP_FILL, 1, 0) = 0) Then Call Clear_Form()
    End Sub

    Private Sub CMD_NOTE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_NOTE.Click
        Call Show_Notes(LOCAL_TITLE, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, LOCAL_NOTES)
    End Sub


    Private Sub CMD_OPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_OPEN.Click
        ' When Get_File succeeds, CALC_OK is reset to 0, while CMD_CALC sets it to 1. The title is
        ' rebuilt from the lower-cased FILENAME.
        If (Get_File(Me, 1, FILENAME, FILE_EXT, FORM_TITLE)) Then
            CALC_OK = 0
            Call Clear_Form()
            CHANGED = 0
            Me.Text = "Pipe Fill Time - " + LCase(FILENAME) + "..."
        End If
    End Sub

    Private Sub CMD_PLOT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PLOT.Click
        ' Any profile window already open is closed first, so only one is shown. PROFILE_HWND
        ' records this form as its owner for CMD_CLOSE to check.
        PROFILE_TYPE = FORMNO
        If (APPFORM(95).OPEN <> 0) Then View_Profile.Close()
        PROFILE_HWND = Me.Handle.ToInt32
        View_Profile.Show()
    End Sub


    Private Sub CMD_PRINT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_PRINT.Click
        SetPrint.ShowDialog()
        ' Nonzero APP_CANCEL after the print setup dialog skips printing.
        If (APP_CANCEL <> 0) Then Exit Sub
        Call Print_Calc(Me)
    End Sub


    Private Sub CMD_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_SAVE.Click
        ' Any result other than "CANCEL" leads to saving under FILENAME and to the same title
        ' format as opening.
        If (File_IO(2, FILE_EXT, FILENAME, FORM_TITLE, 1) <> "CANCEL") Then
            Call Save_Data(FILENAME)
            Me.Text = "Pipe Fill Time - " + LCase(FILENAME) + "..."
        End If
    End Sub

    Private Sub COMP_DoubleClick(sender As Object, e As EventArgs) Handles COMP_FILL.DoubleClick, COMP_PIPE.DoubleClick
        ' One handler serves both lists through sender. A nonzero result from Comp_Edit leaves the
        ' results in place.
        If (Comp_Edit(sender, 1, 1) <> 0) Then Exit Sub
        Call Clear_Form()
    End Sub

    Private Sub COMP_CON_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles COMP_FILL.KeyPress
        If (Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Return) Then Call CK_Calc()
    End Sub

    Private Sub COMP_SEG_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles COMP_PIPE.KeyPress
        If (Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Return) Then Call CK_Calc()
    End Sub

    Private Sub DAT_EFF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_EFF.Enter
        Call Form_Got_Focus(DAT_EFF)
    End Sub

    Private Sub DAT_EFF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_EFF.KeyPress
        If (Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Return) Then Call CK_Calc()
    End Sub

    Private Sub DAT_P_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P.TextChanged
        ' While CK_SUPP is checked, every edit of the supply pressure is copied to DAT_PF with the
        ' same DEC(10) format.
        If (CK_SUPP.CheckState <> 0) Then DAT_PF.Text = Format$(CVal(DAT_P.Text), DEC(10).FORMAT_STR)
    End Sub

    Private Sub LST_EQ_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LST_EQ.SelectedIndexChanged
        ' The selected equipment becomes FV_EQ, which selects the fill connection values in
        ' Calculate, so a new choice clears the results.
        Call Clear_Form()
    End Sub

    Private Sub LST_EQ_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles LST_EQ.KeyPress
        If (Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Return) Then Call CK_Calc()
    End Sub

    Private Sub DAT_P_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_P.Enter
        Call Form_Got_Focus(DAT_P)
    End Sub

    Private Sub DAT_P_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_P.KeyPress
        If (Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Return) Then Call CK_Calc()
    End Sub

    Private Sub DAT_PF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PF.Enter
        Call Form_Got_Focus(DAT_PF)
    End Sub

    Private Sub DAT_PF_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles DAT_PF.KeyPress
        If (Form_Key_Press_Clear(Me, eventArgs, True) = Keys.Return) Then Call CK_Calc()
    End Sub

    Private Sub DAT_PI_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DAT_PI.Enter
        Call Form_Got_Focus(DAT_PI)
    End Sub

End Class
