Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Partial Friend Class CalcPipeFlow
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Builds the whole report in one pass of a single PrintPage event. Each section draws through
	''' the shared Do_* helpers and moves the shared vertical position PRINT_Y down by PRINT_LSPACE
	''' between blocks, and the exit path always sets HasMorePages to False. BASE_OK stays 1
	''' throughout and is passed to every helper.
	''' </summary>
	Public Sub Print_Handler(ByVal sender As Object, ByVal e As PrintPageEventArgs)
		
		Dim CNT As Short
		Dim TEXT1 As String
		Dim UNIT_FACT As Single
		Dim STR As String
		Dim COL As Short
		Dim BASE_OK, JT_OK As Short
		Dim RET As FNCT_PROP.BASE_PROP_OK
		
		Const TC_GAS_CPCV As Short = 11
		Dim DO_LOSS As Short
		
		Dim PIPE_SIZE As String
		
		
		TEXT1 = ""
		
		' APP_CANCEL and COL start at 0 so the status passed to Do_Print_Msg at the end is 0
		' unless a cancel changes it: -2 for a cancel noticed after drawing, -3 for Cancel chosen
		' in the error dialog.
		APP_CANCEL = 0
		COL = 0
		BASE_OK = 1
		SKIP_DATE = 0
		
		' The event arguments are kept in the shared PRINT_EVENT, which is the object the exit
		' block later sets HasMorePages on and the one Calc_Line_Height is given before any
		' drawing.
		PRINT_EVENT = e
		
		' STR holds the selected pressure unit text and UNIT_FACT holds its conversion factor.
		' Both are used below so that atmospheric pressures print in the same unit as the inlet
		' and outlet pressures.
		STR = UNIT_LST_PUS.Text
		UNIT_FACT = CSng(FNCT_CALCFACT.Calc_Fact("PUS", STR, 0))
		
		' From here on, any runtime error jumps to Over_Print. Retry re-executes the failing
		' statement, and Cancel leaves through Exit_Print.
		On Error GoTo Over_Print
		
		Calc_Line_Height(PRINT_EVENT)
		
		Do_Print_Title("Pipe Flow Calculation", LOCAL_TITLE, BASE_OK)
		
		Do_Print_Project(1, LOCAL_PROJECT, LOCAL_PREPARED, LOCAL_REVIEWED, BASE_OK)
		
		Do_Print_Filename(FILENAME, BASE_OK)
		Do_Print_Calc_Title(0, BASE_OK, "")
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_One_Line("Pipe Flow Equation", LST_METHOD.Text, BASE_OK, 0)
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		' The diameter label is built once with a two-space indent and passed as both label
		' arguments of Do_Print_Pipe.
		TEXT1 = "  " & Get_Print_Lbl(CALC_LBL_D.Text)
		
		Do_Print_Notes("Pipe Data - Segment Data...", 0, BASE_OK, 0)
		Do_Print_Pipe(DAT_LST_D.Text, "  Pipe Size/Type Code", TEXT1, UNIT_LST_DUS.Text, 1, 0, TEXT1, BASE_OK)
		
		Do_One_Line("  Length", DAT_L.Text & " " & UNIT_LST_LUS.Text, BASE_OK, 0)
		Do_One_Line("  Efficiency", DAT_E.Text & " " & UNIT_LST_EUS.Text, BASE_OK, 0)
		
		' The Roughness row is printed only while its label is enabled on the form, so the report
		' follows the current input state.
		If CALC_LBL_R.Enabled = True Then
			Do_One_Line("  Roughness", DAT_R.Text & " " & UNIT_LST_RUS.Text, BASE_OK, 0)
		End If
		
		Do_One_Line("  Flow Rate", DAT_Q.Text & " " & UNIT_LST_QUS.Text, BASE_OK, 0)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Notes("Pipe Data - End Conditions...", 0, BASE_OK, 0)
		
		Do_Three_Line("", "", "Inlet (Upstream) Values...", "", "Outlet (Downstream) Values...", "", BASE_OK)
		
		Do_Three_Line("  Pressure:", "", "", "  " & DAT_P1.Text & " " & STR, "", "  " & DAT_P2.Text & " " & STR, BASE_OK)
		
        ' Method 11 means the Z fields already hold atmospheric pressures, so they print under
        ' that caption. Any other method treats them as elevations and adds a second row with
        ' PATM1 and PATM2 divided by UNIT_FACT and labelled with STR.
        Select Case GP.PATM_METHOD
            Case 11
                Do_Three_Line("  Atmospheric Pressure:", "", "", "  " & DAT_Z1.Text & " " & UNIT_LST_ZUS.Text, "", "  " & DAT_Z2.Text & " " & UNIT_LST_ZUS.Text, BASE_OK)
            Case Else
                Do_Three_Line("  Elevation:", "", "", "  " & DAT_Z1.Text & " " & UNIT_LST_ZUS.Text, "", "  " & DAT_Z2.Text & " " & UNIT_LST_ZUS.Text, BASE_OK)
                Do_Three_Line("  Atmospheric Pressure:", "", "", "  " & VB.Format(PATM1 / UNIT_FACT, FNCT_DEC.DEC(10).FORMAT_STR) & " " & STR, "", "  " & VB.Format(PATM2 / UNIT_FACT, FNCT_DEC.DEC(10).FORMAT_STR) & " " & STR, BASE_OK)
        End Select
		
		
		
		Do_Three_Line("  Temperature:", "", "", "  " & DAT_T1.Text & " " & UNIT_LST_TUS.Text, "", "  " & DAT_T2.Text & " " & UNIT_LST_TUS.Text, BASE_OK)
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		
		Do_Print_Notes("Other Data...", 0, BASE_OK, 0)
		
		
		If COMP.Items.Count > 0 Then
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			Do_Print_Notes("  Additional Components...", 0, BASE_OK, 0)
			' Components are numbered from 1: the item at index 0 prints as "1) ...", and the
			' index at Count-1 prints as Count.
			For CNT = 0 To COMP.Items.Count - 1
				Do_Print_Notes("  " & VB.Format(CNT + 1, "") & ") " & COMP.Items.Item(CNT).ToString(), 0, BASE_OK, 0)
			Next CNT
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			Do_Print_Notes("  Total Equivalent Length Of The Additional Components = " & DAT_L_ADD.Text & " " & UNIT_LST_LUS.Text, 0, BASE_OK, 0)
		End If
		
		' The inside-diameter case is CALC_ITEM 0, matching the note "The Inside Diameter value
		' was calculated" below. Only in that case are the sizing material and allowable velocity
		' printed.
		If CALC_ITEM = 0 Then
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			Do_One_Line("  Pipe Material For Sizing", LST_SIZEGRP.Text, BASE_OK, 0)
			Do_One_Line("  Allowable Velocity", DAT_VEL_ALLOW.Text & " " & UNITS_VEL.Text, BASE_OK, 0)
		End If
		
		' The two compressibility factors are printed only while LBL_ZB is visible.
		If LBL_ZB.Visible = True Then
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			Do_One_Line("  Compressibility Factor (Base)", DAT_ZB.Text, BASE_OK, 0)
			Do_One_Line("  Compressibility Factor (Flowing)", DAT_ZF.Text, BASE_OK, 0)
		End If
		
		
		
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Do_Print_Notes("Heat Loss/Gain Data...", 0, BASE_OK, 0)
		JT_OK = 0
		' Here DO_LOSS comes from the item data of the heat method list. A nonzero value prints
		' each of the rows 11 to 16 whose label is enabled.
		DO_LOSS = FNCT_LIST.Get_List_Itemdata(LST_H_METHOD)
		
		Do_One_Line("  Heat Loss Or Gain Calculation Method", LST_H_METHOD.Text, BASE_OK, 0)
		
		If DO_LOSS <> 0 Then
			If LBL_11.Enabled = True Then
				Do_One_Line("  " & Get_Print_Lbl(LBL_11.Text), DAT_11.Text & " " & UNITS_11.Text, BASE_OK, 0)
			End If
			If LBL_12.Enabled = True Then
				' Rows 12 and 14 take their unit text from the fixed UNITS label when it is
				' enabled, and otherwise from the unit list.
				If UNITS_12.Enabled = True Then
					Do_One_Line("  " & Get_Print_Lbl(LBL_12.Text), DAT_12.Text & " " & UNITS_12.Text, BASE_OK, 0)
				Else
					Do_One_Line("  " & Get_Print_Lbl(LBL_12.Text), DAT_12.Text & " " & UNIT_LST_12.Text, BASE_OK, 0)
				End If
			End If
			If LBL_13.Enabled = True Then
				Do_One_Line("  " & Get_Print_Lbl(LBL_13.Text), DAT_13.Text & " " & UNITS_13.Text, BASE_OK, 0)
			End If
			If LBL_14.Enabled = True Then
				If UNITS_14.Enabled = True Then
					Do_One_Line("  " & Get_Print_Lbl(LBL_14.Text), DAT_14.Text & " " & UNITS_14.Text, BASE_OK, 0)
				Else
					Do_One_Line("  " & Get_Print_Lbl(LBL_14.Text), DAT_14.Text & " " & UNIT_LST_14.Text, BASE_OK, 0)
				End If
			End If
			If LBL_15.Enabled = True Then
				Do_One_Line("  " & Get_Print_Lbl(LBL_15.Text), DAT_15.Text & " " & UNITS_15.Text, BASE_OK, 0)
			End If
			If LBL_16.Enabled = True Then
				Do_One_Line("  " & Get_Print_Lbl(LBL_16.Text), DAT_16.Text & " " & UNITS_16.Text, BASE_OK, 0)
			End If
		End If
		
		' JT_OK is set only here, and it later decides whether the Joule-Thomson comment is
		' printed.
		If CK_JT.CheckState <> 0 Then
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			Do_Print_Notes("  Joule-Thomson Cooling Was Included", 0, BASE_OK, 0)
			JT_OK = 1
		End If
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Do_Print_Notes("Calculated Values...", 0, BASE_OK, 0)
		
		Do_One_Line("  Linear Pressure Drop", DAT_DP.Text, BASE_OK, 0)
		Do_One_Line("  Minimum/Maximum Velocity", DAT_VEL_MM.Text & " " & UNIT_LST_VELUS.Text, BASE_OK, 0)
		Do_One_Line("  Line Volume At Average Pressure", DAT_VOL.Text, BASE_OK, 0)
		Do_One_Line("  Average Pressure", DAT_PAVG.Text, BASE_OK, 0)
		
		If CALC_ITEM = 0 Then
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			Do_One_Line("  Selected Pipe Sizes", DAT_PIPESIZE.Text, BASE_OK, 0)
		End If
		
		' Every field of the local RET structure is assigned 1 or 0 before Print_Base_Props,
		' together with GP, PATM and ZF, prints the base property block.
		RET.PB = 1
		RET.TB = 1
		RET.V = 1
		RET.SG = 1
		RET.CPCV = 0
		RET.HV = 0
		RET.PRP = 1
		RET.PATM = 0
		RET.PATM_METHOD = 1
		RET.ZF = 0
		RET.Z_METHOD = 1
		
		Print_Base_Props(GP, RET, PATM, ZF, BASE_OK, 1)
		
		Do_Print_Notes_Title(BASE_OK)
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		' When CALC_DONE is 0, only the "Calculation Not Completed" note is printed, and the
		' solved-value notes and comments are skipped.
		If CALC_DONE <> 0 Then
			' Each CALC_ITEM from 0 to 6 names the unknown that was solved. Any other value prints
			' no line.
			Select Case CALC_ITEM
				Case 0
					Do_Print_Notes("The Inside Diameter value was calculated.", 0, BASE_OK, 0)
				Case 1
					Do_Print_Notes("The Length value was calculated.", 0, BASE_OK, 0)
				Case 2
					Do_Print_Notes("The Efficiency value was calculated.", 0, BASE_OK, 0)
				Case 3
					Do_Print_Notes("The Roughness value was calculated.", 0, BASE_OK, 0)
				Case 4
					Do_Print_Notes("The Flow Rate value was calculated.", 0, BASE_OK, 0)
				Case 5
					Do_Print_Notes("The Inlet (Upstream) Pressure value was calculated.", 0, BASE_OK, 0)
				Case 6
					Do_Print_Notes("The Outlet (Downstream) Pressure value was calculated.", 0, BASE_OK, 0)
			End Select
			
			If LBL_SONIC.Enabled = True Then
				PRINT_Y = PRINT_Y + PRINT_LSPACE
				Do_Print_Notes(LBL_SONIC.Text, 0, BASE_OK, 0)
			End If
			
			' DO_LOSS is recomputed here. It becomes 1 when the heat method text is not "None" or
			' when the Joule-Thomson check box is set, which is what the outlet-temperature note,
			' the temperature comment and the later reference rely on. If no calculation was done,
			' DO_LOSS keeps the list item data value from above.
			DO_LOSS = 0
			If LST_H_METHOD.Text <> "None" Then DO_LOSS = 1
			If CK_JT.CheckState <> 0 Then
				DO_LOSS = 1
			End If
			If DO_LOSS <> 0 Then
				Do_Print_Notes("The Outlet (Downstream) Temperature value was calculated.", 0, BASE_OK, 0)
			End If
			
			If IGNORED Then
				PRINT_Y = PRINT_Y + PRINT_LSPACE
				Do_Print_Notes("*** At Least One Calculation Violation Was Ignored ***", 0, BASE_OK, 0)
			End If
			
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			Do_Print_Notes("Comments:", 0, BASE_OK, 0)
			Do_Print_Notes("These calculations are only valid within the applicable range of the selected Pipe Flow Equation.", 0.1, BASE_OK, 0)
			
			If DO_LOSS <> 0 Then
				PRINT_Y = PRINT_Y + PRINT_LSPACE
				Do_Print_Notes("Temperature calculations are only valid within the applicabile range of the selected method.", 0.1, BASE_OK, 0)
			End If
			If JT_OK <> 0 Then
				PRINT_Y = PRINT_Y + PRINT_LSPACE
				Do_Print_Notes("Temperature calculations based on Joule-Thomson Cooling are approximate and only valid for high methane content natural gas.", 0.1, BASE_OK, 0)
			End If
			
			' When the diameter was solved (CALC_ITEM 0), the wording refers to the selected pipe
			' sizes. Otherwise it refers to the specified Pipe Size/Type Code.
			If CALC_ITEM <> 0 Then
				PIPE_SIZE = "larger of the Inside Diameter value of the specified Pipe Size/Type Code"
			Else
				PIPE_SIZE = "larger of the Inside Diameter value of the larger selected Pipe Size"
			End If
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			Do_Print_Notes("The Minimum Velocity value is based on the " & PIPE_SIZE & " and any attached components, and the Inlet Pressure and Average Temperature values.", 0.1, BASE_OK, 0)
			
			If CALC_ITEM <> 0 Then
				PIPE_SIZE = "smaller of the Inside Diameter value of the specified Pipe Size/Type Code"
			Else
				PIPE_SIZE = "smaller of the Inside Diameter value of the Smaller Selected Pipe"
			End If
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			Do_Print_Notes("The Maximum Velocity value is based on the " & PIPE_SIZE & " and any attached components, and the Outlet Pressure and Average Temperature values.", 0.1, BASE_OK, 0)
			
			If LBL_SONIC.Enabled = True Then
				PRINT_Y = PRINT_Y + PRINT_LSPACE
				Do_Print_Notes(LBL_SONIC.Text, 0.1, BASE_OK, 0)
			End If
			
			PRINT_Y = PRINT_Y + PRINT_LSPACE
			' Z_METHOD 0 and TC_GAS_CPCV (11) print nothing. Every other method adds the note
			' about using the average pressure.
			Select Case GP.Z_METHOD
				Case 0, TC_GAS_CPCV
				Case Else
					Do_Print_Notes("The Flowing Compressibility Factor value was calculated using the Average Pressure within the pipe.", 0.1, BASE_OK, 0)
			End Select
		Else
			Do_Print_Notes("*** Calculation Not Completed ***", 0, BASE_OK, 0)
		End If
		
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Do_Print_Notes("References:", 0, BASE_OK, 0)
		' The references are printed whether or not the calculation was completed. The pipe
		' equation reference is looked up by the item data of LST_METHOD.
		Do_Print_Notes("Atmospheric Pressure Method - " & FNCT_REF.Get_Patm_Eq_Ref(GP.PATM_METHOD), 0.1, BASE_OK, 0)
		Do_Print_Notes("Compressibility Factor Method - " & FNCT_REF.Get_Z_Eq_Ref(GP.Z_METHOD), 0.1, BASE_OK, 0)
		Do_Print_Notes("Pipe Flow Equation - " & FNCT_REF.Get_Pipe_Eq_Ref(FNCT_LIST.Get_List_Itemdata(LST_METHOD)), 0.1, BASE_OK, 0)
		If DO_LOSS <> 0 Then
			Do_Print_Notes("Temperature Calculation - Derived. See the Calculation Reference for documentation.", 0.1, BASE_OK, 0)
		End If
		
		
		PRINT_Y = PRINT_Y + PRINT_LSPACE
		Do_Print_Notes("Calculation Notes:", 0, BASE_OK, 0)
		Do_Print_Notes(LOCAL_NOTES, 0.1, BASE_OK, 0)
		
		' Because BASE_OK is 1 throughout, this call always receives -1.
		Do_Print_Prgm(-BASE_OK)
		
		
		' DoEvents lets pending window messages run before APP_CANCEL is tested, so a cancel
		' raised by an event handler during printing is seen here.
		System.Windows.Forms.Application.DoEvents()
		
		If APP_CANCEL = -1 Then
			COL = -2
		End If
		
' The normal end and a cancelled error both pass through this block. It marks the single page as
' the last one, closes the SetPrint form, turns off error trapping, clears the wait state and
' reports COL.
Exit_Print:
		PRINT_EVENT.HasMorePages = False
		My.Forms.SetPrint.Close()
		On Error GoTo 0
		Set_App_Wait(0)
		Do_Print_Msg(COL)
		Exit Sub
		
Over_Print:
		' Retry reaches the plain Resume, which re-runs the statement that failed, so a persistent
		' error brings the dialog back until Cancel is chosen.
		If MsgBox("Unknown Print Error.", MsgBoxStyle.RetryCancel Or MsgBoxStyle.Exclamation, "LantaNia Error...") = MsgBoxResult.Cancel Then
			APP_CANCEL = -1
			COL = -3
			Resume Exit_Print
		End If
		Resume
		
	End Sub
	
	''' <summary>
	''' Returns the form to an empty state. It blanks the inputs and project header text, resets
	''' both compressibility factors to 1, clears the components, calls Clear_Form, refreshes the
	''' diameter display and drops the file name and caption.
	''' </summary>
	Sub Clear_All()
		
		' CALC_OK is cleared first, so a later CK_Calc calls Clear_Form instead of recalculating
		' from blank inputs.
		CALC_OK = 0
		
        DAT_LST_D.Text = ""
        DAT_E.Text = ""
        DAT_L.Text = ""
        DAT_P1.Text = ""
        DAT_P2.Text = ""
        DAT_Q.Text = ""
        DAT_R.Text = ""
        DAT_T1.Text = ""
        DAT_T2.Text = ""
        DAT_VEL_ALLOW.Text = ""
        DAT_Z1.Text = ""
        DAT_Z2.Text = ""
        DAT_11.Text = ""
        DAT_12.Text = ""
        DAT_13.Text = ""
        DAT_14.Text = ""
        DAT_15.Text = ""
        DAT_16.Text = ""
        DAT_17.Text = ""
        DAT_18.Text = ""
        DAT_ZB.Text = "1"
        DAT_ZF.Text = "1"

        CK_JT.CheckState = 0

        Comp_Clear()

		LOCAL_TITLE = ""
		LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LOCAL_NOTES = ""

        Clear_Form()

        ' Passing 0 refreshes DAT_ID from the now blank pipe code while leaving the roughness
        ' field empty.
        Set_Diameter(0)
		
		
		FILENAME = ""
		Me.Text = "Pipe Flow..."
	End Sub
	
	
	''' <summary>
	''' Fills DAT_ID with the inside diameter of the entered pipe code. Find_D looks the code up,
	''' and the result is divided by the factor of the selected diameter unit. When R_OK is nonzero,
	''' DAT_R is also overwritten with the pipe's roughness converted by the roughness unit's
	''' factor. When CALC_ITEM is 0 the diameter is the unknown, so no lookup is made.
	''' </summary>
	Sub Set_Diameter(ByRef R_OK As Short)

		Dim duID, dER As Single
		
        If CALC_ITEM = 0 Then
            DAT_ID.Text = "*Not Found*"
        Else
            If FNCT_PROP.Find_D(DAT_LST_D.Text, duID, duID, duID, dER, 0, 0) Then
                DAT_ID.Text = VB.Format(duID / FNCT_CALCFACT.Calc_Fact("DUS", UNIT_LST_DUS.Text, 0), FNCT_DEC.DEC(1).FORMAT_STR) & " " & UNIT_LST_DUS.Text

                If R_OK Then
                    DAT_R.Text = VB.Format(dER / FNCT_CALCFACT.Calc_Fact("DUS", UNIT_LST_RUS.Text, 0), FNCT_DEC.DEC(11).FORMAT_STR)
                End If
            Else
                ' A failed lookup shows "*Not Found*" and leaves DAT_R unchanged.
                DAT_ID.Text = "*Not Found*"
            End If
        End If

    End Sub
	
	
	Sub Show_Selection(ByRef Index As Short)
	End Sub
	

    ''' <summary>
    ''' Switches the Z input pair to suit the atmospheric pressure method. Method 0 disables the
    ''' labels, text boxes and unit controls. Method 11 relabels them as inlet and outlet
    ''' atmospheric pressures with absolute pressure units. Any other method relabels them as
    ''' elevations with ZUS units.
    ''' </summary>
    Sub Set_Patm(ByRef PA_METHOD As Short)

        Dim Str_Z1 As String
        Dim SAVED_UNIT As Boolean

        Str_Z1 = UNIT_LST_ZUS.Text
        SAVED_UNIT = False
        ' SAVED_UNIT is true only when the label currently begins with "A". The texts assigned
        ' below begin with "Inlet", so once this method has run, method 11 picks the absolute unit
        ' that matches the pressure unit instead of reselecting the previous one.
        If VB.Left(LBL_Z1.Text, 1) = "A" Then SAVED_UNIT = True

        Select Case PA_METHOD
            Case 0
                LBL_Z1.Enabled = False
                DAT_Z1.Enabled = False
                UNIT_LST_ZUS.Enabled = False
                LBL_Z2.Enabled = False
                DAT_Z2.Enabled = False
                UNITS_Z.Enabled = False
            Case 11
                LBL_Z1.Text = "Inlet Atm Press:"
                LBL_Z1.Enabled = True
                DAT_Z1.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
                If SAVED_UNIT Then
                    FNCT_LIST.Set_List(UNIT_LST_ZUS, Str_Z1)
                Else
                    FNCT_LIST.Set_List(UNIT_LST_ZUS, FNCT_CALCFACT.Set_Pus_Abs(UNIT_LST_PUS.Text))
                End If
                LBL_Z2.Text = "Outlet Atm Press:"
                LBL_Z2.Enabled = True
                DAT_Z2.Enabled = True
                UNITS_Z.Enabled = True
            Case Else
                LBL_Z1.Text = "Inlet Elevation:"
                LBL_Z1.Enabled = True
                DAT_Z1.Enabled = True
                UNIT_LST_ZUS.Enabled = True
                FNCT_LIST.Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
                ' Elevation units are reloaded and the previously shown unit text is reselected in
                ' the new list.
                FNCT_LIST.Set_List(UNIT_LST_ZUS, Str_Z1)
                LBL_Z2.Text = "Outlet Elevation:"
                LBL_Z2.Enabled = True
                DAT_Z2.Enabled = True
                UNITS_Z.Enabled = True
        End Select

    End Sub

	
	''' <summary>
	''' Reruns the calculation through the Calculate button handler while CALC_OK is nonzero.
	''' Otherwise it only clears the results with Clear_Form.
	''' </summary>
	Sub CK_Calc()
		If CALC_OK Then
			Me.CMD_CALC_Click(CMD_CALC, New System.EventArgs())
		Else
			Clear_Form()
		End If
	End Sub
End Class
