Option Strict Off
Option Explicit On

Imports System.Math
Module FNCT_PUNCTURE
	
	''' <summary>
	''' Only CALCVAR "Q" does anything, setting Q = 1018.5 * D * P, so D = 0.5 and P = 20 give
	''' 10185; any other CALCVAR leaves all three arguments as they were passed.
	''' </summary>
	Public Sub Eq_Consumers(ByRef CALCVAR As String, ByRef Q As Single, ByRef D As Single, ByRef P As Single)
		
		'REF:   Gas Engineers Handbook, 4/49.  Original reference unknown.
		
		'UNITS: Q    Cu Ft/Day
		'       D    Ins D
		'       P    PSIA
		
		'Psuedo Constant And Used Variable Terms
		Const E As Single = 1018.5 'Gas Engineers Handbook, 4/49
		
		Select Case CALCVAR
			Case "Q" 'Orifice Flow
				Q = E * D * P
				
		End Select
		
	End Sub
	
	''' <summary>
	''' Results come back through the ByRef arguments. The return value is 1 for critical flow and 0
	''' for sub-critical flow. It is -1 when the P2 solve is given more flow than the opening can
	''' pass, and 0 with nothing changed when P1 is 0.
	''' </summary>
	Public Function Eq_Bean(ByRef CALCVAR As String, ByRef Q As Double, ByRef D As Single, ByVal P1 As Single, ByRef P2 As Single, ByRef TB As Single, ByRef PB As Single, ByRef TF As Single, ByRef SG As Single, ByRef CPCV As Single, ByRef SHAPE_X As Single) As Single
		
		'REF:   Gas Engineers Handbook, Industrial Press, 1969, Second Edition, Seventh Printing.
		'       3/47.  Equation from Radley, Meyer Petroleum, which itself is
		'       referenced to Coker, Flowing Gas Through Orifices and Chokes, 1.
		
		'EXP:   TX=530 Degree R and PX=14.65 PSIA.
		
		'UNITS: Q    Cu Ft/Day
		'       D    Inches
		'       T    Degree R
		'       P    PSIA
		
		'Equation Constants
		Dim EX As Single
		
		'Internal CALCULATION Variables
		Dim Q_CORR As Double
		Dim Y As Single
		
		'Pressure Ratio For Critical Flow
		Dim PR_CRIT As Single
		
		'Critical Flow Flag - 1 if flow is critical.
		Dim CRIT_FLG As Short
		
		'Generic Solver Variables
		Dim PHI_X As Single
		Dim IT As Short
		
		EX = 685.68 * D * D * TB / (PB * (SG * TF) ^ 0.5)
		' Critical pressure ratio from the heat-capacity ratio CPCV: CPCV = 1.3 gives (2 / 2.3) ^
		' 4.33, about 0.546, so P1 = 100 with P2 = 50 (ratio 0.5) counts as critical.
		PR_CRIT = (2 / (CPCV + 1)) ^ (CPCV / (CPCV - 1))
		
		'State Solve
		If P1 = 0 Then
			'Message
			Exit Function
		ElseIf P2 / P1 <= PR_CRIT Then
			CRIT_FLG = 1
		Else
			CRIT_FLG = 0
		End If
		
		'Sub-critical and critical flow use different Y terms
		If CRIT_FLG = 0 Then
			Y = 1 - 0.41 * (P1 - P2) / (P1 * CPCV)
		Else
			' Once the flow is choked, Y is fixed at the critical pressure drop: CPCV = 1.3 gives
			' 1 - 0.41 * 0.454 / 1.3, about 0.857.
			Y = 1 - 0.41 * (1 - PR_CRIT) / CPCV
			
		End If
		
		Select Case CALCVAR
			' Q scales with D squared, so D is the square root of Q over the flow that an opening
			' of unit diameter would pass.
			Case "D"
				
				'Compute EX without the diameter term
				EX = 685.68 * TB / (PB * (SG * TF) ^ 0.5)
				
				If CRIT_FLG <> 0 Then
					'Critical Flow
					D = (Q / (EX * Y * P1 * (1 - PR_CRIT) ^ 0.5 * SHAPE_X)) ^ 0.5
				Else
					'Sub-critical Flow
					D = (Q / (EX * Y * (P1 * P1 - P1 * P2) ^ 0.5 * SHAPE_X)) ^ 0.5
				End If
				
			Case "Q"
				
				If CRIT_FLG <> 0 Then
					' Critical flow ignores P2. Because (P1 * P1 - P1 * P2) ^ 0.5 equals P1 * (1 -
					' P2 / P1) ^ 0.5, both branches give the same flow at P2 = P1 * PR_CRIT.
					Q = EX * Y * P1 * (1 - PR_CRIT) ^ 0.5 * SHAPE_X
				Else
					Q = EX * Y * (P1 * P1 - P1 * P2) ^ 0.5 * SHAPE_X
				End If
				
			Case "E"
				
				If CRIT_FLG <> 0 Then
					SHAPE_X = Q / (EX * Y * P1 * (1 - PR_CRIT) ^ 0.5)
				Else
					SHAPE_X = Q / (EX * Y * (P1 * P1 - P1 * P2) ^ 0.5)
				End If
				
			Case "P2"
				'Solve For P2 Using A Fixed Point Methods App. Critical Flow Does Not Use
				'P2, So This Code Is Only Active In Sub Critical Flow Or It May Not Converge.
				
				' First Check Critical Flow State Given Q And Compute Q_CORR
				
				Y = 1 - 0.41 * (1 - PR_CRIT) / CPCV
				' This is the choked flow for this P1 and opening, the most it can pass. A larger
				' Q returns -1 with P2 untouched, and an exact match sets P2 to the critical
				' outlet pressure.
				Q_CORR = EX * Y * P1 * (1 - PR_CRIT) ^ 0.5 * SHAPE_X
				
				If Q_CORR < Q Then
					Eq_Bean = -1
					Exit Function
				ElseIf Q_CORR = Q Then
					Eq_Bean = 1
					P2 = P1 * PR_CRIT
					Exit Function
				End If
				
				' Guess PX in Subcritical Flow
				
				PHI_X = P1 * PR_CRIT
				IT = 0
				CRIT_FLG = 0
				
				Do
					
					' This equation can be put in an alternate form to be solved
					' by a fixed point method approach.
					
					Y = 1 - 0.41 * (P1 - PHI_X) / (P1 * CPCV)
					
					' Inverts the sub-critical equation for P2 with Y taken from the previous
					' estimate, starting from the critical outlet pressure. It stops when two
					' estimates differ by no more than P_TOL or after 100 updates, and keeps the
					' last P2 either way.
					P2 = (P1 ^ 2 - (Q / (EX * Y * SHAPE_X)) ^ 2) / P1
					
					If Not ((Abs(P2 - PHI_X) > P_TOL) And (IT < 100)) Then Exit Do
					
					PHI_X = P2
					
					IT = IT + 1
				Loop 
				
		End Select
		
		Eq_Bean = CRIT_FLG
		
	End Function
End Module
