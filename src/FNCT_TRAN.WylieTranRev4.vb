Option Strict Off
Option Explicit On

Partial Module FNCT_TRAN

    ''' <summary>
    ''' Runs the whole simulation in one pass. It first builds an initial steady pressure profile by
    ''' walking down the line from node 1. It then advances time step by step: every node's flow and
    ''' pressure is extrapolated, then corrected by repeated pressure and flow sweeps. Results go to
    ''' OUT_TXT and PLOT_DAT. The return value is 0 on success, -4 when a squared pressure in the
    ''' steady profile is not positive, -5 when a pressure quadratic has a negative discriminant,
    ''' and -6 when a flow Newton solve does not converge.
    ''' </summary>
    Public Function Calc_Wylie_Tran_Rev4(ByRef PIPE_CNT As Short, ByRef ST() As String, ByRef D() As Single, ByRef L() As Single, ByRef E() As Single, ByRef N() As Short, ByRef Z1() As Single, ByRef Z2() As Single,
                                         ByRef P1 As Single, ByRef TF As Single, ByRef T_MAX As Single, ByRef T_CNT As Short, ByRef Q_INC() As Double, ByRef T_INC() As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG As Single,
                                         ByRef U As Single, ByRef Calc_Z As Short, ByRef PRP As String, ByRef PATM_METHOD As Short, ByRef OUT_TXT As String, ByRef QU As Single, ByRef QUS As String, ByRef PU As Single, ByRef PUS As String,
                                         ByRef LU As Single, ByRef LUS As String, ByVal DSPLY_INC As Short, ByRef PLOT_DAT() As PLOT_DATA, ByRef TIMEUS As String, ByRef EQ As Short, ByRef SS_END As Short,
                                         ByRef IGNORED As Short) As Short

        Dim KE_BAR As Single
        Dim ROE As Single
        Dim I_DTIME As Short
        ' Set to 1 during a step when every node's flow and pressure changed by no more than the
        ' tolerances since the previous step.
        Dim SS_FLAG As Short 'STEADY STATE FLAG
        Dim Q_EXP As Single 'FLOW EXPONENT FROM Calc_R
        Dim P_NR As Double

        ' DT is in seconds, since the report multiplies it by FACT_SEC_TO_UNITS. DT_INC keeps its
        ' starting value of 1 only until the first period switch.
        Dim DT As Single = 0 'CURRENT TIME
        Dim DT_INC As Single = 1 'TIME STEP
        Dim SUM_LEN As Double = 0
        Dim I_PERIOD As Short = 1
        Dim NR_MAX As Short = 30
        NR_MAX = 50

        'DUMMY VARIABLES
        Dim Z As Single
        Dim EPSQ As Single 'DELTA FLOW CONVERGENCE CRITERIA
        Dim EPSP As Single
        Dim EPSQ_USE As Single 'DELTA FLOW CONVERGENCE CRITERIA
        Dim EPSP_USE As Single 'DELTA PRESSURE CONVERGENCE CRITERIA
        Dim ITER_MAX As Short
        Dim X As Integer
        Dim Y As Integer
        Dim I_NODE As Integer

        Dim Z_PATM() As Single
        Dim FPSEC_C As Single
        Dim TBASE As Single
        Dim CON_MS_TO_SFD As Single

        'REAL ARRAYS
        Dim P_REAL() As Single
        Dim P_REAL_OLD() As Single
        Dim Q_REAL_OLD() As Double
        Dim Q_REAL() As Double

        'ARRAYS BETWEEN NODES
        Dim S_ELEV() As Single
        Dim EXP_S() As Single
        Dim F_S() As Single
        Dim R() As Single
        Dim C() As Single

        Dim NODE_BEG As Short
        Dim B1 As Single
        Dim B2 As Single
        Dim B3 As Single
        Dim B4 As Single
        Dim B5 As Single
        Dim XFT() As Single
        Dim DQ_CAL As Double
        Dim DP_CAL As Single
        Dim FRF As Single
        Dim ITER_CNT As Short
        Dim Q_REAL_OLD_NR() As Double
        Dim A_NR As Double
        Dim B_NR As Double
        Dim RF As Single
        Dim FP_NR As Double
        Dim FPP_NR As Double
        Dim CONVERGED As Short
        Dim ERR_CODE As Short = 0
        OUT_TXT = ""
        Dim PATM() As Single
        Dim N_REAL_NODE As Short
        Dim P_1_NOW As Single
        Dim GC As Single 'GRAVITATIONAL CONSTANT
        Dim N_REAL_SEG As Integer
        Dim Q_TINC() As Double
        Dim DQ_DTTM As Single
        Dim DELTAT As Single
        Dim QP_INC() As Single
        Dim CNT_GLOBAL_Q As Short
        Dim CNT_GLOBAL_P As Short
        Dim COUNT_STEP As Integer
        Dim OUT_TXT0 As String = ""
        COUNT_STEP = 0
        Dim COUNT_MAX As Integer
        Dim TRAN_CNT As Integer
        Dim DAT_INC As Integer
        Dim COUNT_PLT As Integer = 0
        TRAN_CNT = 0
        Dim FACT_SEC_TO_UNITS As Single
        Dim CNT_ITER_Q As Short
        Dim CNT_ITER_P As Short
        Dim D_NR As Double
        Dim DISC_NR As Double
        Dim AQ_NR As Double
        Dim BQ_NR As Double
        Dim CQ_NR As Double
        Dim NDS_PER_PIPE As Integer
        Dim ZINC As Single
        Dim XL() As Single 'SEGMENT LENGTH
        Dim P_DIF As Single

        ' Multiplying a time in seconds by this reciprocal of the Calc_Fact factor gives the value
        ' printed next to TIMEUS.
        FACT_SEC_TO_UNITS = 1.0 / Calc_Fact("TIMESUS", TIMEUS, 0)

        ' The wait state set here is cleared only at CALC_END, so every exit, including the error
        ' exits, is routed through that label.
        Call Set_App_Wait(-1)

        'COUNT # NODES IN MODEL (NOTE: NODES IN SERIES ARE INCLUDED)...
        N_REAL_SEG = 0
        ' Segments in series share end nodes, so there is one more node than segments: pipes with
        ' N of 3 and 2 give 5 segments and 6 nodes.
        For X = 1 To PIPE_CNT
            N_REAL_SEG = N_REAL_SEG + N(X)
        Next X

        'DIMENSION REAL ARRAYS FOR CALCULATIONS...
        N_REAL_NODE = N_REAL_SEG + 1
        ReDim PATM(N_REAL_NODE)
        ReDim Z_PATM(N_REAL_NODE)

        ' The plot buffer starts at ten records per node per period and grows on demand: 6 nodes
        ' and 4 periods give 240.
        DAT_INC = CInt(N_REAL_NODE) * T_CNT * 10
        COUNT_MAX = DAT_INC

        ReDim PLOT_DAT(COUNT_MAX)
        ' Record 0 is a header rather than a data point; its P, Q and L are filled in at CALC_END.
        PLOT_DAT(0).T = N_REAL_NODE 'use this to save number of nodes

        'SET ELEVATIONS AND ATMOSPHERIC PRESSURES AT NODES...
        PATM(1) = Calc_Patm(Z1(1), Z1(1), PATM_METHOD)
        Z_PATM(1) = Z1(1)
        NDS_PER_PIPE = 0

        For X = 1 To PIPE_CNT
            ' ZINC is Z1 minus Z2 divided by the pipe's segment count, so Z1 of 100, Z2 of 40 and
            ' 3 segments give 20.
            ZINC = (Z1(X) - Z2(X)) / N(X)
            SUM_LEN = SUM_LEN + L(X)
            NODE_BEG = NDS_PER_PIPE + 1
            NDS_PER_PIPE = NDS_PER_PIPE + N(X)
            For I_NODE = NODE_BEG To NDS_PER_PIPE
                'INTERPOLATE ON ELEVATION AT EACH CALCULATION NODE ALONG THE PIPE SEGMENT...
                Z_PATM(I_NODE + 1) = Z1(X) - ZINC * (I_NODE - NODE_BEG + 1)
                PATM(I_NODE + 1) = Calc_Patm(Z_PATM(I_NODE + 1), Z_PATM(I_NODE + 1), PATM_METHOD)
            Next I_NODE
        Next X

        'DEFINE CONSTANT HEAD AT EACH NODE...
        P_1_NOW = P1 + PATM(1)

        'TOLERENCE FOR FLOW AND PRESSURE ITERATIONS BETWEEN CALCULATION NODES...
        EPSQ_USE = 1
        ' The pressure tolerance grows with the inlet pressure: an absolute inlet pressure of 50
        ' gives 0.001.
        Select Case P_1_NOW
            Case Is < 1
                EPSP_USE = 0.0001
            Case Is < 100
                EPSP_USE = 0.001
            Case Else
                EPSP_USE = 0.01
        End Select
        EPSQ = P_1_NOW * EPSP_USE * 0.01
        ' EPSQ only feeds the B5 time-step formula; with EPSP_USE of 0.001 it is 0.00003.
        EPSQ = 0.03 * EPSP_USE
        ' EPSP caps the B5 step multiplier, and ITER_MAX caps the outer pressure and flow sweeps
        ' in each time step.
        EPSP = 50
        ITER_MAX = 100

        ' Node arrays are sized N_REAL_SEG + 1, which equals N_REAL_NODE, and are used from index
        ' 1.
        ReDim Q_REAL_OLD(N_REAL_SEG + 1)
        ReDim Q_REAL(N_REAL_SEG + 1)
        ReDim Q_REAL_OLD_NR(N_REAL_SEG + 1)
        ReDim P_REAL_OLD(N_REAL_SEG + 1)
        ReDim P_REAL(N_REAL_SEG + 1)
        ReDim XFT(N_REAL_SEG + 1)
        ReDim XL(N_REAL_SEG + 1)

        'INITIALIZE ARRAYS...
        ReDim Q_TINC(T_CNT)
        ReDim QP_INC(T_CNT) 'FLOW SLOPE FOR EACH TIME PERIOD
        DQ_DTTM = 1

        ' Q_TINC holds the outlet demand at each period boundary, since DQ_DTTM of 1 leaves Q_INC
        ' unchanged. QP_INC(X-1) is the demand slope across that interval: 100 at time 0 rising to
        ' 160 at time 600 gives 0.1 per second. Consecutive T_INC values must differ, or this
        ' divides by zero.
        For X = 1 To T_CNT
            Q_TINC(X) = Q_INC(X) * DQ_DTTM
            If X > 1 Then
                QP_INC(X - 1) = (Q_TINC(X) - Q_TINC(X - 1)) / (T_INC(X) - T_INC(X - 1))
            End If
        Next X

        GC = 32.2 'set gravity constant

        TBASE = 1716.0
        CON_MS_TO_SFD = SG * PB * 144.0 / (3600.0 * TBASE * TB)

        Z = 1 'Assume for first pass
        ' Wave speed is the square root of (Z * TBASE / SG) * TF. Z stays 1 unless Calc_Z supplies
        ' compressibility below.
        FPSEC_C = (Z * TBASE / SG * TF) ^ 0.5 'set constant wave speed in ft/sec..

        'SET INITIAL PRESSURE/FLOW AT NODE 1
        P_REAL(1) = P_1_NOW
        P_REAL_OLD(1) = P_1_NOW
        Q_REAL_OLD(1) = Q_TINC(1)
        Q_REAL(1) = Q_TINC(1)

        ReDim S_ELEV(N_REAL_SEG)
        ReDim EXP_S(N_REAL_SEG)
        ReDim F_S(N_REAL_SEG)
        ReDim R(N_REAL_SEG)
        ReDim C(N_REAL_SEG)

        'STEADY STATE RESULTS...
        NDS_PER_PIPE = 0
        ' The steady profile gives each segment's downstream pressure from P_down^2 = (P_up^2 - R
        ' * Q^Q_EXP) / EXP_S. With P_up of 100, a friction term of 1900 and EXP_S of 1, this gives
        ' sqrt(8100) = 90.
        For X = 1 To PIPE_CNT
            'SET COUNTERS...
            NODE_BEG = NDS_PER_PIPE + 1
            NDS_PER_PIPE = NDS_PER_PIPE + N(X)
            If NDS_PER_PIPE = N_REAL_NODE Then
                Exit For
            End If

            For I_NODE = NODE_BEG To NDS_PER_PIPE
                ' With Calc_Z nonzero, compressibility at the segment's upstream pressure resets
                ' the wave speed used for that segment's S_ELEV and C. A non-positive Z falls back
                ' to 1.
                If Calc_Z <> 0 Then
                    Z = Calc_ZF(Calc_Z, P_REAL_OLD(I_NODE), PATM(I_NODE), PB, TB, SG, TF, PRP, ROE, IGNORED, 0, 1)
                    If Z <= 0 Then Z = 1
                    FPSEC_C = (Z * TBASE / SG * TF) ^ 0.5
                End If
                ' Elevation term 2 * g * (rise between the segment's nodes) / c^2.
                S_ELEV(I_NODE) = 2.0 * GC * (Z_PATM(I_NODE + 1) - Z_PATM(I_NODE)) / FPSEC_C ^ 2
                EXP_S(I_NODE) = Math.Exp(S_ELEV(I_NODE))
                EXP_S(I_NODE) = 1
                F_S(I_NODE) = 1
                If Math.Abs(S_ELEV(I_NODE)) > 0.0001 Then F_S(I_NODE) = (EXP_S(I_NODE) - 1.0) / S_ELEV(I_NODE)
                F_S(I_NODE) = 1
                ' Each segment gets an equal share of its pipe's length. Calc_R sizes R for that
                ' share and also returns Q_EXP through its ByRef argument.
                XL(I_NODE) = L(X) / N(X)
                R(I_NODE) = Calc_R(EQ, TB, PB, U, D(X), E(X), SG, TF, XL(I_NODE), Q_EXP)
                ' 0.7854 * D^2 is the pipe's cross-sectional area. C scales flow differences into
                ' pressure terms in both transient sweeps.
                C(I_NODE) = FPSEC_C / (0.7854 * D(X) ^ 2) * CON_MS_TO_SFD / 144
                Q_REAL_OLD(I_NODE + 1) = Q_REAL_OLD(1)
                Q_REAL(I_NODE + 1) = Q_REAL_OLD(I_NODE + 1)
                DP_CAL = (P_REAL_OLD(I_NODE) ^ 2 - R(I_NODE) * Q_REAL_OLD(I_NODE) ^ Q_EXP) / EXP_S(I_NODE)
                ' A friction drop larger than the upstream squared pressure stops the run here
                ' with -4, before any time step is taken.
                If DP_CAL > 0 Then
                    P_REAL_OLD(I_NODE + 1) = DP_CAL ^ 0.5
                Else
                    ERR_CODE = -4
                    GoTo CALC_END
                End If
                P_REAL(I_NODE + 1) = P_REAL_OLD(I_NODE + 1)
            Next I_NODE
        Next X

        If SS_FLAG <> 0 Then
            If Get_Is_Whole(COUNT_STEP, DSPLY_INC) <> 0 Then GoTo LINEOUT1
            GoTo TIME_LOOP_TOP
        End If

        ' KE_BAR grows with total length over the first pipe's diameter. It is used only in
        ' choosing the time step.
        KE_BAR = 0.007 * SUM_LEN / D(1)
        OUT_TXT0 = OUT_TXT0 + LINEFEED
        OUT_TXT0 = OUT_TXT0 + "System Summary..." + LINEFEED
        OUT_TXT0 = OUT_TXT0 + LINEFEED
        OUT_TXT0 = OUT_TXT0 + vbTab + "Pipe Count = " + Format(PIPE_CNT, "") + LINEFEED
        OUT_TXT0 = OUT_TXT0 + vbTab + "Segment Count = " + Format(N_REAL_SEG, "") + LINEFEED
        OUT_TXT0 = OUT_TXT0 + vbTab + "Node/Junction Count = " + Format(N_REAL_NODE, "") + LINEFEED
        OUT_TXT0 = OUT_TXT0 + LINEFEED
        OUT_TXT0 = OUT_TXT0 + vbTab + "Total Pipe Length = " + Format(SUM_LEN / LU, "0.00") + " " + LUS + LINEFEED
        OUT_TXT0 = OUT_TXT0 + vbTab + "Time Period Count = " + Format(T_CNT, "") + LINEFEED
        OUT_TXT0 = OUT_TXT0 + LINEFEED
        OUT_TXT0 = OUT_TXT0 + vbTab + "Starting Supply/Inlet Pressure = " + Format(P1 / PU, "0.00") + " " + PUS + LINEFEED
        ' Prints the first demand flow, converted with QU and labelled with QUS.
        OUT_TXT0 = OUT_TXT0 + vbTab + "Starting Demand/Outlet Flow Pressure = " + Format(Q_INC(1) / QU, "0.000") + " " + QUS + LINEFEED
        OUT_TXT0 = OUT_TXT0 + LINEFEED
        OUT_TXT0 = OUT_TXT0 + "Steady/Intial State Results..." + LINEFEED
        OUT_TXT0 = OUT_TXT0 + LINEFEED
        OUT_TXT0 = OUT_TXT0 + "Time Step = 0, T = " + Format(DT * FACT_SEC_TO_UNITS, "0.0") + " " + TIMEUS + LINEFEED
        OUT_TXT0 = OUT_TXT0 + vbTab + "   Node" + vbTab + vbTab + "P, " + PUS + vbTab + vbTab + "Q, " + QUS + LINEFEED

        ' COUNT_PLT counts snapshots, and each snapshot adds N_REAL_NODE records. The steady
        ' profile is snapshot 1.
        COUNT_PLT = COUNT_PLT + 1
        For X = 1 To N_REAL_NODE
            TRAN_CNT = TRAN_CNT + 1
            ' VB upper bounds are inclusive, so index COUNT_MAX is still valid when the array
            ' grows at that point. Here it grows by DAT_INC; in LINEOUT1 it grows by a factor of
            ' 1.5.
            If TRAN_CNT = COUNT_MAX Then
                COUNT_MAX = COUNT_MAX + DAT_INC
                ReDim Preserve PLOT_DAT(COUNT_MAX)
            End If
            With PLOT_DAT(TRAN_CNT)
                .T = DT
                ' Stored pressure is gauge pressure in display units. Stored elevation is the raw
                ' node elevation.
                .P = (P_REAL(X) - PATM(X)) / PU 'CONVERT PSIA TO DISPLAY UNITS
                .Q = Q_REAL(X) / (QU * DQ_DTTM) 'CONVERT CFS TO DISPLAY UNITS
                .E = Z_PATM(X)
                .L = XL(X)
            End With
            OUT_TXT0 = OUT_TXT0 + vbTab + "   " + Format(X, "") + vbTab + vbTab + Format((P_REAL(X) - PATM(X)) / PU, "0.00") + vbTab + vbTab + Format(Q_REAL(X) / (QU * DQ_DTTM), "0.000") + LINEFEED
        Next X

        OUT_TXT0 = OUT_TXT0 + LINEFEED
        OUT_TXT0 = OUT_TXT0 + LINEFEED
        OUT_TXT0 = OUT_TXT0 + "Unsteady/Transient State Results..." + LINEFEED
        OUT_TXT0 = OUT_TXT0 + LINEFEED
        OUT_TXT0 = OUT_TXT0 + "Time Step Display Increment = " + Format(DSPLY_INC, "") + LINEFEED
        ' Skips LINEOUT1 so the steady snapshot is not written twice.
        GoTo TIME_LOOP_TOP

        'OUTPUT RESULTS FOR DISPLAYED TIME STEPS...
LINEOUT1:
        ' Timed snapshots build up in OUT_TXT while the summary stays in OUT_TXT0; CALC_END joins
        ' them. The step label shows COUNT_PLT before it is incremented.
        OUT_TXT = OUT_TXT + LINEFEED
        OUT_TXT = OUT_TXT + "Time Step = " + Format(COUNT_PLT, "") + ", T = " + Format(DT * FACT_SEC_TO_UNITS, "0.0") + " " + TIMEUS + LINEFEED
        OUT_TXT = OUT_TXT + vbTab + "   Node" + vbTab + vbTab + "P, " + PUS + vbTab + vbTab + "Q, " + QUS + LINEFEED
        COUNT_PLT = COUNT_PLT + 1
        For X = 1 To N_REAL_NODE
            TRAN_CNT = TRAN_CNT + 1
            If TRAN_CNT = COUNT_MAX Then
                COUNT_MAX = CInt(COUNT_MAX * 1.5)
                ReDim Preserve PLOT_DAT(COUNT_MAX)
            End If
            With PLOT_DAT(TRAN_CNT)
                .T = DT
                .P = (P_REAL(X) - PATM(X)) / PU 'CONVERT PSIA TO DISPLAY UNITS
                .Q = Q_REAL(X) / (QU * DQ_DTTM) 'CONVERT CFS TO DISPLAY UNITS
                .E = Z_PATM(X)
            End With
            OUT_TXT = OUT_TXT + vbTab + "   " + Format(X, "") + vbTab + vbTab + Format((P_REAL(X) - PATM(X)) / PU, "0.00") + vbTab + vbTab + Format(Q_REAL(X) / (QU * DQ_DTTM), "0.000") + LINEFEED
        Next X

TIME_LOOP_TOP:
        ' The loop stops only once DT is past T_MAX, so a step that lands exactly on T_MAX is
        ' followed by one more step.
        If DT > T_MAX Then GoTo CALC_END

        If I_PERIOD <= T_CNT Then
            ' A new period starts when the next step would overshoot T_INC(I_PERIOD). I_DTIME then
            ' names the interval now being stepped. On the first pass DT is 0 and DT_INC is 1, so
            ' the branch runs whenever T_INC(1) is below 1.
            If DT + DT_INC > T_INC(I_PERIOD) Then
                'NEW TIME PERIOD - SET TIME STEP...
                I_PERIOD = I_PERIOD + 1
                ' B1 relates the inlet flow to the wave speed, inlet pressure and first-pipe area.
                ' B2 compares 1.571 wave transits of the line with the period length. B3 is the
                ' relative demand change. The floors keep the divisions in B5 finite.
                B1 = FPSEC_C * Q_TINC(I_PERIOD - 1) * CON_MS_TO_SFD / (P_1_NOW * 0.7854 * D(1) ^ 2)
                B2 = 0.01
                B3 = 0.01
                If I_PERIOD <= T_CNT Then
                    B2 = 1.571 * SUM_LEN / (FPSEC_C * (T_INC(I_PERIOD) - T_INC(I_PERIOD - 1)))
                    B3 = Math.Abs(Q_TINC(I_PERIOD) - Q_TINC(I_PERIOD - 1)) / (Q_TINC(I_PERIOD - 1) + 0.01)
                    If B2 < 0.01 Then B2 = 0.01
                    If B3 < 0.01 Then B3 = 0.01
                End If
                If B1 < 0.001 Then B1 = 0.001
                B4 = (1 - 2.0 * KE_BAR * B1 ^ 2) ^ 0.5
                ' B5 multiplies the single-segment transit time XL(1) / FPSEC_C, and is capped at
                ' EPSP.
                B5 = (1 - (KE_BAR * B1 / N_REAL_SEG) ^ 2 / (3.0 * B4) + EPSQ * (B4 * (1 + (KE_BAR * B1 * B2) ^ 2)) ^ 0.5 / (B1 * B2 * B3)) ^ 0.5
                If B5 > EPSP Then B5 = EPSP
                I_DTIME = I_PERIOD - 1
                ' After the last boundary there is no next interval, so the previous interval's
                ' length is reused.
                If I_DTIME < T_CNT Then
                    DELTAT = T_INC(I_DTIME + 1) - T_INC(I_DTIME)
                Else
                    DELTAT = T_INC(I_DTIME) - T_INC(I_DTIME - 1)
                End If
                ' The raw step is limited to at least DELTAT / 100, then rounded so that a whole
                ' number of steps fills the period. With DELTAT of 600 and a raw step of 7: 600 /
                ' 7 is about 85.7, CShort gives 86, and the step becomes about 6.98.
                DT_INC = XL(1) * B5 / FPSEC_C
                If DELTAT / DT_INC > 100 Then DT_INC = DELTAT / 100
                DT_INC = CShort(DELTAT / DT_INC)
                If DT_INC = 0 Then DT_INC = 1
                DT_INC = DELTAT / DT_INC
                OUT_TXT = OUT_TXT + LINEFEED
                OUT_TXT = OUT_TXT + "Time Step For Period " + Format(I_DTIME, "") + " = " + Format(DT_INC * FACT_SEC_TO_UNITS, "0.0") + " " + TIMEUS + LINEFEED
                NDS_PER_PIPE = 0
                ' XFT is each segment's Courant number: wave speed 1200, step 7 and length 1000
                ' give 8.4. Both sweeps use it through 1 / XFT - XFT.
                For X = 1 To N_REAL_SEG
                    B5 = FPSEC_C * DT_INC / XL(X)
                    XFT(X) = B5
                Next X
                ' Flow tolerance for the period is half the absolute demand slope, so 0.1 per
                ' second gives 0.05. Flat demand falls back to 0.0001 of the demand, or 0.001 when
                ' the demand is zero.
                EPSQ_USE = Math.Abs(QP_INC(I_DTIME)) * 0.5
                If EPSQ_USE = 0 Then
                    If Q_TINC(I_DTIME) <> 0 Then
                        EPSQ_USE = Q_TINC(I_DTIME) * 0.0001
                    Else
                        EPSQ_USE = 0.001
                    End If
                End If
            End If
        End If

        ' Each node is extrapolated linearly as 2 * current - previous. The change since the
        ' previous step is counted against tolerance before the old values are overwritten.
        DT = DT + DT_INC
        COUNT_STEP = COUNT_STEP + 1
        SS_FLAG = 0
        CNT_GLOBAL_Q = 0
        CNT_GLOBAL_P = 0
        'EXTRAPOLATE FLOWS AND PRESSURES FOR THE NEW TIME STEP...
        For X = 1 To N_REAL_NODE
            If Math.Abs(Q_REAL(X) - Q_REAL_OLD(X)) <= EPSQ_USE Then CNT_GLOBAL_Q = CNT_GLOBAL_Q + 1
            DQ_CAL = 2 * Q_REAL(X) - Q_REAL_OLD(X)
            Q_REAL_OLD(X) = Q_REAL(X)
            Q_REAL(X) = DQ_CAL
            If Math.Abs(P_REAL(X) - P_REAL_OLD(X)) <= EPSP_USE Then CNT_GLOBAL_P = CNT_GLOBAL_P + 1
            DP_CAL = 2.0 * P_REAL(X) - P_REAL_OLD(X)
            P_REAL_OLD(X) = P_REAL(X)
            P_REAL(X) = DP_CAL
        Next X
        ' Only after the first step of a period, and only when every node stayed within both
        ' tolerances, is the state flagged steady and the inlet flow reset to the period's
        ' starting demand.
        If DT > DT_INC + T_INC(I_DTIME) Then
            If CNT_GLOBAL_Q = N_REAL_NODE And CNT_GLOBAL_P = N_REAL_NODE Then
                SS_FLAG = 1
                Q_REAL_OLD(1) = Q_TINC(I_DTIME)
                Q_REAL(1) = Q_REAL_OLD(1)
            End If
        End If

        ' The first sweep uses FRF of 0, which drops every B_NR term. Later sweeps first compare
        ' flows with the previous sweep and pressures with the previous time step, and they leave
        ' the loop once all nodes are within tolerance.
        For ITER_CNT = 1 To ITER_MAX
            If ITER_CNT > 1 Then
                FRF = 1
            Else
                FRF = 0
            End If
            If ITER_CNT > 1 Then
                CNT_ITER_Q = 0
                CNT_ITER_P = 0
                For X = 1 To N_REAL_NODE
                    If Math.Abs(Q_REAL(X) - Q_REAL_OLD_NR(X)) <= EPSQ_USE Then CNT_ITER_Q = CNT_ITER_Q + 1
                    Q_REAL_OLD_NR(X) = Q_REAL(X)
                    If Math.Abs(P_REAL(X) - P_REAL_OLD(X)) <= EPSP_USE Then CNT_ITER_P = CNT_ITER_P + 1
                Next X
                If CNT_ITER_Q = N_REAL_NODE And CNT_ITER_P = N_REAL_NODE Then
                    Exit For
                End If
            Else
                For X = 1 To N_REAL_NODE
                    Q_REAL_OLD_NR(X) = Q_REAL(X)
                Next X
            End If

            ' Outlet demand is set once per step by linear interpolation within the period. Within
            ' 0.1 of the final boundary and beyond, it is held at the last demand.
            If ITER_CNT = 1 Then
                If DT + 0.1 <= T_INC(T_CNT) Then
                    Q_REAL(N_REAL_NODE) = Q_TINC(I_DTIME) + QP_INC(I_DTIME) * (DT - T_INC(I_DTIME))
                Else
                    Q_REAL(N_REAL_NODE) = Q_TINC(T_CNT)
                End If
            End If

            'PRESSURES...
            For X = 2 To N_REAL_NODE
                ' Each downstream pressure is the positive root of AQ * P^2 + BQ * P + CQ = 0,
                ' built from the new flow at X and the upstream node's previous-step values. With
                ' AQ 1, BQ 0 and CQ -8100 the root is 90. A negative discriminant ends the run
                ' with -5.
                CONVERGED = 0
                A_NR = C(X - 1) * XFT(X - 1) * (Q_REAL(X) - Q_REAL_OLD(X - 1))
                B_NR = 0.5 * (1.0 / XFT(X - 1) - XFT(X - 1)) * C(X - 1) * FRF
                D_NR = B_NR * (Q_REAL_OLD_NR(X - 1) - Q_REAL_OLD(X - 1) + Q_REAL(X) - Q_REAL_OLD(X))
                AQ_NR = EXP_S(X - 1)
                BQ_NR = A_NR - D_NR
                CQ_NR = A_NR * P_REAL_OLD(X - 1) - P_REAL_OLD(X - 1) ^ 2 + R(X - 1) * F_S(X - 1) * (0.5 * Math.Abs(Q_REAL(X) + Q_REAL_OLD(X - 1))) ^ Q_EXP + D_NR * P_REAL_OLD(X - 1)
                DISC_NR = BQ_NR ^ 2 - 4 * AQ_NR * CQ_NR
                If DISC_NR >= 0 Then
                    CONVERGED = 1
                    P_NR = (-BQ_NR + DISC_NR ^ 0.5) / (2 * AQ_NR)
                End If
                P_REAL(X) = P_NR
                If CONVERGED = 0 Then
                    MsgBox("P")
                    ERR_CODE = -5
                    GoTo CALC_END
                End If
            Next X

            'FLOWS (NEWTON ITERATION)...
            For X = 1 To N_REAL_NODE - 1
                ' Newton's method on FP(Q) = 0 for each segment's upstream flow, with FPP as its
                ' slope. RF folds 0.5^Q_EXP into R, so friction acts on half the magnitude of the
                ' summed flows. The solve stops when a correction is within EPSQ_USE and fails
                ' with -6 after NR_MAX tries.
                CONVERGED = 0
                For Y = 1 To NR_MAX
                    A_NR = C(X) * XFT(X)
                    B_NR = 0.5 * C(X) * (1.0 / XFT(X) - XFT(X)) * FRF
                    P_DIF = P_REAL(X) + P_REAL_OLD(X + 1)
                    D_NR = (A_NR + B_NR) * P_DIF
                    RF = R(X) * F_S(X) * 0.5 ^ Q_EXP
                    FP_NR = Q_REAL(X) * D_NR + RF * Math.Abs(Q_REAL(X) + Q_REAL_OLD(X + 1)) ^ Q_EXP - A_NR * Q_REAL_OLD(X + 1) * P_DIF - P_REAL(X) ^ 2 + P_REAL_OLD(X + 1) ^ 2 * EXP_S(X) + B_NR * P_DIF * (Q_REAL_OLD_NR(X + 1) - Q_REAL_OLD(X) - Q_REAL_OLD(X + 1))
                    FPP_NR = D_NR + Q_EXP * RF * Math.Abs(Q_REAL(X) + Q_REAL_OLD(X + 1)) ^ (Q_EXP - 1)
                    DQ_CAL = -FP_NR / FPP_NR
                    Q_REAL(X) = Q_REAL(X) + DQ_CAL
                    If Math.Abs(DQ_CAL) <= EPSQ_USE Then
                        CONVERGED = 1
                        Exit For
                    End If
                Next Y
                System.Diagnostics.Debug.WriteLine(Str(ITER_CNT) + Str(X) + " " + Format(Q_REAL(N_REAL_NODE), "0") + " " + Format(Q_REAL(X), "0"))
                If CONVERGED = 0 Then
                    MsgBox("Q" + Str(DT) + Str(X) + Str(Q_REAL(X)) + Str(EPSQ_USE))
                    ERR_CODE = -6
                    GoTo CALC_END
                End If
            Next X
        Next ITER_CNT

        ' A snapshot is written only on steps that Get_Is_Whole accepts for DSPLY_INC; otherwise
        ' the next step starts at once.
        If Get_Is_Whole(COUNT_STEP, DSPLY_INC) <> 0 Then GoTo LINEOUT1
        GoTo TIME_LOOP_TOP

CALC_END:
        ' D is passed ByRef and belongs to the caller, so it is not erased here.
        Erase PATM, Z_PATM, Q_REAL_OLD, Q_REAL, Q_REAL_OLD_NR, P_REAL_OLD, P_REAL, XFT, Q_TINC, QP_INC, S_ELEV, EXP_S, R, C

        ' The header record holds the plot record count, the snapshot count and the total length.
        PLOT_DAT(0).P = TRAN_CNT
        PLOT_DAT(0).Q = COUNT_PLT
        PLOT_DAT(0).L = SUM_LEN

        OUT_TXT = OUT_TXT0 + OUT_TXT + LINEFEED
        ' COUNT_STEP includes any step that failed part-way, so an incomplete run reports the step
        ' it stopped in.
        If ERR_CODE = 0 Then
            OUT_TXT = OUT_TXT + "Solution Complete - " + Format(COUNT_STEP, "") + " Time Steps Used..." + LINEFEED
        Else
            OUT_TXT = OUT_TXT + "***Solution Incomplete - " + Format(COUNT_STEP, "") + " Time Steps Completed..." + LINEFEED
        End If

        Call Set_App_Wait(0)
        Return ERR_CODE

    End Function

End Module
