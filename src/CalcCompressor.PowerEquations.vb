Option Strict Off
Option Explicit On

Partial Friend Class CalcCompressor
	Inherits System.Windows.Forms.Form


	''' <summary>
	''' Solves the isentropic power equation for whichever of HP, Q, E, P1 or P2 calc_var names, and
	''' writes the answer back through its ByRef argument. Returns 0 normally, or -1 when absolute
	''' suction pressure is not positive for the direct cases.
	''' </summary>
	Function Calc_Comp_Theoretic_Isentropic(ByRef calc_var As String, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef TF As Single, ByRef E As Single, ByRef HP As Single, ByRef ZF As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG As Single, ByRef CPCV As Single, ByRef PATM As Single, ByRef z_method As Short, ByRef prp As String) As Short
		Dim rat As Single
		Dim p1a As Single
		Dim p2a As Single
		Dim exp_hp As Single
		Dim p1_old As Single
		Dim F As Short
		Dim roe As Single
		Calc_Comp_Theoretic_Isentropic = 0
		' Gauge inputs become absolute by adding PATM. Every formula below works on p1a and p2a,
		' and the P1 and P2 results are turned back into gauge by subtracting PATM.
		p1a = P1 + PATM
		p2a = P2 + PATM
		
		' The ratio needs both pressures, so the P1 and P2 cases skip it and skip the zero-suction
		' guard, since their own pressure is the unknown.
		Select Case calc_var
			Case "P1", "P2"
			Case Else
				If p1a > 0 Then
					rat = p2a / p1a
				Else
					Calc_Comp_Theoretic_Isentropic = - 1
					Exit Function
				End If
		End Select
		
		Select Case calc_var
			Case "E"
				E = 1
		End Select
		
		' exp_hp is k/(k-1). For CPCV = 1.3 it is 1.3/0.3 ≈ 4.333, so rat^(1/exp_hp) is
		' rat^0.2308.
		exp_hp = CPCV / (CPCV - 1)
		
		Select Case calc_var
			Case "HP"
				' Worked case: P1 = 100, P2 = 300 and PATM = 14.7 give rat = 314.7/114.7 ≈ 2.744,
				' and with exp_hp ≈ 4.333 the bracket rat^(1/exp_hp) - 1 is about 0.262. HP is
				' linear in Q and ZF and inversely proportional to E.
				HP = CSng(0.00007278 * Q * (PB * TF * ZF) / (TB * E) * exp_hp * (rat ^ (1 / exp_hp) - 1))
			Case "Q"
				' The HP expression rearranged for Q, so a ratio of exactly 1 makes the divisor
				' zero.
				Q = HP / (0.00007278 * (PB * TF * ZF) / (TB * E) * exp_hp * (rat ^ (1 / exp_hp) - 1))
			Case "E"
				E = CSng(0.00007278 * Q * (PB * TF * ZF) / (TB * HP) * exp_hp * (rat ^ (1 / exp_hp) - 1))
			Case "P1"
				p1_old = 0 'starting guess (graphing, could do this a much better way, but will do for now)
				For F = 1 To 10
					' Inverts the HP equation for the ratio: the power term divided by exp_hp,
					' plus 1, raised to exp_hp gives p2a/p1a. Dividing p2a by that gives absolute
					' suction pressure at the current ZF.
					p1a = CSng(p2a / (HP * TB * E / (0.00007278 * Q * PB * TF * ZF) * (1 / exp_hp) + 1) ^ exp_hp)
					If Math.Abs(p1a - p1_old) < P_TOL Then
						Exit For
					End If
					' ZF depends on suction pressure, so it is recomputed at the new p1a and the
					' ratio is solved again on the next pass. At most 10 passes run, with the
					' early exit tested against p1_old, and a non-positive ZF is replaced by 1.
					ZF = Calc_ZF(z_method, p1a, PATM, PB, TB, SG, TF, prp, roe, 1, 0, 1)
					If ZF <= 0 Then ZF = 1
				Next F
				P1 = p1a - PATM
			Case "P2"
				' Direct inverse for discharge: the same bracket raised to exp_hp multiplies p1a,
				' using the ZF passed in, with no refresh.
				P2 = CSng(p1a * (HP * TB * E / (0.00007278 * Q * PB * TF * ZF) * (1 / exp_hp) + 1) ^ exp_hp - PATM)
		End Select
		
ExitSub: 
	End Function
	
	
	''' <summary>
	''' Rule-of-thumb model with the same calc_var choices and absolute-pressure handling as the isentropic
	''' solver. P1 and P2 are found by a refining grid search, and -2 is returned when a search
	''' finds no bracketing point.
	''' </summary>
	Function Calc_Comp_ROT(ByRef CALC_VAR As String, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef TF As Single, ByRef E As Single, ByRef HP As Single, ByRef PB As Single, ByRef TB As Single, ByRef CPCV As Single, ByRef PATM As Single, ByRef PRP As String) As Short
		
		Dim p1a, p2a, ratio, HPA, p_base, p2_delta As Single
		Dim HPdiff As Single
		Dim epsd As Single
		Dim F1, F2 As Short
		Dim cnt As Short
		
		Calc_Comp_ROT = 0
		p1a = P1 + PATM
		p2a = P2 + PATM
		Select Case CALC_VAR
			Case "P1", "P2"
			Case Else
				If p1a > 0 Then
					ratio = p2a / p1a
				Else
					Calc_Comp_ROT = - 1
					Exit Function
				End If
				' epsd grows with suction pressure: p1a = 100 gives 0.022, and the factor
				' ratio/(ratio+ratio*epsd) reduces to 1/(1+epsd) ≈ 0.978.
				epsd = 0.022 * p1a / 100 'value of ert from analysis
		End Select
		
		Select Case CALC_VAR
			
			Case "HP"
				' Power rises with log10 of the ratio and is divided by (0.97 - 0.03*ratio), which
				' reaches zero at a ratio of about 32.3 and turns negative above it.
				HP = CSng(0.000024 * Q * (PB * TF) / (14.73 * TB) * (ratio / (ratio + ratio * epsd)) * (5.16 + 124.0# * Log10(ratio)) / (0.97 - 0.03 * ratio) / E)
			Case "Q"
				Q = HP / (0.000024 * (PB * TF) / (14.73 * TB) * (ratio / (ratio + ratio * epsd)) * (5.16 + 124.0# * Log10(ratio)) / (0.97 - 0.03 * ratio) / E)
			Case "E"
				E = CSng(0.000024 * Q * (PB * TF) / (14.73 * TB) * (ratio / (ratio + ratio * epsd)) * (5.16 + 124.0# * Log10(ratio)) / (0.97 - 0.03 * ratio) / HP)
				
			Case "P1" 'go down
				' Suction is found by scanning 11 points upward from p_base in steps of p2_delta.
				' As p1a rises, the ratio and the required power fall, so the first point whose
				' power is at or below HP brackets the answer.
				cnt = 0
				' The first step is a tenth of gauge P2. For P2 = 900 the first grid is 0.0001,
				' 90.0001, up to 900.0001.
				p2_delta = P2 / 10
				p_base = 0.0001
				
				' Set_App_Wait(-1) and Set_App_Wait(0) bracket the search, and every exit path of
				' this case reaches the closing call after LOOPEXIT1.
				Call Set_App_Wait(-1)
				Do 
					F2 = 0
					cnt = cnt + 1
					For F1 = 0 To 10
						p1a = p_base + p2_delta * F1
						ratio = p2a / p1a
						epsd = 0.022 * p1a / 100
						HPA = CSng(0.000024 * Q * (PB * TF) / (14.73 * TB) * (ratio / (ratio + ratio * epsd)) * (5.16 + 124.0# * Log10(ratio)) / (0.97 - 0.03 * ratio) / E)
						' A negative result, at a ratio above about 32.3, is forced to 10^16 so
						' that point counts as needing too much power and the scan moves on.
						If HPA < 0 Then HPA = 10 ^ 16
						If HPA <= HP Then
							HPdiff = HPA - HP
							If Math.Abs(HPdiff) < 0.1 Then 'good enough
								F2 = 1
							Else
								' On a miss the scan restarts one step below the bracketing point
								' with a step ten times smaller, for example 90 becomes 9, so each
								' round adds a decimal of resolution.
								p_base = p1a - p2_delta
								p2_delta = p2_delta / 10
								F2 = - 1
							End If
						End If
						If F2 <> 0 Then GoTo LOOPEXIT2
					Next F1
LOOPEXIT2: 
					' F2 is 1 when within 0.1 of HP, -1 to refine again, and 0 when no grid point
					' reached HP. The 0 case jumps past the assignment and leaves P1 unchanged.
					If F2 = - 1 Then
					Else
						If F2 = 0 Then
							Calc_Comp_ROT = - 2
							GoTo LOOPEXIT1
						Else
							Exit Do
						End If
					End If
				Loop 
				P1 = p1a - PATM
LOOPEXIT1: 
				
				
				Call Set_App_Wait(0)
			Case "P2"
				' The discharge search starts at p1a and steps by 9.9*p1a, so the first grid
				' reaches a ratio of 100. For p1a = 100 it covers 1090 to 10000.
				p2_delta = (100 * p1a - p1a) / 10
				p_base = p1a
				Call Set_App_Wait(-1)
				
				Do 
					F2 = 0
					For F1 = 1 To 10
						p2a = p_base + p2_delta * F1
						ratio = p2a / p1a
						epsd = 0.022 * p1a / 100
						HPA = CSng(0.000024 * Q * (PB * TF) / (14.73 * TB) * (ratio / (ratio + ratio * epsd)) * (5.16 + 124.0# * Log10(ratio)) / (0.97 - 0.03 * ratio) / E)
						' Power rises with discharge pressure, so the first point at or above HP
						' brackets the answer. The refine-by-ten rule from the suction search
						' applies here too.
						If HPA >= HP Then
							HPdiff = HPA - HP
							If Math.Abs(HPdiff) < 0.1 Then 'good enough
								F2 = 1
							Else
								p_base = p2a - p2_delta
								p2_delta = p2_delta / 10
								F2 = - 1
							End If
						Else
							' cnt counts grid points that fall short of HP across all rounds of
							' this search.
							cnt = cnt + 1
						End If
						If F2 <> 0 Then GoTo LOOPEXIT4
					Next F1
LOOPEXIT4: 
					If F2 = - 1 Then
					Else
						If F2 = 0 Then
							Calc_Comp_ROT = - 2
							GoTo LOOPEXIT3
						Else
							Exit Do
						End If
					End If
				Loop 
				P2 = p2a - PATM
LOOPEXIT3: 
				
				
				
				Call Set_App_Wait(0)
		End Select
		
	End Function
	
	''' <summary>
	''' Polytropic version of the isentropic solver with the same inputs and return codes. Because
	''' exp_hp carries E, solving for efficiency must iterate, and -3 is returned when that
	''' iteration does not settle within 10 passes.
	''' </summary>
	Function Calc_Comp_Theoretic_Polytropic(ByRef calc_var As String, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef TF As Single, ByRef E As Single, ByRef HP As Single, ByRef ZF As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG As Single, ByRef CPCV As Single, ByRef PATM As Single, ByRef z_method As Short, ByRef prp As String) As Short
		Dim rat As Single
		Dim p1a As Single
		Dim p2a As Single
		Dim exp_hp As Single
		Dim p1_old As Single
		Dim F As Short
		Dim roe, eprev As Single
		Dim DONE As Short
		
		Calc_Comp_Theoretic_Polytropic = 0
		p1a = P1 + PATM
		p2a = P2 + PATM
		
		Select Case calc_var
			Case "P1", "P2"
			Case Else
				If p1a > 0 Then
					rat = p2a / p1a
				Else
					Calc_Comp_Theoretic_Polytropic = - 1
					Exit Function
				End If
		End Select
		
		Select Case calc_var
			Case "E"
				' E = 1 is the starting guess for the efficiency iteration, since exp_hp below is
				' built from E.
				E = 1
		End Select
		
		' With CPCV = 1.3 and E = 0.8, exp_hp = 4.333 × 0.8 ≈ 3.467.
		exp_hp = CPCV / (CPCV - 1) * E
		
		Select Case calc_var
			Case "HP"
				HP = CSng(7.253000000000001E-05 * Q * (PB * TF * ZF) / (TB * E) * exp_hp * (rat ^ (1 / exp_hp) - 1))
			Case "Q"
				Q = HP / (7.253000000000001E-05 * (PB * TF * ZF) / (TB * E) * exp_hp * (rat ^ (1 / exp_hp) - 1))
			Case "E"
				DONE = 0
				' Fixed-point iteration: each pass computes E from the current exp_hp, then
				' rebuilds exp_hp from the new E. It stops when two successive values differ by
				' less than 0.001.
				For F = 1 To 10
					eprev = E
					E = CSng(7.253000000000001E-05 * Q * (PB * TF * ZF) / (TB * HP) * exp_hp * (rat ^ (1 / exp_hp) - 1))
					If Math.Abs(eprev - E) < 0.001 Then
						DONE = 1
						Exit For
					End If
					exp_hp = CPCV / (CPCV - 1) * E
				Next F
				If DONE = 0 Then Calc_Comp_Theoretic_Polytropic = - 3
			Case "P1"
				p1_old = 0 'starting guess (graphing, could do this a much better way, but will do for now)
				For F = 1 To 10
					p1a = CSng(p2a / (HP * TB * E / (7.253000000000001E-05 * Q * PB * TF * ZF) * (1 / exp_hp) + 1) ^ exp_hp)
					If Math.Abs(p1a - p1_old) < P_TOL Then
						Exit For
					End If
					' As in the isentropic solver, ZF is refreshed at each new suction estimate,
					' and a non-positive value falls back to 1.
					ZF = Calc_ZF(z_method, p1a, PATM, GP.PB, GP.TB, GP.SG, TF, GP.PRP, roe, 1, 0, 1)
					If ZF <= 0 Then ZF = 1
				Next F
				P1 = p1a - PATM
			Case "P2"
				P2 = CSng(p1a * (HP * GP.TB * E / (7.253000000000001E-05 * Q * GP.PB * TF * ZF) * (1 / exp_hp) + 1) ^ exp_hp - PATM)
		End Select
		
ExitSub: 
	End Function
	
	' For when we get rid of the Comp form
	Sub Clear_All()
		' Resets the calculated flag, every input field and the case title, project, preparer,
		' reviewer and notes, then clears results through Clear_Form and empties FILENAME and the
		' caption.
		CALC_OK = 0
		DAT_Q.Text = ""
		DAT_PIN.Text = ""
		DAT_POUT.Text = ""
		DAT_TIN.Text = ""
		DAT_Z.Text = ""
		DAT_E.Text = ""
		DAT_POWER.Text = ""
		DAT_FR.Text = ""
		DAT_C1.Text = ""
		DAT_C2.Text = ""
		DAT_C3.Text = ""
		
		LOCAL_TITLE = ""
		LOCAL_PROJECT = ""
		LOCAL_PREPARED = ""
		LOCAL_REVIEWED = ""
		LOCAL_NOTES = ""
		Call Clear_Form()
		
		FILENAME = ""
		Me.Text = "Compressor Values..."
	End Sub
	
	''' <summary>
	''' Switches the Z field, by PA_METHOD, between atmospheric-pressure entry (11), elevation entry
	''' (any other non-zero value) or disabled (0).
	''' </summary>
	Public Sub Set_Patm(ByRef PA_METHOD As Short)
		
        Dim UNIT_LIST As String
        Dim GET_FLAG As Short
		
		UNIT_LIST = UNIT_LST_ZUS.Text
		GET_FLAG = 0
		' A label starting with "A" means the field was already in atmospheric-pressure mode, so
		' case 11 keeps the unit that was selected.
		If Strings.Left(LBL_Z.Text, 1) = "A" Then GET_FLAG = 1
		
		Select Case PA_METHOD
			Case 0 'Atmospheric Pressure Method Not Requested, disable the feature
				LBL_Z.Enabled = False
				DAT_Z.Enabled = False
				UNIT_LST_ZUS.Enabled = False
			Case 11 'Direct Atmospheric Pressure Request
				LBL_Z.Text = "Atm Pressure:"
				LBL_Z.Enabled = True
				DAT_Z.Enabled = True
				UNIT_LST_ZUS.Enabled = True
				Call Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
				If GET_FLAG Then
					Call Set_List(UNIT_LST_ZUS, UNIT_LIST)
				Else
					' Coming from another mode, the absolute unit is taken from Set_Pus_Abs of the
					' selected gauge pressure unit.
					Call Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS.Text))
				End If
			Case Else 'All other atmospheric requests are based on Elevation
				LBL_Z.Text = "Elevation:"
				LBL_Z.Enabled = True
				DAT_Z.Enabled = True
				UNIT_LST_ZUS.Enabled = True
				Call Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
				' After the list is rebuilt for elevation, the previously selected unit text is
				' selected again.
				Call Set_List(UNIT_LST_ZUS, UNIT_LIST)
		End Select
		
	End Sub
	
	Public Sub CK_Calc()
		' When CALC_OK is set the calculation reruns through the Calculate button handler;
		' otherwise results are only cleared with Clear_Form.
		If CALC_OK Then
			' Calculate the Value 
			Call CMD_CALC_Click(CMD_CALC, New System.EventArgs())
		Else
			Call Clear_Form()
		End If
	End Sub
	
	''' <summary>
	''' Earlier rule-of-thumb variant that also takes ZF. Its suction search recomputes ZF at every grid
	''' point, while its discharge search uses the ZF passed in; return codes match Calc_Comp_ROT.
	''' </summary>
	Function Calc_Comp_ROT_old(ByRef CALC_VAR As String, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef TF As Single, ByRef E As Single, ByRef HP As Single, ByRef ZF As Single, ByRef PB As Single, ByRef TB As Single, ByRef CPCV As Single, ByRef PATM As Single, ByRef Calc_Z As Short, ByRef PRP As String) As Short
		
		Dim ct As Short
		Dim p1a, p2a, ratio, HPA, ert, p_base, p2_delta As Single
		Dim F1, F2 As Short
		Dim roe, HPdiff As Single
		
		Calc_Comp_ROT_old = 0
		p1a = P1 + PATM
		p2a = P2 + PATM
		Select Case CALC_VAR
			Case "P1", "P2"
			Case Else
				If p1a > 0 Then
					ratio = p2a / p1a
				Else
					Calc_Comp_ROT_old = - 1
					Exit Function
				End If
				ert = 0.022 * p1a / 100
		End Select
		
		Select Case CALC_VAR
			Case "HP"
				HP = CSng(0.000024 * Q * (PB * TF * ZF) / (14.73 * TB) * (ratio / (ratio + ratio * ert)) * (5.16 + 124.0# * Log10(ratio)) / (0.97 - 0.03 * ratio) / E)
			Case "Q"
				Q = HP / (0.000024 * (PB * TF * ZF) / (14.73 * TB) * (ratio / (ratio + ratio * ert)) * (5.16 + 124.0# * Log10(ratio)) / (0.97 - 0.03 * ratio) / E)
			Case "E"
				E = CSng(0.000024 * Q * (PB * TF * ZF) / (14.73 * TB) * (ratio / (ratio + ratio * ert)) * (5.16 + 124.0# * Log10(ratio)) / (0.97 - 0.03 * ratio) / HP)
			Case "P1" 'go down
				ct = 0
				p2_delta = P2 / 10
				p_base = 0.0001
				Call Set_App_Wait(-1)
				Do 
					F2 = 0
					ct = ct + 1
					For F1 = 0 To 10
						p1a = p_base + p2_delta * F1
						ratio = p2a / p1a
						ert = 0.022 * p1a / 100
						' ZF is refreshed per grid point because it depends on the trial suction
						' pressure, and non-positive values fall back to 1.
						ZF = Calc_ZF(Calc_Z, p1a, PATM, GP.PB, GP.TB, GP.SG, TF, GP.PRP, roe, 1, 0, 1)
						If ZF <= 0 Then ZF = 1
						HPA = CSng(0.000024 * Q * (PB * TF * ZF) / (14.73 * TB) * (ratio / (ratio + ratio * ert)) * (5.16 + 124.0# * Log10(ratio)) / (0.97 - 0.03 * ratio) / E)
						If HPA < 0 Then HPA = 10 ^ 16
						If HPA <= HP Then
							HPdiff = HPA - HP
							If Math.Abs(HPdiff) < 0.1 Then 'good enough
								F2 = 1
							Else
								p_base = p1a - p2_delta
								p2_delta = p2_delta / 10
								F2 = - 1
							End If
						End If
						If F2 <> 0 Then GoTo LOOPEXIT2
					Next F1
LOOPEXIT2: 
					If F2 = - 1 Then
					Else
						If F2 = 0 Then
							Calc_Comp_ROT_old = - 2
							GoTo LOOPEXIT1
						Else
							Exit Do
						End If
					End If
				Loop 
				P1 = p1a - PATM
LOOPEXIT1: 
				
				
				Call Set_App_Wait(0)
			Case "P2"
				p2_delta = (100 * p1a - p1a) / 10
				p_base = p1a
				Call Set_App_Wait(-1)
				
				Do 
					F2 = 0
					For F1 = 1 To 10
						p2a = p_base + p2_delta * F1
						ratio = p2a / p1a
						ert = 0.022 * p1a / 100
						HPA = CSng(0.000024 * Q * (PB * TF * ZF) / (14.73 * TB) * (ratio / (ratio + ratio * ert)) * (5.16 + 124.0# * Log10(ratio)) / (0.97 - 0.03 * ratio) / E)
						If HPA >= HP Then
							HPdiff = HPA - HP
							If Math.Abs(HPdiff) < 0.1 Then 'good enough
								F2 = 1
							Else
								p_base = p2a - p2_delta
								p2_delta = p2_delta / 10
								F2 = - 1
							End If
						Else
							ct = ct + 1
						End If
						If F2 <> 0 Then GoTo LOOPEXIT4
					Next F1
LOOPEXIT4: 
					If F2 = - 1 Then
					Else
						If F2 = 0 Then
							If ct > 1000 Then Calc_Comp_ROT_old = - 2
							GoTo LOOPEXIT3
						Else
							Exit Do
						End If
					End If
				Loop 
				P2 = p2a - PATM
LOOPEXIT3: 
				
				
				
				Call Set_App_Wait(0)
		End Select
		
	End Function
	
	
	
	' Supporting Functions
	Private Sub UNIT_LST_KeyPress(ByRef Index As Short, ByRef KeyAscii As Short)
		
	End Sub
	
	Private Sub UNIT_LST_EUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_EUS.SelectedIndexChanged
		
		' Copies the selected unit text onto the UNITS_C1 label.
		UNITS_C1.Text = UNIT_LST_EUS.Text
		
	End Sub
	
	Private Sub UNIT_LST_EUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_EUS.KeyPress
		' 13 is the carriage-return key code, so Enter in this list, as in each unit list below,
		' triggers CK_Calc.
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			Call CK_Calc()
		End If
	End Sub
	
	Private Sub UNIT_LST_FUEL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_FUEL.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			Call CK_Calc()
		End If
	End Sub
	
	Private Sub UNIT_LST_POWER_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_POWER.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			Call CK_Calc()
		End If
	End Sub
	
	Private Sub UNIT_LST_PUS_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UNIT_LST_PUS.SelectedIndexChanged
		
		' The UNITS_POUT label follows the shared pressure unit list.
		UNITS_POUT.Text = UNIT_LST_PUS.Text
		
	End Sub
	
	Private Sub UNIT_LST_PUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_PUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			Call CK_Calc()
		End If
	End Sub
	
	Private Sub UNIT_LST_QUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_QUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			Call CK_Calc()
		End If
	End Sub
	
	Private Sub UNIT_LST_TUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_TUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			Call CK_Calc()
		End If
	End Sub
	
	Private Sub UNIT_LST_ZUS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles UNIT_LST_ZUS.KeyPress
		If Form_Key_Press_Clear(Me, eventArgs, True) = 13 Then
			Call CK_Calc()
		End If
	End Sub
	
	''' <summary>
	''' Loads a saved case in fixed order: a header, eleven numbers for the input fields, seven unit
	''' lines, the solved-for item, the method, the GP block, then the title, project, preparer,
	''' reviewer and notes.
	''' </summary>
	Public Sub Get_GC60(ByRef DATAFILE As String, ByVal verno As Short)
		Dim NF, ptmethod As Short
		Dim GDAT As Short
		Dim DUMMY_STR As String
		DUMMY_STR = ""
		
		' With On Error Resume Next, a short or malformed file does not stop loading; a failed
		' read is skipped and later reads carry on.
		On Error Resume Next
		' CALC_OK is cleared so CK_Calc clears results instead of recalculating until it is set
		' again.
		CALC_OK = False
		NF = FreeFile()
		FileOpen(NF, DATAFILE, OpenMode.Input)
		'get the temperature fuel factor and other stuff
		Input(NF, DUMMY_STR)
		
		Dim tempA As Single
		Input(NF, tempA)
		DAT_Q.Text = Format(tempA, "0.##########")
		
		Input(NF, tempA)
		DAT_PIN.Text = Format(tempA, "0.##########")
		
		Input(NF, tempA)
		DAT_POUT.Text = Format(tempA, "0.##########")
		
		Input(NF, tempA)
		DAT_TIN.Text = Format(tempA, "0.##########")
		
		Input(NF, tempA)
		DAT_Z.Text = Format(tempA, "0.##########")
		
		Input(NF, tempA)
		DAT_E.Text = Format(tempA, "0.##########")
		
		Input(NF, tempA)
		DAT_POWER.Text = Format(tempA, "0.##########")
		
		Input(NF, tempA)
		DAT_FR.Text = Format(tempA, "0.##########")
		
		Input(NF, tempA)
		DAT_C1.Text = Format(tempA, "0.##########")
		
		Input(NF, tempA)
		DAT_C2.Text = Format(tempA, "0.##########")
		
		Input(NF, tempA)
		DAT_C3.Text = Format(tempA, "0.##########")
		
		DAT_PIN.Tag = "12.6"
		DAT_POUT.Tag = "12.6"
		DAT_TIN.Tag = "12.6"
		DAT_Q.Tag = "12.9"
		DAT_Z.Tag = "12.8"
		DAT_E.Tag = "12.9"
		DAT_POWER.Tag = "12.9"
		DAT_FR.Tag = "12.9"
		DAT_C1.Tag = "12.9"
		DAT_C2.Tag = "12.9"
		DAT_C3.Tag = "12.9"
		
		' Each unit name is a whole line, read with LineInput and selected by its text in the
		' matching list.
		DUMMY_STR = LineInput(NF)
        Call Set_List(UNIT_LST_QUS, DUMMY_STR)

        DUMMY_STR = LineInput(NF)
        Call Set_List(UNIT_LST_PUS, DUMMY_STR)

        DUMMY_STR = LineInput(NF)
        Call Set_List(UNIT_LST_TUS, DUMMY_STR)

        DUMMY_STR = LineInput(NF)
        Call Set_List(UNIT_LST_EUS, DUMMY_STR)

        DUMMY_STR = LineInput(NF)
        Call Set_List(UNIT_LST_POWER, DUMMY_STR)

        DUMMY_STR = LineInput(NF)
        Call Set_List(UNIT_LST_FUEL, DUMMY_STR)

        ' The seventh unit line stays in DUMMY_STR and is applied to UNIT_LST_ZUS only after
        ' Set_Patm has rebuilt that list.
        DUMMY_STR = LineInput(NF)

        Input(NF, CALC_ITEM)
		
		'Set the CALCULATE AND STANDARD FLAGS AND returns the allowed units for the next value that was flagged...
		Select Case CALC_ITEM
			' CALC_ITEM codes 0, 1, 2, 5 and 6 mark flow, suction, discharge, efficiency or power
			' as the solved value; other codes select nothing.
			Case 0
                Call Calc_Click(CALC_LBL_Q, DAT_Q)
            Case 1
                Call Calc_Click(CALC_LBL_PIN, DAT_PIN)
            Case 2
                Call Calc_Click(CALC_LBL_POUT, DAT_POUT)
            Case 5
                Call Calc_Click(CALC_LBL_E, DAT_E)
            Case 6
                Call Calc_Click(CALC_LBL_POWER, DAT_POWER)
        End Select
		
		Input(NF, GDAT)
        Call Set_List_Itemdata(LST_METHOD, GDAT)
		' Files with a version above 60 pass 1 to Read_GP_GC60, and older files pass 0.
		If verno > 60 Then
			Call Read_GP_GC60(NF, GP, 1)
		Else
			Call Read_GP_GC60(NF, GP, 0)
		End If
		
		' Set_Patm must follow the GP read, since its mode comes from GP.PATM_METHOD.
		ptmethod = GP.PATM_METHOD
		Call Set_Patm(ptmethod)
		
		LOCAL_TITLE = LineInput(NF)
		LOCAL_PROJECT = LineInput(NF)
		LOCAL_PREPARED = LineInput(NF)
		LOCAL_REVIEWED = LineInput(NF)
		' Notes are read last through CalcNotes.Notes_IO, which takes the open file number.
		LOCAL_NOTES = CalcNotes.Notes_IO(NF)
		
		FileClose(NF)
		On Error GoTo 0
		
		' Applied after FileClose because Set_Patm has to rebuild UNIT_LST_ZUS for the loaded
		' pressure method before a unit can be selected in it.
		Call Set_List(UNIT_LST_ZUS, DUMMY_STR)
		
		' This form isn't pre-loaded, so this could be a dilemma?
		Call Clear_Form()
		
	End Sub
	
	Private Sub CalcCompressor_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
		' Focus starts on the method list when the form appears.
		LST_METHOD.Focus()
	End Sub
	
	''' <summary>
	''' Dispatches a saved file by its version tag. Returns 1 after loading, 0 on CANCEL, and -1 for
	''' an unknown tag without reading the file.
	''' </summary>
	Public Function File_Router(ByVal filename As String, ByVal ver_str As String) As Short
		
		File_Router = 0
		
		Select Case ver_str
			Case "GC50_CMP"
				Call Get_GC50(filename)
			Case "GC60_CMP"
				Call Get_GC60(filename, 60)
			' The current VER_NO tag loads with version 61, which makes Get_GC60 pass 1 to
			' Read_GP_GC60.
			Case VER_NO
				Call Get_GC60(filename, 61)
			Case "CANCEL"
				Exit Function
			Case Else
				File_Router = -1
				Exit Function
		End Select
		
		File_Router = 1
		
	End Function
End Class
