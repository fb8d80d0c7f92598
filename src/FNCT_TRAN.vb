Option Strict Off
Option Explicit On

Imports System.Math

Partial Module FNCT_TRAN

    Public CALC_CANCEL As Short

    ''' <summary>
    ''' Returns a resistance for one pipe segment, based on the equation chosen by EQ. EXQ is ByRef,
    ''' so the flow exponent picked for that equation is written back to the caller; for EQ other
    ''' than 0 or 1 it is left as passed.
    ''' </summary>
    Public Function Calc_R(ByRef EQ As Short, ByRef TB As Single, ByRef PB As Single, ByRef U As Single, ByRef D As Single, ByRef E As Single, ByRef SG As Single, ByRef TF As Single, ByRef L As Single, ByRef EXQ As Single) As Single
        'This function calculates the transfer function for a pipe segment.
        Dim STD As Single
        Dim A_COEF As Double
        '28-May-99 Modified EQ=1 Q_Inc function...

        Select Case EQ
            Case 0 'Universal Flow Equation...
                STD = 2.5
                EXQ = 2.0
                A_COEF = 0.013 '(=.01 base or 0.12 sch)
            Case 1 'Panhandle A Equation...

                STD = 2.667 '(=2.566 original)
                EXQ = 1.7985611 '(=1.8519 original)
                ' Transmission term: the base temperature/pressure ratio with a viscosity
                ' correction, times diameter and efficiency, all raised to EXQ, then divided by
                ' gravity, flowing temperature and length. Taking the reciprocal on the next line
                ' turns it into a resistance, so doubling L doubles the returned value.
                Calc_R = (664.3 * TB / (PB * U ^ 0.111)) ^ EXQ * (D ^ 2.667 * E) ^ EXQ / (SG ^ 0.8 * TF * L)
                Calc_R = 1 / Calc_R
            Case Else
        End Select

    End Function

    ''' <summary>
    ''' Simulates transient flow along a chain of segments. It first builds a steady profile from
    ''' the inlet pressure and the first demand. It then steps through time with a step size derived
    ''' from a Courant-type ratio. In each step it extrapolates a guess and refines the inlet flow,
    ''' the outlet pressure and each interior node's pressure and flow by Newton iteration. The text
    ''' report goes to OUT_TXT and one plot point per node per printed step goes to
    ''' PLOT_DAT(1..PLOT_IDX). All arrays are used from index 1.
    ''' </summary>
    Public Function Calc_Wylie_Tran_Org(ByRef SEG_CNT As Short, ByRef ST() As String, ByRef D_1() As Single, ByRef L() As Single, ByRef E() As Single, ByRef Z1() As Single, ByRef Z2() As Single, ByRef P1 As Single, ByRef TF As Single, ByRef T_MAX As Single, ByRef T_CNT As Short, ByRef Q_INC() As Double, ByRef T_INC() As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG As Single, ByRef U As Single, ByRef Calc_Z As Short, ByRef PRP As String, ByRef PATM_METHOD As Short, ByRef OUT_TXT As String, ByRef QU As Single, ByRef QUS As String, ByRef PU As Single, ByRef PUS As String, ByRef LU As Single, ByRef LUS As String, ByVal DSPLY_INC As Short, ByRef PLOT_DAT() As PLOT_DATA, ByRef PLOT_IDX As Integer, ByRef PLOT_STEP As Integer, ByRef TIMEUS As String, ByRef EQ As Short, ByRef IGNORED As Short) As Short
        'This function calculates unsteady (transient) flow in a pipe system.
        Dim N_NODE As Short
        Dim FLD, ROE As Single
        Dim T_PER, STDY_FLG As Short
        Dim T As Single = 0
        Dim DT As Single = 1
        Dim L_TOT As Double = 0
        Dim N_CNT As Short
        Dim T_IDX As Short = 1
        Dim MAX_ITER As Short = 30
        Dim FNUM As Short
        Dim ZF, EPS, CN_MAX, Q_TOL, P_TOL As Single
        Dim MAX_CORR As Short
        Dim I, K, J As Integer
        Dim NSUB() As Short
        Dim FF(), ELEV() As Single
        Dim C, R_GAS, M_FACT As Single
        Dim P_NEW(), P_OLD() As Single
        Dim Q_OLD(), Q_NEW() As Double
        Dim S_EL(), E_S() As Single
        Dim S_FCT As Single
        Dim R_FR(), B_CF() As Single
        Dim N_BEG, N_DIV As Short
        Dim V_RAT, T_RAT, Q_RAT, H_TRM, CN As Single
        Dim CN_SEG() As Single
        Dim DQ As Double
        Dim DP, CORR As Single
        Dim N_CORR As Short
        Dim Q_PRD() As Double
        Dim A1, A2 As Double
        Dim A3 As Single
        Dim F1, F1_Q, F2, F2_P As Double
        Dim N_FST, J_NXT As Short
        Dim F2_Q, F1_P As Double
        Dim CONV As Short
        Dim ERR_CD As Short = 0
        OUT_TXT = ""
        Dim PATM() As Single
        Dim NODE_CNT As Short
        Dim P_ABS, G_ACC As Single
        Dim SUB_CNT As Integer
        Dim Q_T() As Double
        Dim Q_FCT, T_PRD As Single
        Dim Q_RT() As Single
        Dim Q_STDY, P_STDY As Short
        Dim STEP_CNT As Integer
        Dim HDR_TXT As String = ""
        STEP_CNT = 0
        PLOT_STEP = 0
        PLOT_IDX = 0
        Dim PLOT_MAX, PLOT_INC As Integer
        Dim T_FCT As Single
        Dim OUT_DIR, OUT_FILE As String
        Dim DIA() As Single

        ' T_FCT is multiplied into T only when time is displayed; it is the reciprocal of the
        ' factor returned for the chosen time unit.
        T_FCT = 1.0 / FNCT_CALCFACT.Calc_Fact("TIMESUS", TIMEUS, 0)
        ' Paired with Set_App_Wait(0) on exit; once the output file is open, every path,
        ' including solver failures and exceptions, resets it.
        FNCT_APP.Set_App_Wait(-1)
        NODE_CNT = SEG_CNT + 1
        ReDim PATM(NODE_CNT)
        ReDim ELEV(NODE_CNT)
        ' Initial plot capacity. For example, 3 segments and 5 periods give 4 * 5 * 10 = 200
        ' points. The capacity grows when the index reaches PLOT_MAX.
        PLOT_INC = CInt(NODE_CNT) * T_CNT * 10
        PLOT_MAX = PLOT_INC
        ReDim PLOT_DAT(PLOT_MAX)
        ' Each node gets the atmospheric pressure at its own elevation. Node 1 uses the upstream
        ' elevation of segment 1, and node I+1 uses the downstream elevation Z2(I). Gauge results
        ' are later recovered by subtracting these values.
        PATM(1) = FNCT_PATM.Calc_Patm(Z1(1), Z1(1), PATM_METHOD)
        ELEV(1) = Z1(1)
        For I = 1 To SEG_CNT
            ELEV(I + 1) = Z2(I)
            PATM(I + 1) = FNCT_PATM.Calc_Patm(Z2(I), Z2(I), PATM_METHOD)
        Next I
        ' The inlet gauge pressure is made absolute. It stays the fixed inlet boundary value for
        ' the whole run.
        P_ABS = P1 + PATM(1)
        Q_TOL = 0.01
        P_TOL = 0.01
        EPS = P_ABS * P_TOL * 0.01
        EPS = 0.03
        ' CN_MAX caps the Courant multiplier used to size DT. MAX_CORR is the number of
        ' predictor/corrector passes per time step.
        CN_MAX = 50
        MAX_CORR = 30
        OUT_DIR = "\CFILES\WYLIE\"
        OUT_FILE = OUT_DIR & "GC_TEST.OUT"
        ' Output mode creates or truncates the file, and the directory must already exist or
        ' FileOpen throws. The handle is closed when the function exits.
        FNUM = FreeFile()
        FileOpen(FNUM, OUT_FILE, OpenMode.Output)
        Try
        ReDim DIA(SEG_CNT)
        ReDim NSUB(SEG_CNT)
        ReDim FF(SEG_CNT)
        SUB_CNT = 0
        ' Each segment is one reach (NSUB = 1) with a fixed friction factor of 0.014. SUB_CNT
        ' therefore equals SEG_CNT, and the node arrays below are sized beyond the N_NODE entries
        ' actually used.
        For I = 1 To SEG_CNT
            NSUB(I) = 1
            SUB_CNT = SUB_CNT + NSUB(I)
            FF(I) = 0.014
            DIA(I) = D_1(I)
        Next I
        ReDim Q_OLD(SEG_CNT + SUB_CNT)
        ReDim Q_NEW(SEG_CNT + SUB_CNT)
        ReDim Q_PRD(SEG_CNT + SUB_CNT)
        ReDim P_OLD(SEG_CNT + SUB_CNT + 1)
        ReDim P_NEW(SEG_CNT + SUB_CNT + 1)
        ReDim CN_SEG(SEG_CNT)
        ReDim Q_T(T_CNT)
        ReDim Q_RT(T_CNT)
        Q_FCT = 1.0 / FNCT_CALCFACT.Calc_Fact("QUS", "MMCFD", 0)
        ' Demands are converted to the MMCFD basis. Q_RT(I-1) is the demand slope between period
        ' starts. For example, 10 at T_INC = 0 and 20 at T_INC = 3600 give Q_RT(1) = 10/3600.
        ' Consecutive T_INC values must differ. Q_RT(T_CNT) is never assigned and stays 0.
        For I = 1 To T_CNT
            Q_T(I) = Q_INC(I) * Q_FCT
            If I > 1 Then
                Q_RT(I - 1) = (Q_T(I) - Q_T(I - 1)) / (T_INC(I) - T_INC(I - 1))
            End If
        Next I
        G_ACC = 32.2
        R_GAS = 1716
        ' Converts MMCFD at base conditions to mass flow in slugs per second. Base density is SG *
        ' PB * 144 / (R_GAS * TB), times 1e6 ft³ per day, divided by 86400 s per day.
        M_FACT = SG * PB * 144.0 * 1000000.0 / (86400.0 * R_GAS * TB)
        ZF = 1
        ' Isothermal wave speed sqrt(ZF * R_GAS * TF / SG), evaluated left to right. For example,
        ' ZF = 1, SG = 0.6 and TF = 520 give sqrt(1,487,200), about 1219.5 ft/s.
        C = (ZF * R_GAS / SG * TF) ^ 0.5
        ' At the inlet, pressure is held at P_ABS and flow starts at the first demand.
        P_NEW(1) = P_ABS
        P_OLD(1) = P_ABS
        Q_OLD(1) = Q_T(1)
        Q_NEW(1) = Q_T(1)
        ReDim S_EL(SEG_CNT)
        ReDim E_S(SEG_CNT)
        ReDim R_FR(SEG_CNT)
        ReDim B_CF(SEG_CNT)

' Rebuilds the segment coefficients and a steady pressure profile carrying the current inlet flow.
' The code also jumps back here when every node is found steady.
RESTART:
        N_CNT = 0
        L_TOT = 0
        For J = 1 To SEG_CNT
            L_TOT = L_TOT + L(J)
            If Calc_Z <> 0 Then
                ' The Z factor is taken at the segment's upstream pressure, and a nonpositive
                ' result falls back to 1. After this loop, C holds the value from the last
                ' segment.
                ZF = FNCT_ZF.Calc_ZF(Calc_Z, P_OLD(J), PATM(J), PB, TB, SG, TF, PRP, ROE, IGNORED, 0, 1)
                If ZF <= 0 Then ZF = 1
                C = (ZF * R_GAS / SG * TF) ^ 0.5
            End If
            ' S_EL is the elevation term 2g·Δz/C² per reach. S_FCT = (e^s - 1)/s tends to 1 as s
            ' goes to 0, so tiny s uses 1 rather than dividing by almost zero. For example, Δz =
            ' 100 ft and C = 1219.5 give s ≈ 0.00433 and S_FCT ≈ 1.0022.
            S_EL(J) = 2.0 * G_ACC * (ELEV(J + 1) - ELEV(J)) / C ^ 2 / NSUB(J)
            E_S(J) = Exp(S_EL(J))
            S_FCT = 1
            If Abs(S_EL(J)) > 0.0001 Then S_FCT = (E_S(J) - 1.0) / S_EL(J)
            ' Friction coefficient in squared-pressure form. It divides by (πD²/4)²·D, and
            ' M_FACT/144 makes MMCFD flows consistent with pressures in psi.
            R_FR(J) = 0.25 * FF(J) * C * C * L(J) / NSUB(J) * S_FCT / (0.7854 ^ 2 * DIA(J) ^ 5) * (M_FACT / 144.0) ^ 2
            ' B_CF = C/A times the flow conversion. It turns a flow change into a pressure change,
            ' as in C·Δm/A.
            B_CF(J) = C / (0.7854 * DIA(J) * DIA(J)) * M_FACT / 144.0
            N_BEG = N_CNT + 1
            N_CNT = N_CNT + NSUB(J)
            ' Steady profile: every node carries the inlet flow, and P(I+1) = sqrt((P(I)² -
            ' 4·R·Q²)/e^s). The 4 matches the node equations, where R multiplies (Q_a + Q_b)·|Q_a
            ' + Q_b| = 4Q² when the flows are equal. If friction exceeds P(I)², the square root
            ' gives NaN.
            For I = N_BEG To N_CNT
                Q_OLD(I + 1) = Q_OLD(1)
                Q_NEW(I + 1) = Q_OLD(I + 1)
                P_OLD(I + 1) = ((P_OLD(I) ^ 2 - R_FR(J) * 4.0 * Q_OLD(1) ^ 2) / E_S(J)) ^ 0.5
                P_NEW(I + 1) = P_OLD(I + 1)
            Next I
        Next J

        ' After a steady-state restart, the header is skipped and stepping resumes. The step is
        ' printed when Get_Is_Whole returns nonzero for the step count and display increment.
        If STDY_FLG <> 0 Then
            If FNCT_CALC.Get_Is_Whole(STEP_CNT, DSPLY_INC) <> 0 Then GoTo PRINT_STEP
            GoTo NEXT_STEP
        End If

        N_NODE = N_CNT + 1
        N_DIV = CShort(N_CNT / 5)
        ' FLD = fL/(2D) for the whole line, using segment 1's friction and diameter. It feeds only
        ' the time-step estimate.
        FLD = 0.5 * FF(1) * L_TOT / DIA(1)
        HDR_TXT = HDR_TXT & FNCT_PRINT.LINEFEED
        HDR_TXT = HDR_TXT & "System Summary..." & FNCT_PRINT.LINEFEED
        HDR_TXT = HDR_TXT & FNCT_PRINT.LINEFEED
        HDR_TXT = HDR_TXT & vbTab & "Pipe Count = " & Format(SEG_CNT) & FNCT_PRINT.LINEFEED
        HDR_TXT = HDR_TXT & vbTab & "Node/Junction Count = " & Format(NODE_CNT) & FNCT_PRINT.LINEFEED
        HDR_TXT = HDR_TXT & FNCT_PRINT.LINEFEED
        HDR_TXT = HDR_TXT & vbTab & "Total Pipe Length = " & Format(L_TOT / LU, "0.00") & " " & LUS & FNCT_PRINT.LINEFEED
        HDR_TXT = HDR_TXT & vbTab & "Time Period Count = " & Format(T_CNT) & FNCT_PRINT.LINEFEED
        HDR_TXT = HDR_TXT & FNCT_PRINT.LINEFEED
        HDR_TXT = HDR_TXT & vbTab & "Starting Supply/Inlet Pressure = " & Format(P1 / PU, "0.00") & " " & PUS & FNCT_PRINT.LINEFEED
        HDR_TXT = HDR_TXT & vbTab & "Starting Demand/Outlet Flow Pressure = " & Format(Q_INC(1) / QU, "0.000") & " " & QUS & FNCT_PRINT.LINEFEED
        HDR_TXT = HDR_TXT & FNCT_PRINT.LINEFEED
        HDR_TXT = HDR_TXT & "Steady/Intial State Results..." & FNCT_PRINT.LINEFEED
        HDR_TXT = HDR_TXT & FNCT_PRINT.LINEFEED
        HDR_TXT = HDR_TXT & "Time Step = 0, T = " & Format(T * T_FCT, "0.0") & " " & TIMEUS & FNCT_PRINT.LINEFEED
        HDR_TXT = HDR_TXT & vbTab & "   Node" & vbTab & vbTab & "P, " & PUS & vbTab & vbTab & "Q, " & QUS & FNCT_PRINT.LINEFEED
        ' The initial state is written into HDR_TXT, so it sits at the top of the report once
        ' CALC_DONE puts HDR_TXT in front of OUT_TXT.
        PLOT_STEP = PLOT_STEP + 1
        For I = 1 To N_NODE
            PLOT_IDX = PLOT_IDX + 1
            If PLOT_IDX = PLOT_MAX Then
                PLOT_MAX = PLOT_MAX + PLOT_INC
                ReDim Preserve PLOT_DAT(PLOT_MAX)
            End If
            With PLOT_DAT(PLOT_IDX)
                .T = T
                ' Plotted pressure is gauge: absolute pressure minus the node's atmospheric
                ' pressure, divided by PU. Flow is converted back from MMCFD through QU * Q_FCT.
                .P = (P_NEW(I) - PATM(I)) / PU
                .Q = Q_NEW(I) / (QU * Q_FCT)
                .E = ELEV(I)
            End With
            HDR_TXT = HDR_TXT & vbTab & "   " & Format(I) & vbTab & vbTab & Format((P_NEW(I) - PATM(I)) / PU, "0.00") & vbTab & vbTab & Format(Q_NEW(I) / (QU * Q_FCT), "0.000") & FNCT_PRINT.LINEFEED
        Next I
        HDR_TXT = HDR_TXT & FNCT_PRINT.LINEFEED
        HDR_TXT = HDR_TXT & FNCT_PRINT.LINEFEED
        HDR_TXT = HDR_TXT & "Unsteady/Transient State Results..." & FNCT_PRINT.LINEFEED
        HDR_TXT = HDR_TXT & FNCT_PRINT.LINEFEED
        HDR_TXT = HDR_TXT & "Time Step Display Increment = " & Format(DSPLY_INC) & FNCT_PRINT.LINEFEED
        ' Skips the PRINT_STEP block, because the initial state has already been recorded.
        GoTo NEXT_STEP

' Reached from the bottom of the time loop or after a steady restart. It then falls through into
' NEXT_STEP, so stepping continues after printing.
PRINT_STEP:
        OUT_TXT = OUT_TXT & FNCT_PRINT.LINEFEED
        OUT_TXT = OUT_TXT & "Time Step = " & Format(PLOT_STEP) & ", T = " & Format(T * T_FCT, "0.0") & " " & TIMEUS & FNCT_PRINT.LINEFEED
        OUT_TXT = OUT_TXT & vbTab & "   Node" & vbTab & vbTab & "P, " & PUS & vbTab & vbTab & "Q, " & QUS & FNCT_PRINT.LINEFEED
        PLOT_STEP = PLOT_STEP + 1
        For I = 1 To N_NODE
            PLOT_IDX = PLOT_IDX + 1
            If PLOT_IDX = PLOT_MAX Then
                ' This block grows the plot array by half, for example from 200 to 300, while the
                ' initial block grows it by PLOT_INC.
                PLOT_MAX = CInt(PLOT_MAX * 1.5)
                ReDim Preserve PLOT_DAT(PLOT_MAX)
            End If
            With PLOT_DAT(PLOT_IDX)
                .T = T
                .P = (P_NEW(I) - PATM(I)) / PU
                .Q = Q_NEW(I) / (QU * Q_FCT)
                .E = ELEV(I)
            End With
            OUT_TXT = OUT_TXT & vbTab & "   " & Format(I) & vbTab & vbTab & Format((P_NEW(I) - PATM(I)) / PU, "0.00") & vbTab & vbTab & Format(Q_NEW(I) / (QU * Q_FCT), "0.000") & FNCT_PRINT.LINEFEED
        Next I

NEXT_STEP:
        ' March until T passes T_MAX. T_IDX tracks the next period start.
        Do Until T > T_MAX
            If T_IDX <= T_CNT Then
                ' A new period begins when the next step would pass T_INC(T_IDX). Since DT starts
                ' at 1, the first pass sets up period 1 whenever T_INC(1) is below 1.
                If T + DT > T_INC(T_IDX) Then
                    T_IDX = T_IDX + 1
                    ' Ratio of gas velocity to wave speed, m·C/(P·A), because isothermal density
                    ' is P/C².
                    V_RAT = C * Q_T(T_IDX - 1) * M_FACT / (144.0 * P_ABS * 0.7854 * DIA(1) ^ 2)
                    T_RAT = 0.01
                    Q_RAT = 0.01
                    If Not (T_IDX > T_CNT) Then
                        ' T_RAT compares the line's wave travel time, scaled by π/2, with the
                        ' period length. Q_RAT is the relative demand change, and the +0.01 keeps
                        ' zero flow from dividing by zero. Both are floored at 0.01.
                        T_RAT = 1.571 * L_TOT / (C * (T_INC(T_IDX) - T_INC(T_IDX - 1)))
                        Q_RAT = Abs(Q_T(T_IDX) - Q_T(T_IDX - 1)) / (Q_T(T_IDX - 1) + 0.01)
                        If T_RAT < 0.01 Then T_RAT = 0.01
                        If Q_RAT < 0.01 Then Q_RAT = 0.01
                    End If
                    If V_RAT < 0.001 Then V_RAT = 0.001
                    ' The multiplier rises with EPS and falls as velocity, demand change and
                    ' period shortness rise. H_TRM needs 1 - 2·FLD·V_RAT² ≥ 0, or the result is
                    ' NaN.
                    H_TRM = (1 - 2.0 * FLD * V_RAT ^ 2) ^ 0.5
                    CN = (1 - (FLD * V_RAT / (N_NODE - 1)) ^ 2 / (3.0 * H_TRM) + EPS * (H_TRM * (1 + (FLD * V_RAT * T_RAT) ^ 2)) ^ 0.5 / (V_RAT * T_RAT * Q_RAT)) ^ 0.5
                    If CN > CN_MAX Then CN = CN_MAX
                    T_PER = T_IDX - 1
                    If T_PER < T_CNT Then
                        ' The final period has no following start time, so it reuses the previous
                        ' period's length.
                        T_PRD = T_INC(T_PER + 1) - T_INC(T_PER)
                    Else
                        T_PRD = T_INC(T_PER) - T_INC(T_PER - 1)
                    End If
                    ' Step = reach length × CN / C, then adjusted so the period holds a whole
                    ' number of steps. For example, L(1) = 10000, CN = 10 and C = 1219.5 give 82.0
                    ' s; 3600/82 ≈ 43.9 rounds to 44, so DT becomes 81.82 s.
                    DT = L(1) / NSUB(1) * CN / C
                    DT = T_PRD / Max(CShort(1), CShort(T_PRD / DT))
                    OUT_TXT = OUT_TXT & FNCT_PRINT.LINEFEED
                    OUT_TXT = OUT_TXT & "Time Step For Period " & Format(T_PER) & " = " & Format(DT * T_FCT, "0.0") & " " & TIMEUS & FNCT_PRINT.LINEFEED
                    For J = 1 To SEG_CNT
                        ' Each segment's actual Courant ratio C·DT/Δx under the shared DT. The
                        ' node equations read it.
                        CN = C * DT / (L(J) / NSUB(J))
                        CN_SEG(J) = CN
                    Next J
                End If
            End If

            T = T + DT
            STEP_CNT = STEP_CNT + 1
            STDY_FLG = 0
            Q_STDY = 0
            P_STDY = 0
            ' Counts the nodes whose last change is under the tolerances, then seeds each new
            ' level by linear extrapolation. For example, old 10 and new 12 give a guess of 14,
            ' and old becomes 12. If Q_RT(T_PER) is 0, the strict < never counts a node as steady.
            For I = 1 To N_NODE
                If Abs(Q_NEW(I) - Q_OLD(I)) < Q_RT(T_PER) Then Q_STDY = Q_STDY + 1
                DQ = 2 * Q_NEW(I) - Q_OLD(I)
                Q_OLD(I) = Q_NEW(I)
                Q_NEW(I) = DQ
                If Abs(P_NEW(I) - P_OLD(I)) < P_TOL * 10 Then P_STDY = P_STDY + 1
                DP = 2.0 * P_NEW(I) - P_OLD(I)
                P_OLD(I) = P_NEW(I)
                P_NEW(I) = DP
            Next I

            ' Steadiness is tested only once at least a step has passed since the period start.
            ' The inlet flow is then reset to the period's tabulated demand before the profile is
            ' rebuilt.
            If T > DT + T_INC(T_PER) Then
                If Q_STDY = N_NODE And P_STDY = N_NODE Then
                    STDY_FLG = 1
                    Q_OLD(1) = Q_T(T_PER)
                    Q_NEW(1) = Q_OLD(1)
                    MsgBox("STEADY" & Str(T_PER) & Str(Q_STDY) & Str(P_STDY) & Str(N_NODE))
                    GoTo RESTART
                End If
            End If

            ' The first pass uses CORR = 0, which drops the A2 terms. Later passes use Q_PRD, the
            ' flows from the previous pass, in a correction that also vanishes when CN_SEG is 1.
            For N_CORR = 1 To MAX_CORR
                If N_CORR > 1 Then
                    CORR = 1
                Else
                    CORR = 0
                End If
                For I = 1 To N_NODE
                    Q_PRD(I) = Q_NEW(I)
                Next I

                'Inlet node...
                CONV = 0
                ' Inlet pressure is fixed, so Newton iteration solves only for Q_NEW(1) against
                ' the old state at node 2. F1_Q includes 2·A3 because A3 itself holds |Q|. The
                ' flow tolerance is Q_TOL.
                For K = 1 To MAX_ITER
                    A1 = B_CF(1) * (CN_SEG(1) * (Q_NEW(1) - Q_OLD(2)))
                    A2 = 0.5 * (CN_SEG(1) - 1.0 / CN_SEG(1)) * B_CF(1) * CORR
                    A3 = R_FR(1) * Abs(Q_NEW(1) + Q_OLD(2))
                    F1 = A1 * (P_NEW(1) + P_OLD(2)) - P_NEW(1) ^ 2 + A3 * (Q_NEW(1) + Q_OLD(2)) + E_S(1) * P_OLD(2) ^ 2 - A2 * (Q_NEW(1) - Q_OLD(1) + Q_PRD(2) - Q_OLD(2)) * (P_NEW(1) + P_OLD(2))
                    F1_Q = B_CF(1) * CN_SEG(1) * (P_NEW(1) + P_OLD(2)) + 2.0 * A3 - A2 * (P_NEW(1) + P_OLD(2))
                    DQ = -F1 / F1_Q
                    Q_NEW(1) = Q_NEW(1) + DQ
                    If Abs(DQ) <= Q_TOL Then
                        CONV = 1
                        Exit For
                    End If
                Next K
                If CONV = 0 Then
                    ERR_CD = -1
                    GoTo CALC_DONE
                End If

                'Outlet node...
                If N_CORR = 1 Then
                    If T <= T_INC(T_CNT) Then
                        Q_NEW(N_NODE) = Q_T(T_PER) + Q_RT(T_PER) * (T - T_INC(T_PER))
                    Else
                        Q_NEW(N_NODE) = Q_T(T_CNT)
                    End If
                End If
                ' Outlet flow is fixed during this solve, so A1 is computed once and Newton
                ' iteration adjusts only P_NEW(N_NODE).
                A1 = B_CF(SEG_CNT) * CN_SEG(SEG_CNT) * (Q_NEW(N_NODE) - Q_OLD(N_NODE - 1))
                A2 = 0.5 * (CN_SEG(SEG_CNT) - 1.0 / CN_SEG(SEG_CNT)) * B_CF(SEG_CNT) * CORR
                System.Diagnostics.Debug.WriteLine(Str(A1) & Str(B_CF(SEG_CNT)) & Str(CN_SEG(SEG_CNT)) & Str(Q_NEW(N_NODE) - Q_OLD(N_NODE - 1)))
                CONV = 0
                For K = 1 To MAX_ITER
                    F2 = A1 * (P_NEW(N_NODE) + P_OLD(N_NODE - 1)) + E_S(SEG_CNT) * P_NEW(N_NODE) ^ 2 - P_OLD(N_NODE - 1) ^ 2 + R_FR(SEG_CNT) * (Q_NEW(N_NODE) + Q_OLD(N_NODE - 1)) * Abs(Q_NEW(N_NODE) + Q_OLD(N_NODE - 1)) - A2 * (Q_NEW(N_NODE) - Q_OLD(N_NODE) + Q_PRD(N_NODE - 1) - Q_OLD(N_NODE - 1)) * (P_NEW(N_NODE) + P_OLD(N_NODE - 1))
                    F2_P = A1 + 2.0 * E_S(SEG_CNT) * P_NEW(N_NODE) - A2 * (Q_NEW(N_NODE) - Q_OLD(N_NODE) + Q_PRD(N_NODE - 1) - Q_OLD(N_NODE - 1))
                    DP = -F2 / F2_P
                    P_NEW(N_NODE) = P_NEW(N_NODE) + DP
                    If Abs(DP) <= P_TOL Then
                        CONV = 1
                        Exit For
                    End If
                Next K
                If CONV = 0 Then
                    ERR_CD = -2
                    GoTo CALC_DONE
                End If

                'Interior nodes...
                N_CNT = 1
                For J = 1 To SEG_CNT
                    J_NXT = J
                    N_FST = N_CNT + 1
                    N_CNT = N_CNT + NSUB(J)
                    For I = N_FST To N_CNT
                        If J = SEG_CNT And I = N_CNT Then Continue For
                        If I = N_CNT Then J_NXT = J + 1
                        CONV = 0
                        For K = 1 To MAX_ITER
                            A1 = B_CF(J) * (CN_SEG(J) * (Q_NEW(I) - Q_OLD(I - 1)))
                            A2 = 0.5 * (CN_SEG(J) - 1.0 / CN_SEG(J)) * B_CF(J) * CORR
                            A3 = R_FR(J) * Abs(Q_NEW(I) + Q_OLD(I - 1))
                            F2 = A1 * (P_NEW(I) + P_OLD(I - 1)) + E_S(J) * P_NEW(I) ^ 2 - P_OLD(I - 1) ^ 2 + A3 * (Q_NEW(I) + Q_OLD(I - 1)) - A2 * (Q_NEW(I) - Q_OLD(I) + Q_PRD(I - 1) - Q_OLD(I - 1)) * (P_NEW(I) + P_OLD(I - 1))
                            F2_P = A1 + 2.0 * E_S(J) * P_NEW(I) - A2 * (Q_NEW(I) - Q_OLD(I) + Q_PRD(I - 1) - Q_OLD(I - 1))
                            F2_Q = B_CF(J) * CN_SEG(J) * (P_NEW(I) + P_OLD(I - 1)) + 2.0 * A3 - A2 * (P_NEW(I) + P_OLD(I - 1))
                            A1 = B_CF(J_NXT) * (CN_SEG(J_NXT) * (Q_NEW(I) - Q_OLD(I + 1)))
                            A2 = 0.5 * (CN_SEG(J_NXT) - 1.0 / CN_SEG(J_NXT)) * B_CF(J_NXT) * CORR
                            A3 = R_FR(J_NXT) * Abs(Q_NEW(I) + Q_OLD(I + 1))
                            F1 = A1 * (P_NEW(I) + P_OLD(I + 1)) - P_NEW(I) ^ 2 + E_S(J_NXT) * P_OLD(I + 1) ^ 2 + A3 * (Q_NEW(I) + Q_OLD(I + 1)) - A2 * (Q_NEW(I) - Q_OLD(I) + Q_PRD(I + 1) - Q_OLD(I + 1)) * (P_NEW(I) + P_OLD(I + 1))
                            F1_P = A1 - 2.0 * P_NEW(I) - A2 * (Q_NEW(I) - Q_OLD(I) + Q_PRD(I + 1) - Q_OLD(I + 1))
                            F1_Q = B_CF(J_NXT) * CN_SEG(J_NXT) * (P_NEW(I) + P_OLD(I + 1)) + 2.0 * A3 - A2 * (P_NEW(I) + P_OLD(I + 1))
                            ' Solves the two linearised equations F + F_P·dP + F_Q·dQ = 0 by
                            ' dividing each by its F_Q and subtracting to remove dQ. DQ is then
                            ' recovered from F2's equation.
                            DP = (F2 / F2_Q - F1 / F1_Q) / (F1_P / F1_Q - F2_P / F2_Q)
                            DQ = -(F2 + F2_P * DP) / F2_Q
                            P_NEW(I) = P_NEW(I) + DP
                            Q_NEW(I) = Q_NEW(I) + DQ
                            If Abs(DP) <= P_TOL And Abs(DQ) <= Q_TOL Then
                                CONV = 1
                                Exit For
                            End If
                        Next K
                        ' Any node that fails to converge ends the run with ERR_CD = -3.
                        If CONV = 0 Then
                            ERR_CD = -3
                            GoTo CALC_DONE
                        End If
                    Next I
                Next J
            Next N_CORR

            ' The step is printed only after all corrector passes finish.
            If FNCT_CALC.Get_Is_Whole(STEP_CNT, DSPLY_INC) <> 0 Then GoTo PRINT_STEP
        Loop

' Reached when the loop ends or on any convergence failure (-1 inlet, -2 outlet, -3 interior).
' ERR_CD changes the final message line and is returned. PLOT_DAT keeps its points.
CALC_DONE:
        Erase PATM
        Erase ELEV
        Erase NSUB
        Erase FF
        Erase Q_OLD
        Erase Q_NEW
        Erase Q_PRD
        Erase P_OLD
        Erase P_NEW
        Erase CN_SEG
        Erase Q_T
        Erase Q_RT
        Erase S_EL
        Erase E_S
        Erase R_FR
        Erase B_CF
        Array.Clear(DIA, 0, DIA.Length)
        ' The header with the steady results comes first, followed by the per-period DT lines and
        ' step blocks in the order they were generated.
        OUT_TXT = HDR_TXT & OUT_TXT & FNCT_PRINT.LINEFEED
        If ERR_CD = 0 Then
            OUT_TXT = OUT_TXT & "Solution Complete - " & Format(STEP_CNT) & " Time Steps Used..." & FNCT_PRINT.LINEFEED
        Else
            OUT_TXT = OUT_TXT & "***Solution Incomplete - " & Format(STEP_CNT) & " Time Steps Completed..." & FNCT_PRINT.LINEFEED
        End If
        Calc_Wylie_Tran_Org = ERR_CD
        Finally
            FileClose(FNUM)
            FNCT_APP.Set_App_Wait(0)
        End Try

    End Function


End Module
