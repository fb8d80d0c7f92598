Option Strict Off
Option Explicit On

''' <summary>
''' Estimates how far gas temperature moves toward ambient over a pipe segment, solving either the
''' outlet from the inlet or the inlet from the outlet. Calc_Pipe_T runs a fixed-point loop. Each
''' pass averages the known and trial temperatures, recomputes densities, heat capacity and
''' velocity, then asks Calc_T_Film, Calc_T_InsulSoil or Calc_T_U for the heat-transfer change. It
''' optionally adds the pressure-drop change from Calc_T_JT and forms the next trial. The three
''' heat-transfer functions share one form, Temp = TAMB + (T1 - TAMB) * exp(±AREA/WCP), and differ
''' only in how the coefficient inside AREA is built. Calc_T_Comp is a standalone compression-rise
''' formula.
''' </summary>
Module FNCT_CALC_T
	'********************************************************************************
	'* Function: Calc_T_Comp                                                        *
	'* Purpose : Computes temperature change due to compression                     *
	'*                                                                              *
	'* Notes: R   = compression ratio                                               *
	'*        T1  = gas temperature (deg R)                                         *
	'*        ET  = Average compr. factor across segment                            *
	'*        EA  = Compr. factor at upstream pressure P1                           *
	'*        K   = Cp/CV                                                           *
	'********************************************************************************
    Function Calc_T_Comp(ByRef T1 As Single, ByRef R As Single, ByRef K As Single, ByRef EA As Single, ByRef ET As Single) As Single

        Calc_T_Comp = 0.0#
        ' A zero K or EA would divide by zero, so the result stays 0 if either is zero.
        If K <> 0.0# And EA <> 0.0# Then
            ' The result is a rise, not a final temperature. Example: T1 = 520, R = 2, K = 1.4 and
            ' ET = EA give (K - 1)/K = 0.2857 and 2^0.2857 = 1.219, so the rise is 520 * 0.219,
            ' about 114.
            Calc_T_Comp = T1 * (R ^ ((K - 1) / K) - 1) * ET / EA
        End If

    End Function
    '**************************************************************
    '* Main Function: Calc_Pipe_T                               *
    '**************************************************************
	Sub Calc_Pipe_T(ByRef CALC_END As Short, ByRef CALC_METHOD As Short, ByRef CALC_JT As Short, ByVal PIPEQ As Single, ByRef PIPED As Single, ByRef PIPEL As Single, ByVal P1 As Single, ByVal P2 As Single, ByRef T_1 As Single, ByRef T_2 As Single, ByRef PB As Single, ByRef TB As Single, ByRef P1A As Single, ByRef P2A As Single, ByRef ZPAVE As Single, ByRef SG As Single, ByRef CPCV As Single, ByRef TAMB As Single, ByRef PARAM_1 As Single, ByRef PARAM_2 As Single, ByRef PARAM_3 As Single, ByRef PARAM_4 As Single, ByRef PARAM_5 As Single, ByRef PARAM_6 As Single, ByRef PARAM_7 As Single)
        Dim PIPEK As Single
        Dim PIPECP As Single
        Dim PIPEDensity As Single
        Dim PIPEDensity_BASE As Single
        Dim PIPEVELOCITY As Single
        Dim T_LAST As Single
        Dim T_CALC As Single
        Dim T_AVE As Single
        Dim T_KNOWN As Single
        Dim T_2_TRIAL As Single
        Dim ITER_CNT As Short
        Dim T_CH As Single
        Dim T_CH_JT As Single
        Dim T_RATIO As Single
        Dim P_AVE As Single

        'Initialize Variables
        If CALC_END <> 0 Then
            ' Nonzero CALC_END means T_2 is given and the inlet is solved for. The starting trial
            ' only seeds T_AVE: a known 520 gives a trial of 1040 and a first T_AVE of 780.
            T_KNOWN = T_2
            T_2_TRIAL = T_KNOWN * 2
        Else
            ' Zero CALC_END solves downstream from a known T_1; 520 gives a first trial of 260 and
            ' a first T_AVE of 390.
            T_KNOWN = T_1
            T_2_TRIAL = T_KNOWN / 2
        End If
        ' T_CALC is fixed before the loop and is the temperature every method decays from. Only
        ' the property estimates change between passes, and they are what the loop converges.
        T_CALC = FNCT_CALCFACT.Calc_T("R", "F", T_KNOWN)
        T_CH = 0.0#
        T_RATIO = 1.0#

        'Iterate on Temp change calcs to get temp estimate
        For ITER_CNT = 1 To 100
            T_LAST = T_2_TRIAL
            T_AVE = (T_KNOWN + T_LAST) / 2.0#
            PIPEDensity = Calc_Density((P1), (P2), SG, T_AVE, ZPAVE)
            ' The extra parentheses pass copies, so Calc_Density cannot alter P1, P2 or PB.
            ' Flowing density feeds the film correlation, while base density multiplies PIPEQ to
            ' form WCP inside the methods.
            PIPEDensity_BASE = Calc_Density((PB), (PB), SG, TB, 1)
            ' Depends only on CPCV and SG, so it is identical on every pass; CPCV must differ from
            ' 1 and SG from 0 for a finite value.
            PIPECP = 0.0687 * CPCV / ((CPCV - 1) * SG)
            PIPEK = 0.008166 * System.Math.Exp(0.001711 * T_AVE)
            P_AVE = Calc_Pave(P1, P2)
            ' Keeps a zero average pressure from reaching Calc_Velocity.
            If P_AVE = 0.0# Then P_AVE = 0.001
            PIPEVELOCITY = Calc_Velocity(PIPEQ, PIPED, PB, P_AVE, T_AVE, TB, ZPAVE, T_RATIO)

            'Apply the selected "dT" calculation method
            Select Case CALC_METHOD
                Case 1      'FILM
                    T_CH = Calc_T_Film(CALC_END, PIPEK, PIPECP, PIPEDensity, PIPEDensity_BASE, T_CALC, TAMB, PIPEQ, PIPED, PIPEL, PIPEVELOCITY)
                Case 3      'INSUL-SOIL
                    ' PARAM_6 becomes T_P, PARAM_1 T_I, PARAM_2 X_SOIL, and PARAM_3 to PARAM_5
                    ' become K_P, K_I and K_S.
                    T_CH = Calc_T_InsulSoil(CALC_END, PIPEK, PIPECP, PIPEDensity, PIPEDensity_BASE, T_CALC, TAMB, PIPEQ, PIPED, PIPEL, PIPEVELOCITY, PARAM_6, PARAM_1, PARAM_2, PARAM_3, PARAM_4, PARAM_5)
                Case 4      'OVERALL U
                    ' Here PARAM_1 is U, so the same slot means a different input under each
                    ' method.
                    T_CH = Calc_T_U(CALC_END, PIPECP, PIPEDensity_BASE, T_CALC, TAMB, PARAM_1, PIPEQ, PIPED, PIPEL)
                ' Any other code, 2 included, adds no heat-transfer change; only the JT term can
                ' still move the temperature.
                Case Else
                    T_CH = 0.0#
            End Select

            'Add in JT effect if defined
            T_CH_JT = 0.0#
            If CALC_JT <> 0 Then T_CH_JT = Calc_T_JT(P1, P2, P1A, P2A)
            If CALC_END <> 0 Then T_CH_JT = -T_CH_JT
            T_CH = T_CH + T_CH_JT

            'Adjust Downstream Pipe Temperature
            T_2_TRIAL = T_KNOWN + T_CH

            'End iteration if sufficient tolerance is met
            If System.Math.Abs(T_2_TRIAL - T_LAST) < T_TOL Then Exit For
        Next ITER_CNT

        'Return Pipe Inlet/Outlet Temperatures
        If CALC_END <> 0 Then
            ' Results go back through the ByRef T_1 and T_2. If all 100 passes end without meeting
            ' T_TOL, the last trial is returned the same way.
            T_1 = T_2_TRIAL
            T_2 = T_KNOWN
        Else
            T_1 = T_KNOWN
            T_2 = T_2_TRIAL
        End If

    End Sub
    '**************************************************************
    '* Function: Calc_T_JT                                      *
    '* Purpose : Computes temperature change due to JT effect   *
    '**************************************************************
    Function Calc_T_JT(ByVal P1 As Single, ByVal P2 As Single, ByRef P1_ATM As Single, ByRef P2_ATM As Single) As Single
        ' P1 and P2 gate the estimate and form the difference, while the divisor comes from the
        ' separate P1_ATM/P2_ATM pair. Example: P1 = 100, P2 = 90, P1_ATM = 7 and P2_ATM = 6 give
        ' (90 - 100)/6.5, about -1.54, a cooling. Any nonpositive input returns 0.
        Dim P_AVE_ATM As Single

        'Initialize the calculated temperature change due to JT effect ("0" is no change)
        Calc_T_JT = 0.0#

        'ONLY Calculate temperature change for JT if requested (Ver 5.0.28)
        If PREF(PREF_IDX_IGNORE_JT) <> 0 Then
            ' Any nonzero PREF(13) returns 0 with no estimate.
            Exit Function
        End If

        'Calculate the average pressure across the pipe segment (atmospheric units) 
        P_AVE_ATM = (P1_ATM + P2_ATM) / 2

        'Calculate the temperature change due to JT effect if both pressures are non-zero 
        'dTjt = [P2psia - P1psia] / MINjt  [see GC Ver 4.0 SRD]
        If P1 > 0.0# And P2 > 0.0# And P_AVE_ATM > 0.0# Then Calc_T_JT = (P2 - P1) / P_AVE_ATM

    End Function
    '**************************************************************
    '* Function: Calc_T_U                                       *
    '* Purpose : Computes temperature change based on OVERALL U *
    '**************************************************************
    Function Calc_T_U(ByRef CALC_END As Short, ByRef CP As Single, ByRef ROE As Single, ByRef T1 As Single, ByRef TAMB As Single, ByRef U As Single, ByRef PIPEQ As Single, ByRef PIPED As Single, ByRef PIPEL As Single) As Single
        ' Calc_Pipe_T passes base density as ROE, so WCP is PIPEQ * base density * CP, held in
        ' Double.
        Dim WCP As Double
        Dim AREA As Single
        Dim X As Single
        Dim Temp As Single
        Dim dT As Single

        'Initialize the calculated temperature change
        Calc_T_U = 0.0#

        'Assign Ambient Temp
        Temp = TAMB

        'Don't change temperature if no flow
        If PIPEQ = 0.0# Then Exit Function
        'Calculate the heat capacity (Btu/lb Deg R) & the Area (ft^2) of the pipe
        WCP = PIPEQ * ROE * CP
        ' U is used directly as the coefficient; a zero U gives exp(0) = 1 and no change.
        AREA = 3.141592654 * U * PIPED * PIPEL / 12.0#

        'calculate the exponent (negative when calculating from the upstream end)
        X = AREA / WCP
        ' A negative exponent decays the gas toward TAMB along the flow, and solving back from the
        ' outlet uses the positive one to undo that decay. Example: TAMB = 500, T1 = 560 and X =
        ' -0.5 give exp = 0.607, Temp = 536.4 and a return of -23.6.
        If CALC_END = 0 Then X = -X

        'Calculate Exit Temp & compare with ambient
        Temp = Temp + (T1 - Temp) * System.Math.Exp(X)

        'Return the temp delta across the segment
        Calc_T_U = Temp - T1

    End Function
    '*******************************************************************************
    '* Function: Calc_T_Film                                                     *
    '* Purpose : Computes dT based on Lawrence Berkeley Lab correlation for Film *
    '*           heat transfer coeff.                                            *
    '*                                                                           *
    '*******************************************************************************
	Function Calc_T_Film(ByRef CALC_END As Short, ByRef K As Single, ByRef CP As Single, ByRef ROE As Single, ByRef ROE_BASE As Single, ByRef T1 As Single, ByRef TAMB As Single, ByRef PIPEQ As Single, ByRef PIPED As Single, ByRef PIPEL As Single, ByRef PIPEVEL As Single) As Single
        Dim WCP As Double
        Dim TC As Single
        Dim X As Single
        Dim AREA As Single
        Dim Temp As Single
        Dim R As Single
        Dim dT As Single

        'Initialize the calculated temperature change
        Calc_T_Film = 0.0#

        'calculate total pipe & soil heat transfer coeff (Btu/hr ft^2 Deg R)
        'If TC exists, calc dT
        If PIPEQ <> 0.0# Then
            If PIPEVEL <> 0.0# Then
                'Ver 4.1 - Calculate Velocity for JT   (Ver 5.0.28)
                TC = 1.0# / (16.6 * CP * (ROE * PIPEVEL) ^ (0.8) / PIPED ^ (0.2))
                ' R equals 16.6*CP*(ROE*PIPEVEL)^0.8 / PIPED^0.2, built with flowing density, and
                ' it serves as the surface coefficient in AREA.
                R = 1.0# / TC
            Else
                Exit Function
            End If

            'Calculate the heat capacity (Btu/lb Deg R) & the Area (ft^2) of the pipe
            WCP = PIPEQ * ROE_BASE * CP
            ' A negative PIPEQ passes the nonzero check and makes WCP negative, which reverses the
            ' sign of the exponent.
            AREA = 3.141592654 * R * PIPED * PIPEL / 12.0#

            'calculate the exponent (negative when calculating from the upstream end)
            X = AREA / WCP
            If CALC_END = 0 Then X = -X

            'Calculate Exit Temp & compare with ambient
            Temp = TAMB + (T1 - TAMB) * System.Math.Exp(X)

            dT = Temp - T1
            Calc_T_Film = dT
        End If

    End Function
	'**********************************************************************************
	'* Function: Calc_T_InsulSoil                                                   *
	'* Purpose : Computes dT based on   Lawrence Berkeley Lab correlations for Pipe *
	'*           heat transfer through layers:                                      *
	'*    - Insulation                                                              *
	'*    - Internal Soil                                                           *
	'*    - Soil                                                                    *
	'*        (using Gas and ambient temperatures & soil thermal cond.)             *
	'**********************************************************************************
    Function Calc_T_InsulSoil(ByRef CALC_END As Short, ByRef K As Single, ByRef CP As Single, ByRef ROE As Single, ByRef ROE_BASE As Single, ByRef T1 As Single, ByRef TAMB As Single, ByRef PIPEQ As Single, ByRef PIPED As Single, ByRef PIPEL As Single, ByRef PIPEVEL As Single, ByRef T_P As Single, ByRef T_I As Single, ByRef X_SOIL As Single, ByRef K_P As Single, ByRef K_I As Single, ByRef K_S As Single) As Single
        ' Resistances are stacked in series. The layer terms ln(outer/inner)/k are summed and
        ' scaled by PIPED/24, which is half the diameter with the same /12 used in AREA. That sum
        ' is added to the film resistance R, and TC is the reciprocal of the total.
        Dim D_P As Single
        Dim D_I As Single
        Dim D_S As Single
        Dim R_P As Single
        Dim R_I As Single
        Dim R_S As Single
        Dim R_PIS As Single
        Dim TC As Single
        Dim WCP As Double
        Dim X As Single
        Dim AREA As Single
        Dim Temp As Single
        Dim R As Single
        Dim dT As Single

        'Initialize the calculated temperature change
        Calc_T_InsulSoil = 0.0#

        'Use ambient temp for this calculation unless there is no heat loss
        Temp = TAMB

        'Check that the pipe is valid & there is flow
        If PIPED <= 0.0# Then Exit Function
        ' A zero or negative diameter, flow or length returns 0 before any logarithm or division
        ' by PIPED.
        If PIPEQ <= 0.0# Then Exit Function
        If PIPEL <= 0.0# Then Exit Function

        'Calculate the ratio of pipe diameter to pipe+primary insulation
        D_P = PIPED + 2.0# * T_P
        ' Each layer adds ln(outer/inner)/conductivity, and a conductivity of zero or less drops
        ' that layer. Example: PIPED = 4 and T_P = 1 give D_P = 6, and ln(1.5) = 0.405 is divided
        ' by K_P.
        If K_P > 0.0# Then
            R_P = System.Math.Log(D_P / PIPED) / K_P
        Else
            R_P = 0.0#
        End If

        'Calculate the ratio of the internal soil diameter to the P+PI
        D_I = D_P + 2.0# * T_I
        If K_I > 0.0# Then
            R_I = System.Math.Log(D_I / D_P) / K_I
        Else
            R_I = 0.0#
        End If

        'Calculate the ratio of the soil diameter to the P+PI+SI diameters
        D_S = X_SOIL * D_P
        ' X_SOIL scales D_P, not D_I, and the floor at D_I keeps the soil log at or above zero.
        ' Example: X_SOIL = 3 and D_P = 6 give 18, which is raised to 22 when D_I = 22, so R_S is
        ' 0.
        If D_S < D_I Then D_S = D_I
        If K_S > 0.0# Then
            R_S = System.Math.Log(D_S / D_I) / K_S
        Else
            R_S = 0.0#
        End If

        'Determine the effective resistance of the soil & insulation
        R_PIS = PIPED / 24.0# * (R_P + R_I + R_S)

        'calculate the internal heat transfer coeff. (Btu/hr ft^2 Deg R)
        If PIPEVEL > 0.0# Then
            'Ver 4.1 - Calculate Velocity for JT (Ver 5.0.28)
            R = 1.0# / (16.6 * CP * (ROE * PIPEVEL) ^ (0.8) / PIPED ^ (0.2))
        Else
            ' Unlike Calc_T_Film, R here is the correlation's reciprocal, a resistance. If R and
            ' every layer are zero, TC is infinite, and when solving from the upstream end the gas
            ' leaves at TAMB.
            R = 0.0#
        End If

        'Calculate TC by adding the resistances of internal coating & soil system
        TC = 1.0# / (R + R_PIS)

        'calculate the heat capacity (Btu/lb Deg R) & the AREA (ft^2) of the pipe
        WCP = System.Math.Abs(PIPEQ) * ROE_BASE * CP
        AREA = 3.141592654 * TC * PIPED * PIPEL / 12.0#

        'calculate the exponent (negative when calculating from the upstream end)
        X = AREA / WCP
        If CALC_END = 0 Then X = -X

        'Calculate Exit Temp & compare with ambient
        Temp = TAMB + (T1 - TAMB) * System.Math.Exp(X)

        dT = Temp - T1
        Calc_T_InsulSoil = dT

    End Function
End Module
