Option Strict Off
Option Explicit On

Imports System.Math
Partial Module FNCT_TRAN

    ''' <summary>
    ''' Simulates unsteady gas flow through a chain of pipe segments. It first builds a steady
    ''' pressure profile by marching from the inlet pressure at the first-period demand. It then
    ''' advances time in steps sized for each demand period. Each step extrapolates node pressures
    ''' and flows, solves the inlet flow by Newton-Raphson, solves the outlet pressure from a
    ''' quadratic, and updates every interior node, repeating up to DP_DIV_MAX passes. The first
    ''' numbered labelled jump, DISPLAY, re-enters the time loop after appending a node table to
    ''' OUT_TXT and PLOT_DAT. Every exit goes through FINISH, where IERR selects the closing message
    ''' and the summary text is put in front of the step output.
    ''' </summary>
    Function Calc_Wylie_Tran_6(ByRef PIPE_CNT As Short, ByRef ST() As String, ByRef D() As Single, ByRef L() As Single, ByRef E() As Single, ByRef N() As Short, ByRef Z1() As Single, ByRef Z2() As Single, ByRef P1 As Single, ByRef TF As Single, ByRef T_MAX As Single, ByRef T_CNT As Short, ByRef Q_INC() As Double, ByRef T_INC() As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG As Single, ByRef U As Single, ByRef Calc_Z As Short, ByRef PRP As String, ByRef PATM_METHOD As Short, ByRef OUT_TXT As String, ByRef QU As Single, ByRef QUS As String, ByRef PU As Single, ByRef PUS As String, ByRef LU As Single, ByRef LUS As String, ByVal DSPLY_INC As Short, ByRef PLOT_DAT() As PLOT_DATA, ByRef TIMEUS As String, ByRef EQ As Short, ByRef SS_END As Short, ByRef IGNORED As Short) As Short
        'DESCRIPTION:
        'Calculate steady state flow for pipeline(s)

        'LOCAL VARIABLES:
        'C1         SNGL    X-Section Area Conversion Constant
        'C          SNGL    Compressibility Factor

        Dim TMP_SNGL As Single
        Dim QQ_NR As Double
        Dim CONVER As Short
        Dim ROE As Single
        Dim PAT, SS_FND_FULL As Short
        Dim AEXP As Single
        Dim QUAD_ROOT As Double
        Dim TRAN_TIME As Single = 0
        ' Starting DT of 1 only matters for the first period check in the time loop; each new
        ' period replaces it with a computed step.
        Dim DT As Single = 1
        Dim LEN_OLD As Double = 0
        Dim T_LOC As Short = 1
        Dim W_INT As Short = 30

        ' W_INT is the iteration cap for both the inlet and interior Newton loops; a loop that
        ' reaches it without a small enough step ends the run with an error code.
        W_INT = 50

        '-----------------------------------------------------------------------

        Dim C, DP_TOL, DIV_MAX, DTS, MULT As Single
        Dim DP_DIV_MAX As Short
        Dim I, K, T As Integer
        Dim Z_BEG() As Single
        Dim B, R, C1 As Single
        Dim PSQ(), PSQ_INTRA() As Single
        Dim Q2SQ_PREV(), Q2SQ() As Double
        Dim B_CALC(), B_EXP(), B_EXP1(), R_X_SECTOR(), A_NR_FLO() As Single
        Dim W As Short
        Dim P_CHG, TAU, f_coef, X, X1 As Single
        Dim ZS_CALC() As Single
        Dim IS_SQR, IS_ON As Single
        Dim J As Short
        Dim Q2SQ_CALC() As Double
        Dim SUM_Q, SUM_P As Double
        Dim C_EXP As Single
        Dim PR_NR, PR_NR1, DIFF_EQTN, DIFF_EQTN1 As Double
        Dim IERR As Short = 0

        ' OUT_TXT collects the per-step tables, and TMP_OUT_TXT holds the summary that FINISH
        ' places in front of them.
        OUT_TXT = ""

        Dim PATM_BEG() As Single
        Dim SUM_NODE As Short
        Dim PSIA, GC As Single
        Dim SEG_TOT As Integer
        Dim DTX() As Double
        Dim DX_M, TIME1_TO_TIME2 As Single
        Dim SS_AVG_FLOW_DIFF() As Single
        Dim SS_CNT_SOLO, SS_CNT_FULL As Short
        Dim Q_CNT As Integer
        Dim TMP_OUT_TXT As String = ""

        Q_CNT = 0

        Dim DISP_CNT, PLOT_CNT, DSPLY_CNT As Integer
        Dim PRT_CNT As Integer = 0

        PLOT_CNT = 0

        Dim TIME_UNIT As Double = 1
        Dim S2H As Single
        Dim IS_Q_SS, IS_P_SS As Short
        Dim SUM_Q_P, DISC, A_QUAD, B_QUAD, C_QUAD As Double
        Dim SUM_SEG As Integer
        Dim ZP As Single
        Dim FRIC() As Single
        Dim PSQ_END_BEG, MAX_PRESS_DIFF, MAX_FLOW_DIFF, HOLD_PRS, HOLD_Q As Single
        Dim END_BEG_Q_P, END_BEG_p_Q, END_END_Q_P, END_END_p_Q, MULT_CALC_Q, MULT_CALC_Q_P As Double
        Dim NODE_T As Short

        ' Internal time is in seconds; multiplying by S2H gives the user's time unit for every
        ' printed time.
        S2H = TIME_UNIT / Calc_Fact("TIMESUS", TIMEUS, 0)

        ' Paired with Set_App_Wait(0) at FINISH, which every exit path, including error jumps,
        ' passes through.
        Set_App_Wait(-1)


        ' Nodes are one more than segments: pipes with N = 3 and 4 give 7 segments and 8 nodes.
        SEG_TOT = 0
        For I = 1 To PIPE_CNT
            SEG_TOT = SEG_TOT + N(I)
        Next I

        SUM_NODE = SEG_TOT + 1

        ' Node arrays are used from index 1, so index 0 is free.
        ReDim PATM_BEG(SUM_NODE), Z_BEG(SUM_NODE)


        ' Starting plot capacity is ten rows per node per demand period; it grows when filled.
        DSPLY_CNT = CInt(SUM_NODE) * T_CNT * 10

        DISP_CNT = DSPLY_CNT

        ReDim PLOT_DAT(DISP_CNT)
        ' PLOT_DAT(0) is a header row: T holds the node count, and FINISH stores the plot row
        ' count, printed block count and total length in P, Q and L.
        PLOT_DAT(0).T = SUM_NODE


        'Calc Patm At Nodes

        PATM_BEG(1) = Calc_Patm(Z1(1), Z1(1), PATM_METHOD)
        Z_BEG(1) = Z1(1)

        SUM_SEG = 0

        For I = 1 To PIPE_CNT

            ' Elevation step per segment, from pipe inlet minus outlet divided by the segment
            ' count.
            ZP = (Z1(I) - Z2(I)) / N(I)
            LEN_OLD = LEN_OLD + L(I)

            ' W and SUM_SEG bracket the global segment numbers of pipe I: with N = 3 and 4, pipe 1
            ' owns segments 1..3 and pipe 2 owns 4..7. Segment T joins node T to node T+1.
            W = SUM_SEG + 1
            SUM_SEG = SUM_SEG + N(I)

            For T = W To SUM_SEG
                Z_BEG(T + 1) = Z1(I) - ZP * (T - W + 1)
                PATM_BEG(T + 1) = Calc_Patm(Z_BEG(T + 1), Z_BEG(T + 1), PATM_METHOD)
            Next T

        Next I

        'INITIALIZE VARIABLES
        PSIA = P1 + PATM_BEG(1)

        DTS = 1

        ' MULT scales with absolute inlet pressure; e.g. 250 gives 0.01. It later serves as the
        ' pressure convergence tolerance.
        If (PSIA < 1) Then
            MULT = 0.0001
        ElseIf (PSIA < 100) Then
            MULT = 0.001
        Else
            MULT = 0.01
        End If

        DP_TOL = PSIA * MULT * 0.01

        DP_TOL = 0.03 * MULT
        ' DIV_MAX caps the step-size multiplier X1; DP_DIV_MAX caps the correction passes per time
        ' step.
        DIV_MAX = 50
        DP_DIV_MAX = 100

        ReDim Q2SQ_PREV(SEG_TOT + 1), Q2SQ(SEG_TOT + 1), Q2SQ_CALC(SEG_TOT + 1), PSQ_INTRA(SEG_TOT + 1), PSQ(SEG_TOT + 1), ZS_CALC(SEG_TOT + 1), FRIC(SEG_TOT + 1)

        ReDim DTX(T_CNT), SS_AVG_FLOW_DIFF(T_CNT)


        'Calc Demand For Each Time

        DX_M = 1

        ' DTX holds each period's demand, and SS_AVG_FLOW_DIFF(I-1) holds the slope to the next
        ' period: demands 10 and 20 at times 0 and 100 give 0.1. The last slope stays zero.
        For I = 1 To T_CNT

            DTX(I) = Q_INC(I) * DX_M

            If (I > 1) Then SS_AVG_FLOW_DIFF(I - 1) = (DTX(I) - DTX(I - 1)) / (T_INC(I) - T_INC(I - 1))

        Next I


        'Set gas law and gravity constants
        GC = 32.2
        R = 1716
        ' C1 feeds both A_NR_FLO and the pressure-change estimate P_CHG.
        C1 = SG * PB * 144.0 / (3600.0 * R * TB)

        'ROUGH AND EFFICIENCY FACTOR
        C = 1

        'Calulate Pipeline Segment Constants

        'Calc Compressibilty Factor

        '-------------   ZF Calc 1 -------------------
        B = (C * R / SG * TF) ^ 0.5


        'DISTRIBUTE HEADER PRESSURE

        PSQ(1) = PSIA
        PSQ_INTRA(1) = PSIA

        'CALC GAS WEIGHT FLOWS
        Q2SQ_PREV(1) = DTX(1)
        Q2SQ(1) = DTX(1)
        ReDim B_CALC(SEG_TOT), B_EXP(SEG_TOT), B_EXP1(SEG_TOT), R_X_SECTOR(SEG_TOT), A_NR_FLO(SEG_TOT)

        SUM_SEG = 0

        For I = 1 To PIPE_CNT

            'INCREMENT NODE
            W = SUM_SEG + 1
            SUM_SEG = SUM_SEG + N(I)

            If (SUM_SEG = SUM_NODE) Then Exit For

            For T = W To SUM_SEG

                '-----------   ZF Calc 2 ---------------

                If (Calc_Z <> 0) Then
                    ' Compressibility is taken at the segment's upstream pressure, and a
                    ' non-positive result falls back to 1. B is recomputed per segment, so after
                    ' this loop B holds the last segment's value for the time stepping.
                    C = Calc_ZF(Calc_Z, PSQ_INTRA(T), PATM_BEG(T), PB, TB, SG, TF, PRP, ROE, IGNORED, 0, 1)
                    If (C <= 0) Then C = 1
                    B = (C * R / SG * TF) ^ 0.5
                End If

                B_CALC(T) = 2.0 * GC * (Z_BEG(T + 1) - Z_BEG(T)) / B ^ 2

                B_EXP(T) = Exp(B_CALC(T))
                ' B_EXP and B_EXP1 end at 1 for every segment, so the elevation weights in the
                ' march and in the transient equations all multiply by 1.
                B_EXP(T) = 1
                B_EXP1(T) = 1

                If (Abs(B_CALC(T)) > 0.0001) Then B_EXP1(T) = (B_EXP(T) - 1.0) / B_CALC(T)

                B_EXP1(T) = 1

                ' FRIC holds segment length, the pipe length split evenly: 1000 over 4 segments
                ' gives 250. It is the dx in the step size and in ZS_CALC.
                FRIC(T) = L(I) / N(I)

                'RESISTANCE FACTOR
                R_X_SECTOR(T) = Calc_R(EQ, TB, PB, U, D(I), E(I), SG, TF, FRIC(T), AEXP)


                ' Flow coefficient: B divided by pipe cross-section area (0.7854*D^2), scaled by
                ' C1/144.
                A_NR_FLO(T) = B / (0.7854 * D(I) ^ 2) * C1 / 144

                '_________Pull Solution For Pressure or Flow___________

                Q2SQ_PREV(T + 1) = Q2SQ_PREV(1)
                Q2SQ(T + 1) = Q2SQ_PREV(T + 1)


                'CALC PRESSURE SQUARED..(P1/Z1)^2-(P2/Z2)^2

                IS_SQR = (PSQ_INTRA(T) ^ 2 - R_X_SECTOR(T) * Q2SQ_PREV(T) ^ AEXP) / B_EXP(T)
                If (IS_SQR > 0) Then
                    PSQ_INTRA(T + 1) = IS_SQR ^ 0.5
                Else
                    IERR = -4
                    GoTo FINISH
                End If

                PSQ(T + 1) = PSQ_INTRA(T + 1)

            Next T

        Next I


        ' SS_FND_FULL is still zero on this single pass, so the summary below is always built.
        If (SS_FND_FULL <> 0) Then
            If (Get_Is_Whole(Q_CNT, DSPLY_INC) <> 0) Then GoTo DISPLAY
            GoTo NEXT_T1
        End If

        ' TMP_SNGL depends only on total length over the first pipe's diameter; it feeds the
        ' step-size estimate X and X1.
        TMP_SNGL = 0.007 * LEN_OLD / D(1)


        '- - - - - Pipeline System Summary - - - - - 

        TMP_OUT_TXT = TMP_OUT_TXT + LINEFEED
        TMP_OUT_TXT = TMP_OUT_TXT + "System Summary..." + LINEFEED
        TMP_OUT_TXT = TMP_OUT_TXT + LINEFEED

        TMP_OUT_TXT = TMP_OUT_TXT + vbTab & "Pipe Count = " & Format(PIPE_CNT) & LINEFEED
        TMP_OUT_TXT = TMP_OUT_TXT + vbTab & "Segment Count = " & Format(SEG_TOT) & LINEFEED
        TMP_OUT_TXT = TMP_OUT_TXT + vbTab & "Node/Junction Count = " & Format(SUM_NODE) & LINEFEED
        TMP_OUT_TXT = TMP_OUT_TXT + LINEFEED
        TMP_OUT_TXT = TMP_OUT_TXT + vbTab & "Total Pipe Length = " & Format(LEN_OLD / LU, "0.00") & " " & LUS & LINEFEED
        TMP_OUT_TXT = TMP_OUT_TXT + vbTab & "Time Period Count = " & Format(T_CNT) & LINEFEED
        TMP_OUT_TXT = TMP_OUT_TXT + LINEFEED

        TMP_OUT_TXT = TMP_OUT_TXT + vbTab & "Starting Supply/Inlet Pressure = " & Format(P1 / PU, "0.00") & " " & PUS & LINEFEED

        TMP_OUT_TXT = TMP_OUT_TXT + vbTab & "Starting Demand/Outlet Flow Pressure = " & Format(Q_INC(1) / QU, "0.000") & " " & QUS & LINEFEED
        TMP_OUT_TXT = TMP_OUT_TXT + LINEFEED
        TMP_OUT_TXT = TMP_OUT_TXT + "Steady/Intial State Results..." & LINEFEED

        TMP_OUT_TXT = TMP_OUT_TXT + LINEFEED

        TMP_OUT_TXT = TMP_OUT_TXT + "Time Step = 0, T = " & Format(TRAN_TIME * S2H, "0.0") & " " & TIMEUS & LINEFEED

        TMP_OUT_TXT = TMP_OUT_TXT + vbTab & "   Node" & vbTab & vbTab & "P, " & PUS & vbTab & vbTab & "Q, " & QUS & LINEFEED

        ' PRT_CNT counts printed blocks; the initial state counts as block 0.
        PRT_CNT = PRT_CNT + 1

        For I = 1 To SUM_NODE

            PLOT_CNT = PLOT_CNT + 1

            ' When the row index reaches capacity, the array grows by the starting capacity while
            ' keeping existing rows.
            If (PLOT_CNT = DISP_CNT) Then DISP_CNT = DISP_CNT + DSPLY_CNT : ReDim Preserve PLOT_DAT(DISP_CNT)

            With PLOT_DAT(PLOT_CNT)

                .T = TRAN_TIME
                ' Plotted and printed pressure is gauge: absolute node pressure minus that node's
                ' atmospheric pressure, in user units.
                .P = (PSQ(I) - PATM_BEG(I)) / PU
                .Q = Q2SQ(I) / (QU * DX_M)
                .E = Z_BEG(I)
                .L = FRIC(I)
            End With


            TMP_OUT_TXT = TMP_OUT_TXT + vbTab & "   " & Format(I) & vbTab & vbTab & Format((PSQ(I) - PATM_BEG(I)) / PU, "0.00") & vbTab & vbTab & Format(Q2SQ(I) / (QU * DX_M), "0.000") & LINEFEED
        Next

        TMP_OUT_TXT = TMP_OUT_TXT + LINEFEED
        TMP_OUT_TXT = TMP_OUT_TXT + LINEFEED

        TMP_OUT_TXT = TMP_OUT_TXT + "Unsteady/Transient State Results..." & LINEFEED
        TMP_OUT_TXT = TMP_OUT_TXT + LINEFEED

        TMP_OUT_TXT = TMP_OUT_TXT + "Time Step Display Increment = " & Format(DSPLY_INC) & LINEFEED

        GoTo NEXT_T1
' Reached when Get_Is_Whole(Q_CNT, DSPLY_INC) is nonzero after a step; it falls through into
' NEXT_T1 to continue the time loop.
DISPLAY:

        OUT_TXT = OUT_TXT + LINEFEED
        OUT_TXT = OUT_TXT + "Time Step = " & Format(PRT_CNT) & ", T = " & Format(TRAN_TIME * S2H, "0.0") & " " & TIMEUS & LINEFEED

        OUT_TXT = OUT_TXT + vbTab & "   Node" & vbTab & vbTab & "P, " & PUS & vbTab & vbTab & "Q, " & QUS & LINEFEED

        PRT_CNT = PRT_CNT + 1

        For I = 1 To SUM_NODE

            PLOT_CNT = PLOT_CNT + 1

            ' This path grows capacity by half again each time it fills.
            If (PLOT_CNT = DISP_CNT) Then DISP_CNT = DISP_CNT * 1.5 : ReDim Preserve PLOT_DAT(DISP_CNT)

            With PLOT_DAT(PLOT_CNT)

                .T = TRAN_TIME
                .P = (PSQ(I) - PATM_BEG(I)) / PU
                .Q = Q2SQ(I) / (QU * DX_M)
                .E = Z_BEG(I)
            End With


            OUT_TXT = OUT_TXT + vbTab & "   " & Format(I) & vbTab & vbTab & Format((PSQ(I) - PATM_BEG(I)) / PU, "0.00") & vbTab & vbTab & Format(Q2SQ(I) / (QU * DX_M), "0.000") & LINEFEED
        Next


NEXT_T1:
        ' T_LOC indexes the first demand period whose end time the next step would pass.
        Do While (TRAN_TIME <= T_MAX)

            If (T_LOC <= T_CNT) Then

                ' While the next step stays inside the current period, the step size, ZS_CALC and
                ' DTS from the last planning pass are reused.
                If (TRAN_TIME + DT <= T_INC(T_LOC)) Then GoTo CALC_SS

                T_LOC = T_LOC + 1

                ' P_CHG is floored at 0.001 below, which keeps the division in X1 away from zero.
                P_CHG = B * DTX(T_LOC - 1) * C1 / (PSIA * 0.7854 * D(1) ^ 2)
                TAU = 0.01
                f_coef = 0.01

                If (T_LOC <= T_CNT) Then
                    ' TAU and f_coef default to 0.01 after the last period and are floored at
                    ' 0.01; the +0.01 keeps f_coef finite when the previous demand is zero.
                    TAU = 1.571 * LEN_OLD / (B * (T_INC(T_LOC) - T_INC(T_LOC - 1)))  'TAU Single Pipe Time Constant (Sec)
                    f_coef = Abs(DTX(T_LOC) - DTX(T_LOC - 1)) / (DTX(T_LOC - 1) + 0.01)

                    If (TAU < 0.01) Then TAU = 0.01
                    If (f_coef < 0.01) Then f_coef = 0.01

                End If

                If (P_CHG < 0.001) Then P_CHG = 0.001
                X = (1 - 2 * TMP_SNGL * P_CHG ^ 2) ^ 0.5
                X1 = (1 - (TMP_SNGL * P_CHG / SEG_TOT) ^ 2 / (3 * X) + DP_TOL * (X * (1 + (TMP_SNGL * P_CHG * TAU) ^ 2)) ^ 0.5 / (P_CHG * TAU * f_coef)) ^ 0.5
                If (X1 > DIV_MAX) Then X1 = DIV_MAX


                'Calculate Time Step And # of Steps

                PAT = T_LOC - 1

                If (PAT < T_CNT) Then
                    TIME1_TO_TIME2 = T_INC(PAT + 1) - T_INC(PAT)
                Else
                    TIME1_TO_TIME2 = T_INC(PAT) - T_INC(PAT - 1)
                End If

                ' The step is rounded to a whole count per period. For example, a period of 3600 s
                ' with dx 1000, X1 2 and B 1200 gives 1.667 s. That is over 100 steps, so DT
                ' becomes 36 and the count is 100. A period of 100 with DT 30 gives CShort(3.33) =
                ' 3 steps of 33.33.
                DT = FRIC(1) * X1 / B
                If ((TIME1_TO_TIME2 / DT) > 100) Then DT = TIME1_TO_TIME2 / 100

                DT = CShort(TIME1_TO_TIME2 / DT)
                If (DT = 0) Then DT = 1

                DT = TIME1_TO_TIME2 / DT

                OUT_TXT = OUT_TXT + LINEFEED
                OUT_TXT = OUT_TXT + "Time Step For Period " & Format(PAT) & " = " & Format(DT * S2H, "0.0") & " " & TIMEUS & LINEFEED

                SUM_SEG = 0

                For I = 1 To SEG_TOT

                    ' ZS_CALC is each segment's B*DT/dx ratio; the equations below use both it and
                    ' its reciprocal.
                    X1 = B * DT / FRIC(I)
                    ZS_CALC(I) = X1

                Next I

                ' DTS, the flow convergence tolerance, is half the demand slope. A flat demand
                ' falls back to 0.0001 of demand, or 0.001 when demand is zero.
                DTS = Abs(SS_AVG_FLOW_DIFF(PAT)) * 0.5 '*****Set Transient Time Increment Based On Current Demand Flow Rate and Change in Flow Rate

                If (DTS = 0) Then
                    If (DTX(PAT) <> 0) Then
                        DTS = DTX(PAT) * 0.0001
                    Else
                        DTS = 0.001
                    End If
                End If


            End If

CALC_SS:

            'Is Pipeline or Pieline System Under Steady-State Or Transient Conditions...

            TRAN_TIME = TRAN_TIME + DT


            ' Q_CNT counts completed steps for display gating and the final message.
            Q_CNT = Q_CNT + 1

            SS_FND_FULL = 0
            SS_CNT_SOLO = 0
            SS_CNT_FULL = 0


            'CHECK PRESSURE AND FLOW CONVERGENCE
            For I = 1 To SUM_NODE

                ' A node counts as steady when its flow and pressure changed by no more than DTS
                ' and MULT. All nodes are then extrapolated linearly: flows 10 then 12 predict 14,
                ' and the previous value becomes 12.
                If (Abs(Q2SQ(I) - Q2SQ_PREV(I)) <= DTS) Then SS_CNT_SOLO = SS_CNT_SOLO + 1

                'SHIFT ARRAY FOR FLOWS
                QQ_NR = 2 * Q2SQ(I) - Q2SQ_PREV(I)
                Q2SQ_PREV(I) = Q2SQ(I)
                Q2SQ(I) = QQ_NR

                If (Abs(PSQ(I) - PSQ_INTRA(I)) <= MULT) Then SS_CNT_FULL = SS_CNT_FULL + 1

                'SHIFT ARRAY FOR PRESSURES
                IS_SQR = 2.0 * PSQ(I) - PSQ_INTRA(I)
                PSQ_INTRA(I) = PSQ(I)
                PSQ(I) = IS_SQR

            Next I


            ' The steady test applies only after one full step into the period. When every node
            ' passes, the inlet flow resets to the period demand. With SS_END set and the last
            ' period time passed, the run ends.
            If (TRAN_TIME > DT + T_INC(PAT)) Then

                If ((SS_CNT_SOLO = SUM_NODE) And (SS_CNT_FULL = SUM_NODE)) Then

                    SS_FND_FULL = 1
                    Q2SQ_PREV(1) = DTX(PAT)
                    Q2SQ(1) = Q2SQ_PREV(1)

                    If ((TRAN_TIME > T_INC(T_CNT)) And (SS_END <> 0)) Then Exit Do

                End If

            End If


            'Handle pressure and flow change at pivotal points

            For J = 1 To DP_DIV_MAX

                ' The first pass drops the SUM_P terms through IS_ON = 0; later passes include
                ' them and compare against the Q2SQ_CALC snapshot taken at each pass start.
                If (J > 1) Then
                    IS_ON = 1
                Else
                    IS_ON = 0
                End If


                If (J > 1) Then

                    IS_Q_SS = 0 : IS_P_SS = 0

                    For I = 1 To SUM_NODE

                        If (Abs(Q2SQ(I) - Q2SQ_CALC(I)) <= DTS) Then IS_Q_SS = IS_Q_SS + 1
                        Q2SQ_CALC(I) = Q2SQ(I)

                        If (Abs(PSQ(I) - PSQ_INTRA(I)) <= MULT) Then IS_P_SS = IS_P_SS + 1

                    Next I

                Else

                    For I = 1 To SUM_NODE
                        Q2SQ_CALC(I) = Q2SQ(I)
                    Next I

                End If

                'NEWTON-RAPHSON ITERATIONS
                CONVER = 0

                For K = 1 To W_INT

                    ' The inlet pressure stays fixed. Newton-Raphson solves the inlet flow from
                    ' residual PR_NR and derivative PR_NR1 until a step is no larger than DTS;
                    ' otherwise IERR -1.
                    SUM_Q = A_NR_FLO(1) * ZS_CALC(1)
                    SUM_P = 0.5 * A_NR_FLO(1) * (1.0 / ZS_CALC(1) - ZS_CALC(1)) * IS_ON

                    'FIRST NODE CALC

                    PSQ_END_BEG = PSQ(1) + PSQ_INTRA(2)


                    SUM_Q_P = (SUM_Q + SUM_P) * PSQ_END_BEG
                    C_EXP = R_X_SECTOR(1) * B_EXP1(1) * 0.5 ^ AEXP


                    PR_NR = Q2SQ(1) * SUM_Q_P + C_EXP * Abs(Q2SQ(1) + Q2SQ_PREV(2)) ^ AEXP - _
                        SUM_Q * Q2SQ_PREV(2) * PSQ_END_BEG - PSQ(1) ^ 2 + PSQ_INTRA(2) ^ 2 * B_EXP(1) + _
                        SUM_P * PSQ_END_BEG * (Q2SQ_CALC(2) - Q2SQ_PREV(1) - Q2SQ_PREV(2))

                    PR_NR1 = SUM_Q_P + AEXP * C_EXP * Abs(Q2SQ(1) + Q2SQ_PREV(2)) ^ (AEXP - 1)

                    'CALC DELTA THETA

                    QQ_NR = -PR_NR / PR_NR1
                    Q2SQ(1) = Q2SQ(1) + QQ_NR

                    If (Abs(QQ_NR) <= DTS) Then CONVER = 1 : Exit For


                Next K


                If (CONVER = 0) Then IERR = -1 : GoTo FINISH


                If (J = 1) Then

                    ' On the first pass the outlet flow follows the demand ramp: demand 10, slope
                    ' 0.1 and 30 s into the period give 13. Near or after the last period time it
                    ' holds the final demand.
                    If ((TRAN_TIME + 0.1) <= T_INC(T_CNT)) Then
                        Q2SQ(SUM_NODE) = DTX(PAT) + SS_AVG_FLOW_DIFF(PAT) * (TRAN_TIME - T_INC(PAT))
                    Else
                        Q2SQ(SUM_NODE) = DTX(T_CNT)
                    End If

                End If


                'LAST NODE CALC
                CONVER = 0

                ' With the outlet flow known, outlet pressure is the larger root of A*p^2 + B*p +
                ' C = 0. For example, A = 1, B = 0, C = -8100 gives a discriminant of 32400 and a
                ' root of 90. A negative discriminant ends the run with IERR -2.
                SUM_Q = A_NR_FLO(SEG_TOT) * ZS_CALC(SEG_TOT) * (Q2SQ(SUM_NODE) - Q2SQ_PREV(SUM_NODE - 1))
                SUM_P = 0.5 * (ZS_CALC(SEG_TOT) - 1.0 / ZS_CALC(SEG_TOT)) * A_NR_FLO(SEG_TOT) * IS_ON

                SUM_Q_P = SUM_P * (Q2SQ(SUM_NODE) - Q2SQ_PREV(SUM_NODE) + Q2SQ_CALC(SUM_NODE - 1) - Q2SQ_PREV(SUM_NODE - 1))

                A_QUAD = B_EXP(SEG_TOT)

                B_QUAD = SUM_Q - SUM_Q_P

                C_QUAD = SUM_Q * PSQ_INTRA(SUM_NODE - 1) - PSQ_INTRA(SUM_NODE - 1) ^ 2 + _
                R_X_SECTOR(SEG_TOT) * B_EXP1(SEG_TOT) * (0.5 * Abs(Q2SQ(SUM_NODE) + Q2SQ_PREV(SUM_NODE - 1))) ^ AEXP - _
                SUM_Q_P * PSQ_INTRA(SUM_NODE - 1)


                'QUADRATIC SOLUTION

                DISC = B_QUAD ^ 2 - 4 * A_QUAD * C_QUAD


                If (DISC >= 0) Then

                    CONVER = 1
                    QUAD_ROOT = (-B_QUAD + DISC ^ 0.5) / (2 * A_QUAD)

                End If

                'END NODE RESULTS
                PSQ(SUM_NODE) = QUAD_ROOT
                If (CONVER = 0) Then IERR = -2 : GoTo FINISH


                'INTERVENING NODE CALC

                MAX_PRESS_DIFF = 0 : MAX_FLOW_DIFF = 0

                For I = 2 To SUM_NODE - 1

                    HOLD_PRS = PSQ(I)
                    HOLD_Q = Q2SQ(I)

                    For K = 1 To W_INT

                        CONVER = 0

                        NODE_T = I - 1

                        'PREV NODE CALC

                        SUM_Q = A_NR_FLO(NODE_T) * ZS_CALC(NODE_T) * (Q2SQ(I) - Q2SQ_PREV(I - 1))
                        SUM_P = 0.5 * (1.0 / ZS_CALC(NODE_T) - ZS_CALC(NODE_T)) * A_NR_FLO(NODE_T) * IS_ON

                        END_BEG_Q_P = Abs(0.5 * (Q2SQ(I) + Q2SQ_PREV(I - 1)))
                        END_BEG_p_Q = Q2SQ_CALC(I - 1) - Q2SQ_PREV(I - 1) + Q2SQ(I) - Q2SQ_PREV(I)

                        MULT_CALC_Q = SUM_Q * PSQ_INTRA(I - 1) - PSQ_INTRA(I - 1) ^ 2 + _
                        R_X_SECTOR(NODE_T) * B_EXP1(NODE_T) * END_BEG_Q_P ^ AEXP + _
                        SUM_P * END_BEG_p_Q * PSQ_INTRA(I - 1)


                        'NEXT NODE CALC

                        NODE_T = I

                        SUM_Q_P = A_NR_FLO(NODE_T) * ZS_CALC(NODE_T) * (Q2SQ(I) - Q2SQ_PREV(I + 1))
                        DISC = 0.5 * (1.0 / ZS_CALC(NODE_T) - ZS_CALC(NODE_T)) * A_NR_FLO(NODE_T) * IS_ON

                        END_END_Q_P = Abs(0.5 * (Q2SQ(I) + Q2SQ_PREV(I + 1)))
                        END_END_p_Q = Q2SQ(I) - Q2SQ_PREV(I) + Q2SQ_CALC(I + 1) - Q2SQ_PREV(I + 1)

                        MULT_CALC_Q_P = SUM_Q_P * PSQ_INTRA(I + 1) + R_X_SECTOR(NODE_T) * B_EXP1(NODE_T) * _
                        END_END_Q_P ^ AEXP + PSQ_INTRA(I + 1) ^ 2 * B_EXP(NODE_T) + _
                        DISC * END_END_p_Q * PSQ_INTRA(I + 1)


                        'END/BEG FINITE DIFFERENCE
                        A_QUAD = 1 + B_EXP(I - 1)

                        B_QUAD = SUM_Q + SUM_P * END_BEG_p_Q - SUM_Q_P - _
                        DISC * END_END_p_Q

                        C_QUAD = MULT_CALC_Q - MULT_CALC_Q_P

                        DISC = B_QUAD ^ 2 - 4 * A_QUAD * C_QUAD

                        If (DISC >= 0) Then
                            CONVER = 1
                            QUAD_ROOT = (-B_QUAD + DISC ^ 0.5) / (2 * A_QUAD)
                        End If

                        If (CONVER = 0) Then IERR = -6 : GoTo FINISH
                        PSQ(I) = QUAD_ROOT

                        SUM_Q = A_NR_FLO(I - 1) * (ZS_CALC(I - 1) * (Q2SQ(I) - Q2SQ_PREV(I - 1)))
                        SUM_P = 0.5 * (ZS_CALC(I - 1) - 1.0 / ZS_CALC(I - 1)) * A_NR_FLO(I - 1) * IS_ON
                        C_EXP = R_X_SECTOR(I - 1) * B_EXP1(I - 1) * 0.5 ^ AEXP

                        DIFF_EQTN = SUM_Q * (PSQ(I) + PSQ_INTRA(I - 1)) + B_EXP(I - 1) * PSQ(I) ^ 2 - _
                        PSQ_INTRA(I - 1) ^ 2 + C_EXP * Abs(Q2SQ(I) + Q2SQ_PREV(I - 1)) ^ AEXP - _
                        SUM_P * (Q2SQ(I) - Q2SQ_PREV(I) + Q2SQ_CALC(I - 1) - Q2SQ_PREV(I - 1)) * (PSQ(I) + PSQ_INTRA(I - 1))

                        DIFF_EQTN1 = A_NR_FLO(I - 1) * ZS_CALC(I - 1) * (PSQ(I) + PSQ_INTRA(I - 1)) + _
                        AEXP * C_EXP * Abs(Q2SQ(I) + Q2SQ_PREV(I - 1)) ^ (AEXP - 1) - _
                        SUM_P * (PSQ(I) + PSQ_INTRA(I - 1))

                        SUM_Q = A_NR_FLO(I) * (ZS_CALC(I) * (Q2SQ(I) - Q2SQ_PREV(I + 1)))
                        SUM_P = 0.5 * (ZS_CALC(I) - 1.0 / ZS_CALC(I)) * A_NR_FLO(I) * IS_ON
                        C_EXP = R_X_SECTOR(I) * B_EXP1(I) * 0.5 ^ AEXP

                        PR_NR = SUM_Q * (PSQ(I) + PSQ_INTRA(I + 1)) - PSQ(I) ^ 2 + B_EXP(I) * PSQ_INTRA(I + 1) ^ 2 + _
                        C_EXP * Abs(Q2SQ(I) + Q2SQ_PREV(I + 1)) ^ AEXP - _
                        SUM_P * (Q2SQ(I) - Q2SQ_PREV(I) + Q2SQ_CALC(I + 1) - Q2SQ_PREV(I + 1)) * (PSQ(I) + PSQ_INTRA(I + 1))

                        PR_NR1 = A_NR_FLO(I) * ZS_CALC(I) * (PSQ(I) + PSQ_INTRA(I + 1)) + _
                        AEXP * C_EXP * Abs(Q2SQ(I) + Q2SQ_PREV(I + 1)) ^ (AEXP - 1) - _
                        SUM_P * (PSQ(I) + PSQ_INTRA(I + 1))

                        ' Averaging halves the combined step: ratios 0.4 and -0.2 give a step of
                        ' -0.1.
                        QQ_NR = -(DIFF_EQTN / DIFF_EQTN1 + PR_NR / PR_NR1) * 0.5

                        Q2SQ(I) = Q2SQ(I) + QQ_NR

                        If (Abs(QQ_NR) <= DTS) Then CONVER = 1 : Exit For

                    Next K

                    ' MAX_FLOW_DIFF collects the largest pressure change and MAX_PRESS_DIFF the
                    ' largest final flow step; the pass-exit test compares them with MULT and DTS
                    ' respectively.
                    IS_SQR = Abs(HOLD_PRS - PSQ(I))
                    If (IS_SQR > MAX_FLOW_DIFF) Then MAX_FLOW_DIFF = IS_SQR

                    IS_SQR = Abs(HOLD_Q - Q2SQ(I))
                    If (QQ_NR > MAX_PRESS_DIFF) Then MAX_PRESS_DIFF = QQ_NR

                    If (CONVER = 0) Then IERR = -6 : GoTo FINISH

                Next I

                'NEWTON-RAPHSON METHOD CONVERGENCE CRITERIA
                If (MAX_PRESS_DIFF <= DTS) And (MAX_FLOW_DIFF <= MULT) Then Exit For

            Next J

            ' Only steps passing this test are printed and plotted; the rest update state
            ' silently.
            If (Get_Is_Whole(Q_CNT, DSPLY_INC) <> 0) Then GoTo DISPLAY

        Loop

FINISH:

        ' D is passed ByRef and belongs to the caller, so it is not erased here.
        Erase PATM_BEG, Z_BEG, Q2SQ_PREV, Q2SQ, Q2SQ_CALC, PSQ_INTRA, PSQ, ZS_CALC, DTX, SS_AVG_FLOW_DIFF, B_CALC, B_EXP, R_X_SECTOR, A_NR_FLO

        ' Completes the header row so readers of PLOT_DAT know how many rows and printed blocks
        ' follow.
        PLOT_DAT(0).P = PLOT_CNT
        PLOT_DAT(0).Q = PRT_CNT
        PLOT_DAT(0).L = LEN_OLD

        OUT_TXT = TMP_OUT_TXT + OUT_TXT + LINEFEED

        ' A nonzero IERR records where solving stopped: -1 inlet Newton, -2 outlet quadratic, -4
        ' steady march, -6 interior node.
        If (IERR = 0) Then
            OUT_TXT = OUT_TXT + "Solution Complete - " & Format(Q_CNT) & " Time Steps Used..." & LINEFEED
        Else
            OUT_TXT = OUT_TXT + "***Solution Incomplete - " & Format(Q_CNT) & " Time Steps Completed..." & LINEFEED
        End If
        Calc_Wylie_Tran_6 = IERR

        Set_App_Wait(0)

    End Function


End Module
