Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module FNCT_TRAN

    ''' <summary>
    ''' Runs a time-stepped transient solve over a single chain of pipes, each split into N
    ''' segments, giving absolute pressure and flow at every node for each step. It first builds
    ''' node elevations and local atmospheric pressures, then a steady profile by marching pressure
    ''' down from the inlet, and writes that as the first table in HEAD_TXT and PLOT_DAT. The main
    ''' loop then advances TIME. Whenever a demand-period boundary is crossed it resizes DT and the
    ''' flow tolerance. Each step extrapolates the last two states, then iterates: a Newton solve on
    ''' inlet flow, a quadratic for outlet pressure at the scheduled demand, and paired
    ''' pressure/flow solves at interior nodes. Every DSPLY_INC steps control jumps back to
    ''' DISPLAY_RESULTS and resumes at START_CALC; END_CALC fills the PLOT_DAT(0) header record and
    ''' joins the report.
    ''' </summary>
    Function Calc_Wylie_Tran_5(ByRef PIPE_CNT As Short, ByRef ST() As String, ByRef D() As Single, ByRef L() As Single, ByRef E() As Single, ByRef N() As Short, ByRef Z1() As Single, ByRef Z2() As Single, ByRef P1 As Single, ByRef TF As Single, ByRef T_MAX As Single, ByRef T_CNT As Short, ByRef Q_INC() As Double, ByRef T_INC() As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG As Single, ByRef U As Single, ByRef Calc_Z As Short, ByRef PRP As String, ByRef PATM_METHOD As Short, ByRef OUT_TXT As String, ByRef QU As Single, ByRef QUS As String, ByRef PU As Single, ByRef PUS As String, ByRef LU As Single, ByRef LUS As String, ByVal DSPLY_INC As Short, ByRef PLOT_DAT() As PLOT_DATA, ByRef TIMEUS As String, ByRef EQ As Short, ByRef SS_END As Short, ByRef IGNORED As Short) As Short
        Dim LAZY As Single
        Dim D_Q As Double
        Dim CNT As Short
        Dim DENS As Single
        Dim T_MAX_R As Short
        Dim CONV As Short
        Dim G As Single
        Dim P_ROOT As Double
        Dim TIME As Single = 0
        Dim DT As Single = 1 'Time Step
        Dim L_TOT As Double = 0 'Total Length of Pipe (Feet)
        Dim K As Short = 1
        Dim ITS As Short = 30
        ITS = 50
        Dim FZ As Single
        Dim RH As Single
        Dim DT_MULT As Single
        Dim TO_RND As Single
        Dim P_RND As Single
        Dim CONT_CNT As Short
        Dim I As Integer
        Dim SGN As Integer
        Dim JI As Integer
        Dim ELEV() As Single
        Dim CF As Single 'Wave Speed Celerity (fps)
        Dim RU As Single
        Dim RHO_B As Single
        Dim P_INC_N() As Single
        Dim P_INC_R() As Single
        Dim Q_INC_R() As Double
        Dim Q_INC_N() As Double
        Dim ELEV_S() As Single
        Dim EXP_S() As Single
        Dim EXP_S_F() As Single
        Dim R() As Single
        Dim B_MULT() As Single
        Dim SEG_ST As Short
        Dim BETA As Single 'Transient Term Multiplier
        Dim DELX As Single
        Dim DZ As Single
        Dim ZF1 As Single
        Dim ZF2 As Single
        Dim R_MT() As Single
        Dim X As Single
        Dim LAM_INC As Single
        Dim CONT As Short
        Dim Q_INC_C() As Double
        Dim B_TERM As Double
        Dim LAM_TERM As Double
        Dim R_TERM As Single
        Dim FN_1 As Double
        Dim DFN_1 As Double
        Dim FN_2 As Double
        Dim DFN_2 As Double
        Dim ERR As Short = 0
        OUT_TXT = ""
        Dim P_ATM() As Single
        Dim NODE As Short 'Number of Pressure Nodes
        Dim P1_ABS As Single
        Dim GC As Single 'Gravitational Constant (Ft. per Sq. Second)
        Dim NM As Integer
        Dim Q_MTDV() As Double
        Dim Q_MULT As Single
        Dim DTSWn As Single
        Dim C_INC() As Single
        Dim Q_CNT As Short
        Dim P_CNT As Short
        Dim PERIOD As Integer = 0
        Dim HEAD_TXT As String = ""
        Dim E_CNT As Integer
        Dim J As Integer = 0
        Dim TMDV As Integer
        Dim COUNTED As Integer = 0
        Dim TA As Single
        Dim QC_CNT As Short
        Dim PC_CNT As Short
        Dim LAM_Q As Double
        Dim Z As Double
        Dim SGT As Double
        Dim DEL_P As Double
        Dim DEL_Q As Double
        Dim SEG_END As Integer
        Dim DZ_SEG As Single
        Dim SEG_L() As Single
        Dim P_SUM As Single
        Dim MAX_Q As Single
        Dim MAX_P As Single
        Dim P_OLD As Single
        Dim Q_OLD As Single

        ' TA is the reciprocal of the factor Calc_Fact gives for TIMEUS; it multiplies TIME and DT
        ' only when they are formatted for the report.
        TA = 1 / Calc_Fact("TIMESUS", TIMEUS, 0)
        Set_App_Wait(-1)
        ' NM is the total segment count; a single chain has one more node than segments, so pipes
        ' with N = 3 and 2 give NM = 5 and NODE = 6.
        NM = 0
        For I = 1 To PIPE_CNT
            NM = NM + N(I)
        Next I
        NODE = NM + 1
        ReDim P_ATM(NODE)
        ReDim ELEV(NODE)
        ' The starting plot capacity is ten rows per node per period, for example 6 nodes and 4
        ' periods give 240; entry 0 is a header record, and its T field carries the node count so
        ' a reader can split rows into time blocks.
        TMDV = CInt(NODE) * T_CNT * 10
        E_CNT = TMDV
        ReDim PLOT_DAT(E_CNT)
        PLOT_DAT(0).T = NODE
        P_ATM(1) = Calc_Patm(Z1(1), Z1(1), PATM_METHOD)
        ELEV(1) = Z1(1)
        SEG_END = 0
        For I = 1 To PIPE_CNT
            DZ_SEG = (Z1(I) - Z2(I)) / N(I)
            L_TOT = L_TOT + L(I)
            SEG_ST = SEG_END + 1
            SEG_END = SEG_END + N(I)
            For JI = SEG_ST To SEG_END
                ELEV(JI + 1) = Z1(I) - DZ_SEG * (JI - SEG_ST + 1)
                P_ATM(JI + 1) = Calc_Patm(ELEV(JI + 1), ELEV(JI + 1), PATM_METHOD)
            Next JI
        Next I
        ' All solving uses absolute pressure, which is gauge P1 plus the inlet's atmospheric
        ' pressure; every output subtracts the node's own P_ATM again.
        P1_ABS = P1 + P_ATM(1)
        TO_RND = 1
        ' The pressure tolerance scales with magnitude: an absolute inlet pressure of 64.7 falls
        ' in the under-100 band and gets 0.001, while 500 gets 0.01.
        Select Case P1_ABS
            Case Is < 1
                P_RND = 0.0001
            Case Is < 100
                P_RND = 0.001
            Case Else
                P_RND = 0.01
        End Select
        RH = P1_ABS * P_RND * 0.01
        ' RH feeds only the ZF2 time-step factor; with P_RND = 0.01 it is 0.0003.
        RH = 0.03 * P_RND
        ' DT_MULT caps ZF2, the number of first-segment wave transit times per step, and CONT_CNT
        ' caps the correction passes made within one time step.
        DT_MULT = 50
        CONT_CNT = 100
        ' Node arrays run 1..NODE and leave index 0 unused: _R holds the previous step, _N the
        ' step being solved, and _C the flows at the start of the current correction pass.
        ReDim Q_INC_R(NM + 1)
        ReDim Q_INC_N(NM + 1)
        ReDim Q_INC_C(NM + 1)
        ReDim P_INC_R(NM + 1)
        ReDim P_INC_N(NM + 1)
        ReDim R_MT(NM + 1)
        ReDim SEG_L(NM + 1)
        ReDim Q_MTDV(T_CNT)
        ReDim C_INC(T_CNT)
        Q_MULT = 1
        ' C_INC(I - 1) is the demand slope between period starts; for example, 100 at T = 0 and
        ' 160 at T = 60 gives 1 per time unit, and the outlet flow is ramped along this slope.
        ' T_INC must strictly increase or the division fails.
        For I = 1 To T_CNT
            Q_MTDV(I) = Q_INC(I) * Q_MULT
            If I > 1 Then
                C_INC(I - 1) = (Q_MTDV(I) - Q_MTDV(I - 1)) / (T_INC(I) - T_INC(I - 1))
            End If
        Next I
        GC = 32.2
        RU = 1716
        ' RHO_B is a base-condition density term from SG, PB and TB; B_MULT and BETA both multiply
        ' by it to turn flow into pressure change.
        RHO_B = SG * PB * 144 / (3600 * RU * TB)
        FZ = 1
        ' The product is taken left to right as ((FZ*RU)/SG)*TF, so FZ = 1, SG = 0.6 and TF = 520
        ' give 1487200 and CF of about 1219.5; when Calc_Z is nonzero, CF is recomputed for each
        ' segment below, and the last value stays in use for time stepping.
        CF = (FZ * RU / SG * TF) ^ 0.5
        ' The inlet starts at the supply pressure and the first-period demand; downstream nodes
        ' are filled from it by the loop below.
        P_INC_N(1) = P1_ABS
        P_INC_R(1) = P1_ABS
        Q_INC_R(1) = Q_MTDV(1)
        Q_INC_N(1) = Q_MTDV(1)
        ReDim ELEV_S(NM)
        ReDim EXP_S(NM)
        ReDim EXP_S_F(NM)
        ReDim R(NM)
        ReDim B_MULT(NM)
        SEG_END = 0
        For I = 1 To PIPE_CNT
            SEG_ST = SEG_END + 1
            SEG_END = SEG_END + N(I)
            If SEG_END = NODE Then Exit For
            For JI = SEG_ST To SEG_END
                If Calc_Z <> 0 Then
                    ' Compressibility is taken at the upstream node's pressure, and a nonpositive
                    ' result is replaced by 1 so the square root for CF stays real.
                    FZ = Calc_ZF(Calc_Z, P_INC_R(JI), P_ATM(JI), PB, TB, SG, TF, PRP, DENS, IGNORED, 0, 1)
                    Select Case FZ
                        Case Is <= 0
                            FZ = 1
                    End Select
                    CF = (FZ * RU / SG * TF) ^ 0.5
                End If
                ' ELEV_S is the elevation exponent 2*GC*rise/CF^2 for the segment from node JI to
                ' node JI + 1.
                ELEV_S(JI) = 2 * GC * (ELEV(JI + 1) - ELEV(JI)) / CF ^ 2
                EXP_S(JI) = Math.Exp(ELEV_S(JI))
                EXP_S(JI) = 1
                EXP_S_F(JI) = 1
                If Math.Abs(ELEV_S(JI)) > 0.0001 Then EXP_S_F(JI) = (EXP_S(JI) - 1) / ELEV_S(JI)
                EXP_S_F(JI) = 1
                ' Every segment of a pipe has the same length, L(I)/N(I); Calc_R gives that
                ' segment's resistance, and G is the flow exponent used in every Q ^ G term below.
                SEG_L(JI) = L(I) / N(I)
                R(JI) = Calc_R(EQ, TB, PB, U, D(I), E(I), SG, TF, SEG_L(JI), G)
                ' B_MULT couples flow change to pressure change in the transient equations, using
                ' CF, the pipe diameter and RHO_B.
                B_MULT(JI) = CF / (0.7854 * D(I) ^ 2) * RHO_B / 144
                ' In the steady start every node carries the inlet flow, and pressure squared
                ' drops by R*Q^G per segment; P = 100 with R*Q^G = 3600 and EXP_S = 1 gives X =
                ' 6400 and 80 at the next node. A nonpositive X means the flow cannot be carried,
                ' so the run stops with ERR -4.
                Q_INC_R(JI + 1) = Q_INC_R(1)
                Q_INC_N(JI + 1) = Q_INC_R(JI + 1)
                X = (P_INC_R(JI) ^ 2 - R(JI) * Q_INC_R(JI) ^ G) / EXP_S(JI)
                If X > 0 Then
                    P_INC_R(JI + 1) = X ^ 0.5
                Else
                    ERR = -4
                    GoTo END_CALC
                End If
                P_INC_N(JI + 1) = P_INC_R(JI + 1)
            Next JI
        Next I
        If CONV <> 0 Then
            If Get_Is_Whole(PERIOD, DSPLY_INC) Then GoTo DISPLAY_RESULTS
            GoTo START_CALC
        End If
        ' LAZY uses total length over the first pipe's diameter (10000 over 12 gives 5.833); it
        ' appears only in the ZF1 and ZF2 step-size factors.
        LAZY = 0.007 * L_TOT / D(1)
        HEAD_TXT = HEAD_TXT & LINEFEED
        HEAD_TXT = HEAD_TXT & "System Summary..." & LINEFEED
        HEAD_TXT = HEAD_TXT & LINEFEED
        HEAD_TXT = HEAD_TXT & vbTab & "Pipe Count = " & Format(PIPE_CNT) & LINEFEED
        HEAD_TXT = HEAD_TXT & vbTab & "Segment Count = " & Format(NM) & LINEFEED
        HEAD_TXT = HEAD_TXT & vbTab & "Node/Junction Count = " & Format(NODE) & LINEFEED
        HEAD_TXT = HEAD_TXT & LINEFEED
        HEAD_TXT = HEAD_TXT & vbTab & "Total Pipe Length = " & Format(L_TOT / LU, "0.00") & " " & LUS & LINEFEED
        HEAD_TXT = HEAD_TXT & vbTab & "Time Period Count = " & Format(T_CNT) & LINEFEED
        HEAD_TXT = HEAD_TXT & LINEFEED
        HEAD_TXT = HEAD_TXT & vbTab & "Starting Supply/Inlet Pressure = " & Format(P1 / PU, "0.00") & " " & PUS & LINEFEED
        HEAD_TXT = HEAD_TXT & vbTab & "Starting Demand/Outlet Flow Pressure = " & Format(Q_INC(1) / QU, "0.000") & " " & QUS & LINEFEED
        HEAD_TXT = HEAD_TXT & LINEFEED
        HEAD_TXT = HEAD_TXT & "Steady/Intial State Results..." & LINEFEED
        HEAD_TXT = HEAD_TXT & LINEFEED
        HEAD_TXT = HEAD_TXT & "Time Step = 0, T = " & Format(TIME * TA, "0.0") & " " & TIMEUS & LINEFEED
        HEAD_TXT = HEAD_TXT & vbTab & "   Node" & vbTab & vbTab & "P, " & PUS & vbTab & vbTab & "Q, " & QUS & LINEFEED
        ' COUNTED numbers the printed time blocks, so the initial table is block 0 and later ones
        ' start at 1; J is the last PLOT_DAT row filled and starts past the header at 1.
        COUNTED = COUNTED + 1
        For I = 1 To NODE
            J = J + 1
            ' When J reaches capacity, the array grows by one more TMDV block and keeps existing
            ' rows.
            If J = E_CNT Then
                E_CNT = E_CNT + TMDV
                ReDim Preserve PLOT_DAT(E_CNT)
            End If
            With PLOT_DAT(J)
                .T = TIME
                ' Plot rows hold gauge pressure and flow in display units; only these initial rows
                ' record segment length.
                .P = (P_INC_N(I) - P_ATM(I)) / PU
                .Q = Q_INC_N(I) / (QU * Q_MULT) 'TO MAKE SUITABLE FOR PLOTTING
                .E = ELEV(I)
                .L = SEG_L(I)
            End With
            HEAD_TXT = HEAD_TXT & vbTab & "   " & Format(I) & vbTab & vbTab & Format((P_INC_N(I) - P_ATM(I)) / PU, "0.00") & vbTab & vbTab & Format(Q_INC_N(I) / (QU * Q_MULT), "0.000") & LINEFEED
        Next I
        HEAD_TXT = HEAD_TXT & LINEFEED
        HEAD_TXT = HEAD_TXT & LINEFEED
        HEAD_TXT = HEAD_TXT & "Unsteady/Transient State Results..." & LINEFEED
        HEAD_TXT = HEAD_TXT & LINEFEED
        HEAD_TXT = HEAD_TXT & "Time Step Display Increment = " & Format(DSPLY_INC) & LINEFEED
        GoTo START_CALC
' This block is entered only by GoTo from the end of a time step; it appends the node table and
' then falls through to START_CALC, where the Do loop resumes with all state intact.
DISPLAY_RESULTS:
        'WRITE TIME STEP DATA
        OUT_TXT = OUT_TXT & LINEFEED
        OUT_TXT = OUT_TXT & "Time Step = " & Format(COUNTED) & ", T = " & Format(TIME * TA, "0.0") & " " & TIMEUS & LINEFEED
        OUT_TXT = OUT_TXT & vbTab & "   Node" & vbTab & vbTab & "P, " & PUS & vbTab & vbTab & "Q, " & QUS & LINEFEED
        COUNTED = COUNTED + 1
        For I = 1 To NODE
            J = J + 1
            If J = E_CNT Then
                ' Here capacity grows by half instead, and the Single product is rounded back into
                ' the Integer.
                E_CNT = E_CNT * 1.5
                ReDim Preserve PLOT_DAT(E_CNT)
            End If
            With PLOT_DAT(J)
                .T = TIME
                .P = (P_INC_N(I) - P_ATM(I)) / PU
                .Q = Q_INC_N(I) / (QU * Q_MULT) 'TO MAKE SUITABLE FOR PLOTTING
                .E = ELEV(I)
            End With
            OUT_TXT = OUT_TXT & vbTab & "   " & Format(I) & vbTab & vbTab & Format((P_INC_N(I) - P_ATM(I)) / PU, "0.00") & vbTab & vbTab & Format(Q_INC_N(I) / (QU * Q_MULT), "0.000") & LINEFEED
        Next I
START_CALC:
        ' K points at the next period boundary in T_INC; DT and tolerances change only when the
        ' coming step would pass it, so they stay fixed within a period.
        Do While TIME <= T_MAX
            If K <= T_CNT Then
                'SET CALCULATION DT
                If TIME + DT > T_INC(K) Then
                    K = K + 1
                    ' BETA uses the flow of the period just ended, the inlet absolute pressure and
                    ' the first pipe's diameter, and is floored at 0.001.
                    BETA = CF * Q_MTDV(K - 1) * RHO_B / (P1_ABS * 0.7854 * D(1) ^ 2)
                    DELX = 0.01
                    DZ = 0.01
                    If K > T_CNT Then
                    Else
                        ' DELX weighs total length against the period's length, and DZ is the
                        ' relative demand change; 100 to 160 gives DZ of about 0.6. After the last
                        ' boundary both stay at 0.01.
                        DELX = 1.571 * L_TOT / (CF * (T_INC(K) - T_INC(K - 1)))
                        DZ = Math.Abs(Q_MTDV(K) - Q_MTDV(K - 1)) / (Q_MTDV(K - 1) + 0.01)
                        If DELX < 0.01 Then DELX = 0.01
                        If DZ < 0.01 Then DZ = 0.01
                    End If
                    If BETA < 0.001 Then BETA = 0.001
                    ZF1 = (1 - 2 * LAZY * BETA ^ 2) ^ 0.5
                    ' ZF2 sets how many first-segment wave transit times one step spans, and it is
                    ' capped at DT_MULT.
                    ZF2 = (1 - ((LAZY * BETA / NM) ^ 2) / (3 * ZF1) + RH * (ZF1 * (1 + (LAZY * BETA * DELX) ^ 2)) ^ 0.5 / (BETA * DELX * DZ)) ^ 0.5
                    If ZF2 > DT_MULT Then ZF2 = DT_MULT
                    T_MAX_R = K - 1
                    ' DTSWn is the current period's length; for the final period the previous
                    ' period's length is reused.
                    If T_MAX_R < T_CNT Then
                        DTSWn = T_INC(T_MAX_R + 1) - T_INC(T_MAX_R)
                    Else
                        DTSWn = T_INC(T_MAX_R) - T_INC(T_MAX_R - 1)
                    End If
                    ' DT is snapped so the period holds a whole number of steps between 1 and 100;
                    ' for example DTSWn = 60 and a raw DT of 7 give 8.57, which rounds to 9 steps
                    ' and gives DT = 6.667. CShort rounds to nearest, so a raw DT over twice the
                    ' period becomes one step.
                    DT = SEG_L(1) * ZF2 / CF
                    If DTSWn / DT > 100 Then
                        DT = DTSWn / 100
                    End If
                    DT = CShort(DTSWn / DT)
                    If DT = 0 Then DT = 1
                    DT = DTSWn / DT
                    OUT_TXT = OUT_TXT & LINEFEED
                    OUT_TXT = OUT_TXT & "Time Step For Period " & Format(T_MAX_R) & " = " & Format(DT * TA, "0.0") & " " & TIMEUS & LINEFEED
                    SEG_END = 0
                    ' R_MT is wave travel per step over segment length; CF 1219.5, DT 6.667 and a
                    ' 1000-length segment give about 8.13.
                    For I = 1 To NM
                        ZF2 = CF * DT / SEG_L(I)
                        R_MT(I) = ZF2
                    Next I
                    ' The flow tolerance is half the demand ramp slope, so a slope of 1 gives 0.5;
                    ' a flat period uses 0.0001 of its flow, or 0.001 when that flow is zero.
                    TO_RND = Math.Abs(C_INC(T_MAX_R)) * 0.5
                    If TO_RND = 0 Then
                        If Q_MTDV(T_MAX_R) <> 0 Then
                            TO_RND = Q_MTDV(T_MAX_R) * 0.0001
                        Else
                            TO_RND = 0.001
                        End If
                    End If
                End If
            End If
            'SET MULTIPLIER VALUE FOR NEXT TIME ELEMENT
            TIME = TIME + DT
            ' PERIOD counts time steps, not demand periods; it drives the display check and the
            ' final step count.
            PERIOD = PERIOD + 1
            CONV = 0
            Q_CNT = 0
            P_CNT = 0
            ' Each node's new guess is extrapolated linearly as 2*current - previous, so 100 then
            ' 110 gives 120, and the current value becomes the previous one. Before that, nodes
            ' already within tolerance are counted.
            For I = 1 To NODE
                If Math.Abs(Q_INC_N(I) - Q_INC_R(I)) <= TO_RND Then Q_CNT = Q_CNT + 1
                D_Q = (2 * Q_INC_N(I)) - Q_INC_R(I)
                Q_INC_R(I) = Q_INC_N(I)
                Q_INC_N(I) = D_Q
                If Math.Abs(P_INC_N(I) - P_INC_R(I)) <= P_RND Then P_CNT = P_CNT + 1
                'FINISH UP MODIFIED PRESSURE VALUE CALC
                X = (2 * P_INC_N(I)) - P_INC_R(I)
                P_INC_R(I) = P_INC_N(I)
                P_INC_N(I) = X
            Next I
            ' Once more than one step lies past the period start and every node is steady, the
            ' inlet flow is pinned to the period demand. After the last period starts, a nonzero
            ' SS_END then ends the run early.
            If TIME > DT + T_INC(T_MAX_R) Then
                If Q_CNT = NODE And P_CNT = NODE Then
                    CONV = 1
                    Q_INC_R(1) = Q_MTDV(T_MAX_R)
                    Q_INC_N(1) = Q_INC_R(1)
                    If TIME > T_INC(T_CNT) And SS_END <> 0 Then Exit Do
                End If
            End If
            'START CONVERGENCE ITERATION...
            For CONT = 1 To CONT_CNT
                ' The first pass drops every LAM_TERM by using LAM_INC = 0; later passes include
                ' them, using Q_INC_C from the pass before.
                If CONT > 1 Then
                    LAM_INC = 1
                Else
                    LAM_INC = 0
                End If
                If CONT > 1 Then
                    QC_CNT = 0
                    PC_CNT = 0
                    For I = 1 To NODE
                        If Math.Abs(Q_INC_N(I) - Q_INC_C(I)) <= TO_RND Then QC_CNT = QC_CNT + 1
                        ' Q_INC_C is refreshed after comparing, so the next pass measures change
                        ' against this pass's starting flows.
                        Q_INC_C(I) = Q_INC_N(I)
                        If Math.Abs(P_INC_N(I) - P_INC_R(I)) <= P_RND Then PC_CNT = PC_CNT + 1
                    Next I
                    If QC_CNT = NODE And PC_CNT = NODE Then
                    End If
                Else
                    For I = 1 To NODE
                        Q_INC_C(I) = Q_INC_N(I)
                    Next I
                End If
                ' Newton solve on inlet flow with inlet pressure held: FN_1 is segment 1's
                ' residual and DFN_1 its derivative in Q_INC_N(1). It stops when a step is within
                ' TO_RND, or after ITS = 50 iterations.
                CNT = 0
                For SGN = 1 To ITS
                    B_TERM = B_MULT(1) * R_MT(1)
                    LAM_TERM = 0.5 * B_MULT(1) * (1 / R_MT(1) - R_MT(1)) * LAM_INC
                    P_SUM = P_INC_N(1) + P_INC_R(2)
                    LAM_Q = (B_TERM + LAM_TERM) * P_SUM
                    R_TERM = R(1) * EXP_S_F(1) * 0.5 ^ G
                    FN_1 = Q_INC_N(1) * LAM_Q + R_TERM * Math.Abs(Q_INC_N(1) + Q_INC_R(2)) ^ G - B_TERM * Q_INC_R(2) * P_SUM - P_INC_N(1) ^ 2 + P_INC_R(2) ^ 2 * EXP_S(1) + LAM_TERM * P_SUM * (Q_INC_C(2) - Q_INC_R(1) - Q_INC_R(2))
                    DFN_1 = LAM_Q + G * R_TERM * Math.Abs(Q_INC_N(1) + Q_INC_R(2)) ^ (G - 1)
                    D_Q = -FN_1 / DFN_1
                    Q_INC_N(1) = Q_INC_N(1) + D_Q
                    If Math.Abs(D_Q) <= TO_RND Then
                        CNT = 1
                        Exit For
                    End If
                Next SGN
                ' A zero CNT ends the run with ERR -1 and goes straight to END_CALC, which writes
                ' the partial report.
                If CNT = 0 Then
                    ERR = -1
                    GoTo END_CALC
                End If
                ' The outlet flow is set only on the first pass, from the demand ramp: 100 + 1*(30
                ' - 0) gives 130 at TIME = 30. After the final period starts, it uses the last
                ' demand.
                If CONT = 1 Then
                    If TIME + 0.1 <= T_INC(T_CNT) Then 'added 0.1 because converging calc
                        Q_INC_N(NODE) = Q_MTDV(T_MAX_R) + C_INC(T_MAX_R) * (TIME - T_INC(T_MAX_R))
                    Else
                        Q_INC_N(NODE) = Q_MTDV(T_CNT)
                    End If
                End If
                CNT = 0
                ' Segment NM's equation is quadratic in outlet pressure: SGT*P^2 + DEL_P*P + DEL_Q
                ' = 0. The larger root is taken, so SGT 1, DEL_P 2 and DEL_Q -8 give Z = 36 and P
                ' = 2; a negative Z ends the run with ERR -2.
                B_TERM = B_MULT(NM) * R_MT(NM) * (Q_INC_N(NODE) - Q_INC_R(NODE - 1))
                LAM_TERM = 0.5 * (R_MT(NM) - 1 / R_MT(NM)) * B_MULT(NM) * LAM_INC
                LAM_Q = LAM_TERM * (Q_INC_N(NODE) - Q_INC_R(NODE) + Q_INC_C(NODE - 1) - Q_INC_R(NODE - 1))
                SGT = EXP_S(NM)
                DEL_P = B_TERM - LAM_Q
                DEL_Q = B_TERM * P_INC_R(NODE - 1) - P_INC_R(NODE - 1) ^ 2 + R(NM) * EXP_S_F(NM) * (0.5 * Math.Abs(Q_INC_N(NODE) + Q_INC_R(NODE - 1))) ^ G - LAM_Q * P_INC_R(NODE - 1)
                Z = DEL_P ^ 2 - 4 * SGT * DEL_Q
                If Z >= 0 Then
                    CNT = 1
                    P_ROOT = (-DEL_P + Z ^ 0.5) / (2 * SGT)
                End If
                P_INC_N(NODE) = P_ROOT
                If CNT = 0 Then
                    ERR = -2
                    GoTo END_CALC
                End If
                ' Interior nodes are swept upstream to downstream; MAX_P and MAX_Q record the
                ' largest change this pass for the outer convergence test.
                MAX_Q = 0
                MAX_P = 0
                For I = 2 To NODE - 1
                    P_OLD = P_INC_N(I)
                    Q_OLD = Q_INC_N(I)
                    For SGN = 1 To ITS
                        CNT = 0
                        ' Each iteration first solves the upstream segment's quadratic for node
                        ' pressure, then corrects flow using both adjoining segments' equations.
                        B_TERM = B_MULT(I - 1) * R_MT(I - 1) * (Q_INC_N(I) - Q_INC_R(I - 1))
                        LAM_TERM = 0.5 * (1 / R_MT(I - 1) - R_MT(I - 1)) * B_MULT(I - 1) * LAM_INC
                        LAM_Q = LAM_TERM * (Q_INC_C(I - 1) - Q_INC_R(I - 1) + Q_INC_N(I) - Q_INC_R(I))
                        SGT = EXP_S(I - 1)
                        DEL_P = B_TERM + LAM_Q
                        DEL_Q = B_TERM * P_INC_R(I - 1) - P_INC_R(I - 1) ^ 2 + R(I - 1) * EXP_S_F(I - 1) * (0.5 * Math.Abs(Q_INC_N(I) + Q_INC_R(I - 1))) ^ G + LAM_Q * P_INC_R(I - 1)
                        Z = DEL_P ^ 2 - 4 * SGT * DEL_Q
                        If Z >= 0 Then
                            CNT = 1
                            P_ROOT = (-DEL_P + Z ^ 0.5) / (2 * SGT)
                        End If
                        If CNT = 0 Then ERR = -6 : GoTo END_CALC
                        P_INC_N(I) = P_ROOT
                        B_TERM = B_MULT(I - 1) * (R_MT(I - 1) * (Q_INC_N(I) - Q_INC_R(I - 1)))
                        LAM_TERM = 0.5 * (R_MT(I - 1) - 1 / R_MT(I - 1)) * B_MULT(I - 1) * LAM_INC
                        R_TERM = R(I - 1) * EXP_S_F(I - 1) * 0.5 ^ G
                        FN_1 = B_TERM * (P_INC_N(I) + P_INC_R(I - 1)) + EXP_S(I - 1) * P_INC_N(I) ^ 2 - P_INC_R(I - 1) ^ 2 + R_TERM * Math.Abs(Q_INC_N(I) + Q_INC_R(I - 1)) ^ G - LAM_TERM * (Q_INC_N(I) - Q_INC_R(I) + Q_INC_C(I - 1) - Q_INC_R(I - 1)) * (P_INC_N(I) + P_INC_R(I - 1))
                        DFN_1 = B_MULT(I - 1) * R_MT(I - 1) * (P_INC_N(I) + P_INC_R(I - 1)) + G * R_TERM * Math.Abs(Q_INC_N(I) + Q_INC_R(I - 1)) ^ (G - 1) - LAM_TERM * (P_INC_N(I) + P_INC_R(I - 1))
                        B_TERM = B_MULT(I) * (R_MT(I) * (Q_INC_N(I) - Q_INC_R(I + 1)))
                        LAM_TERM = 0.5 * (R_MT(I) - 1 / R_MT(I)) * B_MULT(I) * LAM_INC
                        R_TERM = R(I) * EXP_S_F(I) * 0.5 ^ G
                        FN_2 = B_TERM * (P_INC_N(I) + P_INC_R(I + 1)) - P_INC_N(I) ^ 2 + EXP_S(I) * P_INC_R(I + 1) ^ 2 + R_TERM * Math.Abs(Q_INC_N(I) + Q_INC_R(I + 1)) ^ G - LAM_TERM * (Q_INC_N(I) - Q_INC_R(I) + Q_INC_C(I + 1) - Q_INC_R(I + 1)) * (P_INC_N(I) + P_INC_R(I + 1))
                        DFN_2 = B_MULT(I) * R_MT(I) * (P_INC_N(I) + P_INC_R(I + 1)) + G * R_TERM * Math.Abs(Q_INC_N(I) + Q_INC_R(I + 1)) ^ (G - 1) - LAM_TERM * (P_INC_N(I) + P_INC_R(I + 1))
                        ' The flow correction averages the two Newton steps, so ratios of 4 and -2
                        ' give D_Q = -1.
                        D_Q = -(FN_1 / DFN_1 + FN_2 / DFN_2) * 0.5
                        Q_INC_N(I) = Q_INC_N(I) + D_Q
                        If Math.Abs(D_Q) <= TO_RND Then
                            CNT = 1
                            Exit For
                        End If
                    Next SGN
                    X = Math.Abs(P_OLD - P_INC_N(I))
                    If X > MAX_P Then MAX_P = X
                    X = Math.Abs(Q_OLD - Q_INC_N(I))
                    If X > MAX_Q Then MAX_Q = X
                    ' A node that ends its iterations with CNT still 0 ends the run with ERR -6.
                    If CNT = 0 Then
                        ERR = -6
                        GoTo END_CALC
                    End If
                Next I
                ' Passes stop once every interior node moved within both tolerances; after
                ' CONT_CNT passes the step is accepted without further check.
                If MAX_Q <= TO_RND And MAX_P <= P_RND Then Exit For
            Next CONT
            ' When Get_Is_Whole accepts PERIOD against DSPLY_INC, this step's table is written
            ' before the next step starts.
            If Get_Is_Whole(PERIOD, DSPLY_INC) Then GoTo DISPLAY_RESULTS
        Loop
' Reached when TIME passes T_MAX, on the SS_END early stop, or on any ERR jump; the arrays are
' released after that.
END_CALC:
        'DEALLOCATIONS
        Erase P_ATM
        Erase ELEV
        Erase Q_INC_R
        Erase Q_INC_N
        Erase Q_INC_C
        Erase P_INC_R
        Erase P_INC_N
        Erase R_MT
        Erase Q_MTDV
        Erase C_INC
        Erase ELEV_S
        Erase EXP_S
        Erase R
        Erase B_MULT
        ' Header record: P holds the last filled row index, Q the number of printed blocks, and L
        ' the total length; T was set to the node count earlier.
        PLOT_DAT(0).P = J
        PLOT_DAT(0).Q = COUNTED
        PLOT_DAT(0).L = L_TOT
        ' The summary and initial state go before the transient tables; the closing line reports
        ' PERIOD as the number of steps either used or completed.
        OUT_TXT = HEAD_TXT & OUT_TXT & LINEFEED
        If ERR = 0 Then
            OUT_TXT = OUT_TXT & "Solution Complete - " & Format(PERIOD) & " Time Steps Used..." & LINEFEED
        Else
            OUT_TXT = OUT_TXT & "***Solution Incomplete - " & Format(PERIOD) & " Time Steps Completed..." & LINEFEED
        End If
        Calc_Wylie_Tran_5 = ERR
        Set_App_Wait(0)
    End Function

End Module
