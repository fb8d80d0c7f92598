Option Strict Off
Option Explicit On


Partial Module FNCT_TRAN
    ''' <summary>
    ''' Returns 0 when marching reaches T_MAX or the flow settles after the last period, or a
    ''' negative code: -1, -2 or -3 when the supply, demand or interior Newton loop fails to
    ''' converge, -4 when the initial profile gives a nonpositive squared pressure, and -7 when
    ''' cancelled. All arrays are used from index 1. D() is converted to feet in place and then
    ''' erased, so the caller's array does not survive the call.
    ''' </summary>
    Public Function Calc_Wylie_Tran(ByRef PIPE_CNT As Short, ByRef ST() As String, ByRef D() As Single, ByRef L() As Single, ByRef E() As Single, ByRef N() As Short, ByRef Z1() As Single,
ByRef Z2() As Single, ByRef P1 As Single, ByRef TF As Single, ByRef T_MAX As Single, ByRef MAX_STEP As Single, ByRef T_CNT As Short, ByRef Q_INC() As Double, ByRef T_INC() As Single,
ByRef PB As Single, ByRef TB As Single, ByRef SG As Single, ByRef U As Single, ByRef Calc_Z As Short, ByRef PRP As String, ByRef PATM_METHOD As Short, ByRef OUT_TXT As String,
ByRef QU As Single, ByRef QUS As String, ByRef PU As Single, ByRef PUS As String, ByRef LU As Single, ByRef LUS As String, ByRef ZU As Single, ByVal DSPLY_INC As Short,
ByRef PLOT_DAT() As PLOT_DATA, ByRef TIMEUS As String, ByRef EQ As Short, ByRef SS_END As Short, ByRef DAT As TextBox, ByRef IGNORED As Short, ByRef CALC_CANCEL As Short) As Short

        'NOTE: Moved to 'Node' network approach formulation as Wylie and Streeter...(9/6/12)...
        '      Added code to handle boundary condition lines (9/8/12)...

        'Solve transient flow conditions for a given time period...
        '  Returns ITER_CNT = 0 if complete or a negative code if the solution fails...
        '
        'Input:
        '  PIPE_CNT = Number of pipes in system...
        '  D() = Inside pipe diameters, in...
        '  L() = Pipe lengths, ft...
        '  E() = Pipe flow efficiency factors, fraction...
        '  N() = Number of interior pipe segments...
        '  Z1() = Initial pipe entrance elevations, ft...
        '  Z2() = Initial pipe exit elevations, ft...
        '  P1 = Pressure at supply point (independent variable), PSIG or PSIA...
        '  TF = Gas temperature, F...
        '  T_MAX = Maximum time to solve system for, sec...
        '  MAX_STEP = Maximum 'size' of any calculation time step, sec...
        '  T_CNT = Number of time periods...
        '  Q_INC() = Total output flow in each time period, scf...
        '  T_INC() = Time at each time period boundary, sec...
        '  PB = Base pressure, PSIA...
        '  TB = Base temperature, F...
        '  SG = Specific gravity of gas...
        '  U = Gas viscosity...
        '  Calc_Z = Method of compressibility calculation (0 = Z of 1.0)...
        '  PRP = Name of gas property file to use when 'Calc_Z' is set...
        '  PATM_METHOD = Method of atmospheric pressure calculation...
        '  DAT = Calculation screen TEXTBOX object for status updates, etc...
        '  CALC_CANCEL = System use code to signal cancelation of this calculation (1=Cancel, else 0)...
        'Output:
        '  ITER_CNT = 0 if the system is solved, else a negative failure code...
        '  OUT_TXT = Output text for rich text box...
        '  PLOT_DAT() = Plot values for P and Q at each time step...

        'Define working variable types...
        Dim TIME_TOL, AVG_FPF As Single
        Dim Q_DELTA As Double
        Dim ROE As Single
        Dim PER_IDX, SS_FLAG As Short
        Dim VEL_SEG2, VEL_SEG As Single
        Dim T_ELAPSED, T_STEP As Single
        Dim L_TOT As Double
        Dim TIME_CNT, IT_MAX As Short
        Dim Z_FACT, TOL_FACT, P_LIM, VEL_LIM As Single
        Dim LP_CNT As Short
        Dim I, J, K As Integer
        Dim X() As Single
        Dim WAVE_VEL, R_G, C_GAS As Single
        ' P_MAT and Q_MAT hold node values at the time level being solved. SV_P and SV_Q hold the
        ' previous, already solved level.
        Dim P_MAT(), SV_P() As Single
        Dim SV_Q(), Q_MAT() As Double
        Dim ELEV_S(), EXP_S(), FRIC(), VEL_FACT() As Single
        Dim N_START As Short
        Dim C3, C1, C2, C4, NODE_MTH As Single
        ' Holds each segment's Courant number, WAVE_VEL·T_STEP/DX, despite its name.
        Dim NODE_USE_CNT() As Single
        Dim P_DELTA, UNDR_RELAX As Single
        Dim ITER As Short
        Dim Q_ITER() As Double
        Dim CF_W, CF_Z As Double
        Dim CF_R As Single
        Dim ZMN1, ZMN2, ZMN3, ZMN4, ZMN5, ZMN6 As Double
        Dim N_LOOP, ITER_CNT As Short
        Dim PATM() As Single
        Dim NODE_CNT As Integer
        Dim P_CALC, GRAV As Single
        Dim SEG_CNT As Integer
        Dim QU_VALS() As Double
        Dim Q_FACT, LAM As Single
        Dim TMAX_NCNT, QBC_PCNT As Short
        Dim STEP_CNT As Integer
        Dim OUT_TXT0 As String
        Dim SV_CNT_RUN, PLOT_CNT, SV_CNT, PRT_CNT As Integer
        Dim TIME_FACT As Single
        Dim PT As Integer
        Dim DX_DIST As Single
        Dim DX(), GRAV_FACT() As Single
        Dim PXX1, QXX As Single
        Dim SEG_IDX As Short
        Dim PIPE_FRIC() As Double
        Dim EMSG As Short = 1
        Dim CK_OK As Short = 0

        'Define initial constants...
        T_ELAPSED = 0.0#
        T_STEP = 1.0#
        L_TOT = 0.0#
        TIME_CNT = 1
        IT_MAX = 50
        ITER_CNT = 0
        OUT_TXT = ""
        OUT_TXT0 = ""
        STEP_CNT = 0
        PRT_CNT = 0
        PLOT_CNT = 0

        ' Elapsed seconds are multiplied by this reciprocal of the Calc_Fact result before display
        ' in TIMEUS units.
        TIME_FACT = 1.0# / Calc_Fact("TIMESUS", TIMEUS, 0)
        ' Every exit passes through CALC_DONE, which calls Set_App_Wait(0) to end this wait state.
        Call Set_App_Wait(-1)
        SEG_CNT = 0
        ' Nodes are one more than segments. For example, pipes with N = 3 and 2 give 5 segments
        ' and 6 nodes.
        For I = 1 To PIPE_CNT
            SEG_CNT = SEG_CNT + N(I)
        Next I
        NODE_CNT = SEG_CNT + 1
        ReDim PATM(NODE_CNT)
        ReDim X(NODE_CNT)
        ' Sets the starting PLOT_DAT capacity. For example, 6 nodes and 4 periods give 240 rows.
        SV_CNT = NODE_CNT * T_CNT * 10 'Increment for array redimensioning (10 time periods)...
        SV_CNT_RUN = SV_CNT
        ReDim PLOT_DAT(SV_CNT_RUN)
        ' Row 0 is a header rather than a plot point. At the end .P receives the row count, .Q the
        ' printed step count and .L the total length.
        PLOT_DAT(0).T = NODE_CNT 'Store total number of nodes for later calculations (like sum of nodal flows)...
        PATM(1) = Calc_Patm(Z1(1), Z1(1), PATM_METHOD)
        X(1) = Z1(1)
        PLOT_DAT(1).Z = X(1) / ZU
        PT = 0
        For I = 1 To PIPE_CNT
            ' Elevation is spread evenly over a pipe's segments and chained from the previous
            ' node. For example, Z1 = 100, Z2 = 130 and N = 3 raise each node by 10. Z1 of later
            ' pipes is not read.
            DX_DIST = (Z2(I) - Z1(I)) / N(I)
            L_TOT = L_TOT + L(I)
            N_START = PT + 1
            PT = PT + N(I)
            'Calculate elevations and atmospheric pressures of nodes and junctions...
            For K = N_START To PT
                X(K + 1) = X(K) + DX_DIST
                PATM(K + 1) = Calc_Patm(X(K + 1), X(K + 1), PATM_METHOD)
                ' These .Z values fill rows 1..NODE_CNT, the same rows the time-zero results fill
                ' next, so each of those rows keeps its node's elevation.
                PLOT_DAT(K + 1).Z = X(K + 1) / ZU
            Next K
        Next I
        ' Adding node 1's atmospheric pressure makes all solver pressures absolute. Outputs
        ' subtract PATM(I) again.
        P_CALC = P1 + PATM(1)
        ' VEL_LIM becomes the pressure tolerance for the Newton loops and, times 10, for the
        ' settling test. For example, P_CALC = 114.7 gives 0.01.
        Select Case P_CALC 'Establish pressure convergence criteria...
            Case Is < 1.0#
                VEL_LIM = 0.0001 'PSI per total pressure...
            Case Is < 100.0#
                VEL_LIM = 0.001 'PSI per total pressure...
            Case Is < 500.0#
                VEL_LIM = 0.01 'PSI per total pressure...
            Case Else
                VEL_LIM = 0.05 'PSI per total pressure...
        End Select
        TOL_FACT = P_CALC * VEL_LIM * 0.01
        ' TOL_FACT enters only the NODE_MTH step-size formula, with this value.
        TOL_FACT = 0.03

        'Begin calculations for transient scenario...
        P_LIM = 50.0#
        ' Maximum outer sweeps per time step.
        LP_CNT = 100
        ReDim SV_Q(SEG_CNT + 1)
        ReDim Q_MAT(SEG_CNT + 1)
        ReDim Q_ITER(SEG_CNT + 1)
        ReDim SV_P(SEG_CNT + 1)
        ReDim P_MAT(SEG_CNT + 1)
        ReDim NODE_USE_CNT(SEG_CNT + 1)
        ReDim DX(SEG_CNT + 1)
        ReDim QU_VALS(T_CNT)

        Q_FACT = 1.0#
        ' Solver flows are Q_INC times Q_FACT. Output divides by QU·Q_FACT to return to user
        ' units.
        Q_FACT = 0.000024 'Hard wired factor converts Q_INC() flows to calculation flow units...
        For I = 1 To T_CNT
            QU_VALS(I) = Q_INC(I) * Q_FACT
        Next I
        GRAV = 32.2 'Gravitional constant (ft/sec^2)...
        R_G = 1716.0# 'Ideal gas constant (ft-lbf/R-lbm)...
        ' Folds SG, PB, TB, R_G and the unit factors 144, 3600 and 1/Q_FACT into one constant.
        ' FRIC, VEL_FACT and C3 use it to scale solver flows.
        C_GAS = SG * PB * 144.0# / (3600.0# * R_G * TB) / Q_FACT 'Define volume/cu.ft. conversion constant...
        Z_FACT = 1.0# 'Set compressiblity factor (1 unless calculated)...

        'Define relations and variable indices for system of pressure, continuity, and momentum equations...
        WAVE_VEL = (Z_FACT * TF * R_G / SG) ^ 0.5 'ft/sec...
        ' Node 1 pressure never changes afterwards. Extrapolating two equal levels (2P − P)
        ' returns P_CALC every step.
        P_MAT(1) = P_CALC
        SV_P(1) = P_CALC
        SV_Q(1) = QU_VALS(1)
        Q_MAT(1) = QU_VALS(1)
        ReDim ELEV_S(SEG_CNT)
        ReDim EXP_S(SEG_CNT)
        ReDim FRIC(SEG_CNT)
        ReDim VEL_FACT(SEG_CNT)
        ReDim GRAV_FACT(SEG_CNT)
        ReDim PIPE_FRIC(SEG_CNT)
        PT = 0
        ' Builds per-segment coefficients and a starting profile by marching downstream with
        ' steady flow.
        For I = 1 To PIPE_CNT
            N_START = PT + 1
            PT = PT + N(I)
            If PT = NODE_CNT Then
                Exit For
            End If
            D(I) = D(I) / 12
            ' Every pipe gets the same friction factor. E(I) enters FRIC squared in the
            ' denominator.
            PIPE_FRIC(I) = 0.014 'Use VERY ROUGH pipe friction factor for now (1/17/05)...
            For K = N_START To PT
                'Perform a CALC_ZF calculation, if specified...
                If Calc_Z Then
                    Z_FACT = Calc_ZF(Calc_Z, SV_P(K), PATM(K), PB, TB, SG, TF, PRP, ROE, IGNORED, CK_OK, EMSG)
                    If EMSG < 0 Then EMSG = 0
                    Select Case Z_FACT
                        Case Is <= 0.0#
                            Z_FACT = 1.0#
                    End Select
                    WAVE_VEL = (Z_FACT * R_G / SG * TF) ^ 0.5 'ft/sec...
                End If
                ' For example, a rise of 10 ft at WAVE_VEL = 1200 gives 2·32.2·10/1,440,000 ≈
                ' 0.000447.
                ELEV_S(K) = 2.0# * GRAV * (X(K + 1) - X(K)) / WAVE_VEL ^ 2.0#
                EXP_S(K) = Math.Exp(ELEV_S(K))
                GRAV_FACT(K) = 1.0#
                ' Near-level segments keep 1 to avoid a 0/0 division. For s = 0.000447 the factor
                ' is about 1.000224.
                If Math.Abs(ELEV_S(K)) > 0.0001 Then GRAV_FACT(K) = (EXP_S(K) - 1.0#) / ELEV_S(K)
                DX(K) = L(I) / N(I)
                FRIC(K) = 0.25 * PIPE_FRIC(I) * WAVE_VEL * WAVE_VEL * DX(K) * GRAV_FACT(K) / (0.7854 ^ 2.0# * D(I) ^ 5.0# * E(I) ^ 2.0#) * (C_GAS / 144.0#) ^ 2.0# 'WAVE_VEL SQUARED...
                VEL_FACT(K) = WAVE_VEL / (0.7854 * D(I) ^ 2.0#) * C_GAS / 144.0# 'RETAIN WAVE_VEL...
                ' The initial flow is uniform and equal to the first period's scheduled flow.
                SV_Q(K + 1) = SV_Q(1)
                Q_MAT(K + 1) = SV_Q(K + 1)
                ' Steady form of the segment equation P(k+1)² = (P(k)² − FRIC·(Q+Q)²)/e^s, with
                ' both ends at the same Q. For example, P = 100, FRIC·4Q² = 900 and e^s = 1 give
                ' √9100 ≈ 95.39.
                P_DELTA = (SV_P(K) ^ 2.0# - FRIC(K) * 4 * SV_Q(1) ^ 2.0#) / EXP_S(K)
                If P_DELTA > 0 Then
                    SV_P(K + 1) = P_DELTA ^ 0.5
                Else
                    ITER_CNT = -4
                    GoTo CALC_DONE
                End If
                P_MAT(K + 1) = SV_P(K + 1)
            Next K
        Next I
        If SS_FLAG Then
            If Get_Is_Whole(STEP_CNT, DSPLY_INC) Then GoTo PRINT_DAT
            GoTo TIME_MARCH
        End If

        'Display all values at time = 0...
        AVG_FPF = 0.5 * PIPE_FRIC(1) * L_TOT / D(1)
        OUT_TXT0 = OUT_TXT0 & LINEFEED
        OUT_TXT0 = OUT_TXT0 & "System Summary..." & LINEFEED
        OUT_TXT0 = OUT_TXT0 & LINEFEED
        OUT_TXT0 = OUT_TXT0 & vbTab & "Pipe Count = " & Format(PIPE_CNT, "") & LINEFEED
        OUT_TXT0 = OUT_TXT0 & vbTab & "Segment Count = " & Format(SEG_CNT, "") & LINEFEED
        OUT_TXT0 = OUT_TXT0 & vbTab & "Node/Junction Count = " & Format(NODE_CNT, "") & LINEFEED
        OUT_TXT0 = OUT_TXT0 & LINEFEED
        OUT_TXT0 = OUT_TXT0 & vbTab & "Total Pipe Length = " & Format(L_TOT / LU, "0.00") & " " & LUS & LINEFEED
        OUT_TXT0 = OUT_TXT0 & vbTab & "Time Period Count = " & Format(T_CNT, "") & LINEFEED
        OUT_TXT0 = OUT_TXT0 & LINEFEED
        OUT_TXT0 = OUT_TXT0 & vbTab & "Starting Supply/Inlet Pressure = " & Format(P1 / PU, "0.00") & " " & PUS & LINEFEED
        ' Prints the first period's outlet flow in QU units.
        OUT_TXT0 = OUT_TXT0 & vbTab & "Starting Demand/Outlet Flow Pressure = " & Format(Q_INC(1) / QU, "0.000") & " " & QUS & LINEFEED
        OUT_TXT0 = OUT_TXT0 & LINEFEED

        OUT_TXT0 = OUT_TXT0 & "Steady/Intial State Results..." & LINEFEED
        OUT_TXT0 = OUT_TXT0 & LINEFEED
        OUT_TXT0 = OUT_TXT0 & "Time Step = 0, T = " & Format(T_ELAPSED * TIME_FACT, "0.0") & " " & TIMEUS & LINEFEED
        OUT_TXT0 = OUT_TXT0 & vbTab & "   " & "Node" & vbTab & vbTab & "P, " & PUS & vbTab & vbTab & "Q, " & QUS & LINEFEED
        ' The time-zero block is step 0. Later printed blocks are numbered from 1.
        PRT_CNT = PRT_CNT + 1
        'Put COMPUTED PIPE data into text string for output and column data for plotting...
        For I = 1 To NODE_CNT
            PLOT_CNT = PLOT_CNT + 1
            ' Capacity grows before the write, so PLOT_CNT never indexes past the array.
            If PLOT_CNT = SV_CNT_RUN Then
                SV_CNT_RUN = SV_CNT_RUN + SV_CNT 'Reset max storage variable count...
                ReDim Preserve PLOT_DAT(SV_CNT_RUN)
            End If
            With PLOT_DAT(PLOT_CNT)
                .T = T_ELAPSED
                .P = (P_MAT(I) - PATM(I)) / PU
                .Q = Q_MAT(I) / (QU * Q_FACT)
                .E = X(I)
                ' Only time-zero rows carry .L. DX(NODE_CNT) is never set, so the last node's row
                ' gets 0.
                .L = DX(I)
            End With
            OUT_TXT0 = OUT_TXT0 & vbTab & "   " & Format(I, "") & vbTab & vbTab & Format((P_MAT(I) - PATM(I)) / PU, "0.00") & vbTab & vbTab & Format(Q_MAT(I) / (QU * Q_FACT), "0.000") & LINEFEED
        Next I
        OUT_TXT0 = OUT_TXT0 & LINEFEED
        OUT_TXT0 = OUT_TXT0 & LINEFEED
        OUT_TXT0 = OUT_TXT0 & "Unsteady/Transient State Results..." & LINEFEED
        OUT_TXT0 = OUT_TXT0 & LINEFEED
        OUT_TXT0 = OUT_TXT0 & "Time Step Display Increment = " & Format(DSPLY_INC, "") & LINEFEED
        ' Skips PRINT_DAT so the time-zero state is not listed twice.
        GoTo TIME_MARCH

' Reached after a solved step at a period boundary or on the display increment.
PRINT_DAT:
        OUT_TXT = OUT_TXT & LINEFEED
        OUT_TXT = OUT_TXT & "Time Step = " & Format(PRT_CNT, "") & ", T = " & Format(T_ELAPSED * TIME_FACT, "0.0") & " " & TIMEUS & LINEFEED
        OUT_TXT = OUT_TXT & vbTab & "   " & "Node" & vbTab & vbTab & "P, " & PUS & vbTab & vbTab & "Q, " & QUS & LINEFEED
        PRT_CNT = PRT_CNT + 1
        For I = 1 To NODE_CNT
            PLOT_CNT = PLOT_CNT + 1
            If PLOT_CNT = SV_CNT_RUN Then
                ' Later growth is geometric. The Single result rounds when stored in the Integer.
                SV_CNT_RUN = 1.5 * SV_CNT_RUN 'Reset max storage variable count...
                ReDim Preserve PLOT_DAT(SV_CNT_RUN)
            End If
            With PLOT_DAT(PLOT_CNT)
                .T = T_ELAPSED
                .P = (P_MAT(I) - PATM(I)) / PU
                .Q = Q_MAT(I) / (QU * Q_FACT)
                .E = X(I)
            End With
            OUT_TXT = OUT_TXT & vbTab & "   " & Format(I, "") & vbTab & vbTab & Format((P_MAT(I) - PATM(I)) / PU, "0.00") & vbTab & vbTab & Format(Q_MAT(I) / (QU * Q_FACT), "0.000") & LINEFEED
        Next I

' Marching ends normally here with ITER_CNT still 0.
TIME_MARCH:   'Point to return to when updating TIME...
        If T_ELAPSED >= T_MAX Then
            GoTo CALC_DONE
        End If
        ' There are three cases: past the last period, do nothing; the next step ends within half a
        ' step of the current period, do nothing; otherwise advance the period and recompute T_STEP. If
        ' T_INC(1) is 0, the first pass advances to TIME_CNT = 2 and sizes the steps for period 1.
        If TIME_CNT > T_CNT Then
        ElseIf T_ELAPSED + 0.5 * T_STEP <= T_INC(TIME_CNT) Then
        Else
            TIME_CNT = TIME_CNT + 1
            ' C3 is floored at 0.001 below. It uses pipe 1, the inlet pressure and the flow at the
            ' period just ended.
            C3 = WAVE_VEL * QU_VALS(TIME_CNT - 1) * C_GAS / (144 * P_CALC * 0.7854 * D(1) ^ 2.0#)
            C1 = 0.01
            C2 = 0.01
            If TIME_CNT <= T_CNT Then
                C1 = 1.571 * L_TOT / (WAVE_VEL * (T_INC(TIME_CNT) - T_INC(TIME_CNT - 1)))
                ' C2 is the relative change in scheduled flow. For example, a change from 10 to 15
                ' gives 5/10.01 ≈ 0.4995. Both C1 and C2 are floored at 0.01.
                C2 = Math.Abs(QU_VALS(TIME_CNT) - QU_VALS(TIME_CNT - 1)) / (QU_VALS(TIME_CNT - 1) + 0.01)
                If C1 < 0.01 Then C1 = 0.01
                If C2 < 0.01 Then C2 = 0.01
            End If

            If C3 < 0.001 Then C3 = 0.001
            C4 = 1.0# - 2.0# * AVG_FPF * C3 ^ 2.0#
            If C4 < 0.0# Then
                C4 = 1.0#
            Else
                C4 = C4 ^ 0.5
            End If
            ' A nonpositive result falls back to 1. The square root is then capped at P_LIM.
            NODE_MTH = 1.0# - (AVG_FPF * C3 / SEG_CNT) ^ 2.0# / (3.0# * C4) + TOL_FACT * (C4 * (1.0# + (AVG_FPF * C3 * C1) ^ 2.0#)) ^ 0.5 / (C3 * C1 * C2)
            If NODE_MTH <= 0.0# Then NODE_MTH = 1.0#
            NODE_MTH = NODE_MTH ^ 0.5
            If NODE_MTH > P_LIM Then NODE_MTH = P_LIM
            PER_IDX = TIME_CNT - 1
            If PER_IDX < T_CNT Then
                LAM = T_INC(PER_IDX + 1) - T_INC(PER_IDX)
            Else
                LAM = T_INC(PER_IDX) - T_INC(PER_IDX - 1)
            End If
            ' T_STEP is rounded so the period splits into whole steps. For example, DX(1) = 1000,
            ' NODE_MTH = 2 and WAVE_VEL = 1200 give 1.667 s, and LAM = 600 gives CInt(360) = 360
            ' steps of 1.667 s. Capping at MAX_STEP can break that exact division.
            T_STEP = DX(1) * NODE_MTH / WAVE_VEL
            T_STEP = CInt(LAM / T_STEP)
            If T_STEP = 0.0# Then T_STEP = 1.0#
            T_STEP = LAM / T_STEP
            If T_STEP > MAX_STEP Then
                T_STEP = MAX_STEP
            End If
            OUT_TXT = OUT_TXT & LINEFEED
            OUT_TXT = OUT_TXT & "Time Step For Period " & Format(PER_IDX, "") & " = " & Format(T_STEP * TIME_FACT, "0.0") & " " & TIMEUS & LINEFEED
            'Calculate the Courant numbers of all segments for the new time step...
            PT = 0
            For I = 1 To SEG_CNT
                ' For example, 1200·1.667/1000 = 2. CF_Z later uses (C − 1/C)/2, which is 0.75
                ' here and 0 at C = 1.
                NODE_MTH = WAVE_VEL * T_STEP / DX(I)
                NODE_USE_CNT(I) = NODE_MTH
            Next I
            ' The flow tolerance is 1/10000 of the period's flow. A zero flow gives 0.00001.
            TIME_TOL = QU_VALS(PER_IDX) / 10000.0#
            If TIME_TOL = 0.0# Then TIME_TOL = 0.00001
        End If
        ' Lets the form run its event handlers, which can set the cancel flag read next.
        Application.DoEvents() 'Yield processor to check for calculation cancel...
        If CALC_CANCEL Then
            ITER_CNT = -7
            GoTo CALC_DONE
        End If
        T_ELAPSED = T_ELAPSED + T_STEP
        STEP_CNT = STEP_CNT + 1
        DAT.Text = "Calculating For Time = " & Format(T_ELAPSED * TIME_FACT, "0.0") & " " & TIMEUS

        SS_FLAG = 0
        TMAX_NCNT = 0
        QBC_PCNT = 0
        ' Shifts the solved level into SV_ and starts each node at the linear extrapolation
        ' 2·current − previous. For example, 100.0 then 100.3 gives a guess of 100.6. The counts
        ' record nodes whose last change was within 10 times each tolerance.
        For I = 1 To NODE_CNT
            If Math.Abs(Q_MAT(I) - SV_Q(I)) < TIME_TOL * 10 Then TMAX_NCNT = TMAX_NCNT + 1
            Q_DELTA = 2.0# * Q_MAT(I) - SV_Q(I)
            SV_Q(I) = Q_MAT(I)
            Q_MAT(I) = Q_DELTA
            If Math.Abs(P_MAT(I) - SV_P(I)) < VEL_LIM * 10 Then QBC_PCNT = QBC_PCNT + 1
            P_DELTA = 2.0# * P_MAT(I) - SV_P(I)
            SV_P(I) = P_MAT(I)
            P_MAT(I) = P_DELTA
        Next I

        ' After the schedule ends, a step where every node has settled stops the run with ITER_CNT
        ' still 0.
        If TIME_CNT > T_CNT Then
            If TMAX_NCNT = NODE_CNT And QBC_PCNT = NODE_CNT Then
                SS_FLAG = 1
                SV_Q(1) = QU_VALS(PER_IDX)
                Q_MAT(1) = SV_Q(1)
                GoTo CALC_DONE
            End If
        End If
        ' Each sweep solves the supply face, then the demand face, then the interior nodes. If all
        ' LP_CNT sweeps run without passing the change test, the step is kept and marching
        ' continues without an error code.
        For ITER = 1 To LP_CNT

            ' The first sweep drops every CF_Z term. Later sweeps include them at full weight.
            If ITER > 1 Then UNDR_RELAX = 1.0# Else UNDR_RELAX = 0.0# 'SET UNDER-RELAXATION FACTOR...

            ' Neighbour flows in the CF_Z terms come from this sweep-start snapshot. Within a
            ' sweep each node therefore depends on its neighbours only through Q_ITER and the
            ' old-level values, so visiting order does not change the result.
            For I = 1 To NODE_CNT
                Q_ITER(I) = Q_MAT(I)
            Next I
            N_LOOP = 0

            '  Calculate supply face flow...
            For J = 1 To IT_MAX
                CF_W = VEL_FACT(1) * NODE_USE_CNT(1) * (Q_MAT(1) - SV_Q(2))
                CF_Z = 0.5 * (NODE_USE_CNT(1) - 1.0# / NODE_USE_CNT(1)) * VEL_FACT(1) * UNDR_RELAX
                CF_R = FRIC(1) * Math.Abs(Q_MAT(1) + SV_Q(2))
                ZMN1 = CF_W * (P_MAT(1) + SV_P(2)) - P_MAT(1) ^ 2.0# + CF_R * (Q_MAT(1) + SV_Q(2)) + EXP_S(1) * SV_P(2) ^ 2.0# - CF_Z * (Q_MAT(1) - SV_Q(1) + Q_ITER(2) - SV_Q(2)) * (P_MAT(1) + SV_P(2))
                ZMN2 = VEL_FACT(1) * NODE_USE_CNT(1) * (P_MAT(1) + SV_P(2)) + 2 * CF_R - CF_Z * (P_MAT(1) + SV_P(2))
                Q_DELTA = -ZMN1 / ZMN2
                Q_MAT(1) = Q_MAT(1) + Q_DELTA
                If Math.Abs(Q_DELTA) <= TIME_TOL Then
                    N_LOOP = 1
                    Exit For
                End If
            Next J

            If N_LOOP = 0 Then
                ITER_CNT = -1
                GoTo CALC_DONE
            End If
            '   Calculate demand face flows...
            If ITER = 1 Then
                If T_ELAPSED <= T_INC(T_CNT) Then
                    For J = 1 To T_CNT
                        If T_ELAPSED >= T_INC(J) And T_ELAPSED <= T_INC(J + 1) Then Exit For
                    Next J
                    Q_MAT(NODE_CNT) = QU_VALS(J) + (QU_VALS(J + 1) - QU_VALS(J)) * (T_ELAPSED - T_INC(J)) / (T_INC(J + 1) - T_INC(J))
                Else
                    Q_MAT(NODE_CNT) = QU_VALS(T_CNT)
                End If
            End If
            N_LOOP = 0
            ' CF_W and CF_Z do not depend on the unknown pressure, so they are computed once
            ' before its Newton loop.
            CF_W = VEL_FACT(SEG_CNT) * NODE_USE_CNT(SEG_CNT) * (Q_MAT(NODE_CNT) - SV_Q(NODE_CNT - 1))
            CF_Z = 0.5 * (NODE_USE_CNT(SEG_CNT) - 1.0# / NODE_USE_CNT(SEG_CNT)) * VEL_FACT(SEG_CNT) * UNDR_RELAX
            ' Newton iteration on the outlet pressure with its flow fixed. ZMN3 is the last
            ' segment's residual and ZMN4 is its derivative in P.
            For J = 1 To IT_MAX
                ZMN3 = CF_W * (P_MAT(NODE_CNT) + SV_P(NODE_CNT - 1)) + EXP_S(SEG_CNT) * P_MAT(NODE_CNT) ^ 2.0# - SV_P(NODE_CNT - 1) ^ 2.0# + FRIC(SEG_CNT) * (Q_MAT(NODE_CNT) + SV_Q(NODE_CNT - 1)) * Math.Abs(Q_MAT(NODE_CNT) + SV_Q(NODE_CNT - 1)) - CF_Z * (Q_MAT(NODE_CNT) - SV_Q(NODE_CNT) + Q_ITER(NODE_CNT - 1) - SV_Q(NODE_CNT - 1)) * (P_MAT(NODE_CNT) + SV_P(NODE_CNT - 1))
                ZMN4 = CF_W + 2 * EXP_S(SEG_CNT) * P_MAT(NODE_CNT) - CF_Z * (Q_MAT(NODE_CNT) - SV_Q(NODE_CNT) + Q_ITER(NODE_CNT - 1) - SV_Q(NODE_CNT - 1))
                P_DELTA = -ZMN3 / ZMN4
                P_MAT(NODE_CNT) = P_MAT(NODE_CNT) + P_DELTA
                If Math.Abs(P_DELTA) < VEL_LIM Then
                    N_LOOP = 1
                    Exit For
                End If
            Next J
            If N_LOOP = 0 Then
                ITER_CNT = -2
                GoTo CALC_DONE
            End If
            For I = 2 To NODE_CNT - 1 '  Interior nodes, go from first to last, update P and Q values...

                PXX1 = P_MAT(I)
                QXX = Q_MAT(I)
                N_LOOP = 0

                ' Two equations per node: the backward one over segment I−1 (residual ZMN3,
                ' partials ZMN4 in P and ZMN5 in Q) and the forward one over segment I (ZMN1,
                ' ZMN6, ZMN2).
                For J = 1 To IT_MAX
                    'Backward...
                    SEG_IDX = I - 1
                    CF_W = VEL_FACT(SEG_IDX) * (NODE_USE_CNT(SEG_IDX) * (Q_MAT(I) - SV_Q(I - 1)))
                    CF_Z = 0.5 * (NODE_USE_CNT(SEG_IDX) - 1.0# / NODE_USE_CNT(SEG_IDX)) * VEL_FACT(SEG_IDX) * UNDR_RELAX
                    CF_R = FRIC(SEG_IDX) * Math.Abs(Q_MAT(I) + SV_Q(I - 1))
                    ZMN3 = CF_W * (P_MAT(I) + SV_P(I - 1)) + EXP_S(SEG_IDX) * P_MAT(I) ^ 2.0# - SV_P(I - 1) ^ 2.0# + CF_R * (Q_MAT(I) + SV_Q(I - 1)) - CF_Z * (Q_MAT(I) - SV_Q(I) + Q_ITER(I - 1) - SV_Q(I - 1)) * (P_MAT(I) + SV_P(I - 1))
                    ZMN4 = CF_W + 2.0# * EXP_S(SEG_IDX) * P_MAT(I) - CF_Z * (Q_MAT(I) - SV_Q(I) + Q_ITER(I - 1) - SV_Q(I - 1))
                    ZMN5 = VEL_FACT(SEG_IDX) * NODE_USE_CNT(SEG_IDX) * (P_MAT(I) + SV_P(I - 1)) + 2 * CF_R - CF_Z * (P_MAT(I) + SV_P(I - 1))

                    'Forward...
                    SEG_IDX = I
                    CF_W = VEL_FACT(SEG_IDX) * (NODE_USE_CNT(SEG_IDX) * (Q_MAT(I) - SV_Q(I + 1)))
                    CF_Z = 0.5 * (NODE_USE_CNT(SEG_IDX) - 1.0# / NODE_USE_CNT(SEG_IDX)) * VEL_FACT(SEG_IDX) * UNDR_RELAX
                    CF_R = FRIC(SEG_IDX) * Math.Abs(Q_MAT(I) + SV_Q(I + 1))
                    ZMN1 = CF_W * (P_MAT(I) + SV_P(I + 1)) - P_MAT(I) ^ 2.0# + EXP_S(SEG_IDX) * SV_P(I + 1) ^ 2.0# + CF_R * (Q_MAT(I) + SV_Q(I + 1)) - CF_Z * (Q_MAT(I) - SV_Q(I) + Q_ITER(I + 1) - SV_Q(I + 1)) * (P_MAT(I) + SV_P(I + 1))
                    ZMN6 = CF_W - 2.0# * P_MAT(I) - CF_Z * (Q_MAT(I) - SV_Q(I) + Q_ITER(I + 1) - SV_Q(I + 1))
                    ZMN2 = VEL_FACT(SEG_IDX) * NODE_USE_CNT(SEG_IDX) * (P_MAT(I) + SV_P(I + 1)) + 2 * CF_R - CF_Z * (P_MAT(I) + SV_P(I + 1))

                    ' Eliminates Q_DELTA from the two linearized equations. The Q step then
                    ' follows from the backward equation.
                    P_DELTA = (ZMN3 / ZMN5 - ZMN1 / ZMN2) / (ZMN6 / ZMN2 - ZMN4 / ZMN5)
                    P_MAT(I) = P_MAT(I) + P_DELTA
                    Q_DELTA = -(ZMN3 + ZMN4 * P_DELTA) / ZMN5
                    Q_MAT(I) = Q_MAT(I) + Q_DELTA
                    If Math.Abs(P_DELTA) <= VEL_LIM And Math.Abs(Q_DELTA) <= TIME_TOL Then
                        N_LOOP = 1
                        Exit For
                    End If
                Next J
                ' Records the largest change any node made during the sweep, pressure in VEL_SEG
                ' and flow in VEL_SEG2. The sweep test below compares these.
                P_DELTA = Math.Abs(PXX1 - P_MAT(I))
                If P_DELTA > VEL_SEG Then VEL_SEG = P_DELTA
                P_DELTA = Math.Abs(QXX - Q_MAT(I))
                If P_DELTA > VEL_SEG2 Then VEL_SEG2 = P_DELTA
                If N_LOOP = 0 Then
                    ITER_CNT = -3
                    GoTo CALC_DONE
                End If
            Next I

            If VEL_SEG2 <= TIME_TOL And VEL_SEG <= VEL_LIM Then
                Exit For
            End If
        Next ITER

        If TIME_CNT < T_CNT Then
            ' The step ending within half a step of the period boundary is taken as the boundary
            ' step, since accumulated time carries rounding error.
            If Math.Abs(T_ELAPSED - T_INC(TIME_CNT)) < 0.5 * T_STEP Then GoTo PRINT_DAT
        End If
        If Get_Is_Whole(STEP_CNT, DSPLY_INC) Then GoTo PRINT_DAT
        GoTo TIME_MARCH

' Every outcome, including failure codes and cancellation, comes through here. The summary and
' time-zero text are placed before the transient blocks.
CALC_DONE:
        Erase PATM, X, SV_Q, Q_MAT, Q_ITER, SV_P, P_MAT, NODE_USE_CNT, QU_VALS, ELEV_S, EXP_S, FRIC, VEL_FACT, D, PIPE_FRIC
        PLOT_DAT(0).P = PLOT_CNT
        PLOT_DAT(0).Q = PRT_CNT
        PLOT_DAT(0).L = L_TOT
        OUT_TXT = OUT_TXT0 & OUT_TXT & LINEFEED
        If ITER_CNT = 0 Then
            DAT.Text = "Solution Complete..."
            OUT_TXT = OUT_TXT & "Solution Complete - " & Format(STEP_CNT, "") & " Time Steps Used..." & LINEFEED
        Else
            DAT.Text = "***Solution Incomplete..."
            OUT_TXT = OUT_TXT & "***Solution Incomplete - " & Format(STEP_CNT, "") & " Time Steps Completed..." & LINEFEED
        End If
        Call Set_App_Wait(0)
        Calc_Wylie_Tran = ITER_CNT
    End Function
End Module
