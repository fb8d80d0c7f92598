Imports System.Math

Partial Module FNCT_TRAN

    ''' <summary>
    ''' Simulates unsteady gas flow in a pipeline cut into equal-length segments, returning a text
    ''' report in OUT_TXT and per-node samples in PLOT_DAT. The function first builds node
    ''' elevations and local atmospheric pressures. It then sets a steady profile by marching
    ''' squared pressure down each segment. After that it steps time forward, solving the inlet
    ''' flow, the outlet pressure and each interior node's pressure and flow from the segment
    ''' equations by Newton iteration. Control moves between labels: START_SOLUTION builds segment
    ''' coefficients, NEXT_TIME sizes the step for each demand period, STOP_TT advances one step,
    ''' and DONE_UNSTADY finishes the report. Each PLOT_DATA entry records one node at one time, and
    ''' element 0 is a header.
    ''' </summary>
    Structure PLOT_DATA
        Dim T As Single 'Time
        Dim P As Single 'Pressure
        Dim Q As Single 'Mass Flow
        Dim E As Single 'Elevation
        Dim N As Short 'Product Parameter Number
        Dim L As Single 'Incremented Length, Ft
        Dim Z As Single
    End Structure


    ''' <summary>
    ''' Pipe arrays (D, L, E, N, Z1, Z2) and period arrays (Q_INC, T_INC) start at index 1, and N(I)
    ''' is the segment count of pipe I. Status goes to DAT.Text and the last line of OUT_TXT.
    ''' </summary>
    Function Calc_Wylie_Tran_PRE141024(ByRef PIPE_CNT As Short, _
            ByRef ST() As String, ByRef D() As Single, ByRef L() As Single, _
            ByRef E() As Single, _
            ByRef N() As Short, ByRef Z1() As Single, ByRef Z2() As Single, _
            ByRef P1 As Single, ByRef TF As Single, ByRef T_MAX As Single, _
            ByRef T_CNT As Short, ByRef Q_INC() As Double, ByRef T_INC() As Single, _
            ByRef PB As Single, ByRef TB As Single, ByRef SG As Single, ByRef U As Single, _
            ByRef Calc_Z As Short, ByRef PRP As String, ByRef PATM_METHOD As Short, _
            ByRef OUT_TXT As String, _
            ByRef QU As Single, ByRef QUS As String, ByRef PU As Single, ByRef PUS As String, _
            ByRef LU As Single, ByRef LUS As String, _
            ByVal DSPLY_INC As Short, _
            ByRef PLOT_DAT() As PLOT_DATA, _
            ByRef TIMEUS As String, _
            ByRef EQ As Short, _
            ByRef SS_END As Short, _
            ByRef DAT As TextBox, _
            ByRef [IGNORED] As Short) As Short

        Dim XC As Single, DELQ2 As Double, ROE As Single, K5 As Short, M_PRNT As Short
        Dim M_AVG As Single, QROOT As Double, ERR_Q As Single, ERR_H As Single

        Dim T As Single = 0.0F
        ' Starting at 1, the first NEXT_TIME test compares T + 1 with T_INC(1) before any period
        ' has been sized.
        Dim DT_MAX As Single = 1.0F
        Dim LCALC As Double = 0
        Dim K_INC As Short = 1
        ' Caps the Newton passes per node; running out aborts with code -1 or -3.
        Dim MAX_ITER As Short = 50

        Dim ZF As Single, ERR_TOL_H As Single, ITER_MAX As Single, DQ As Single, TOL_TAU As Single
        Dim Q_HEADDIF As Short
        Dim I As Integer, ITR As Integer, J As Integer
        Dim HD_ACT() As Single
        Dim WCF As Single, R As Single, DRAG As Single
        Dim HIJ() As Single, FIJ() As Single
        Dim AA2() As Double, QQ() As Double
        Dim AIJ() As Single, DFIJ() As Single, HPR() As Single, TIJ() As Single
        Dim K8 As Short
        Dim TSP As Single, TP As Single, ERRQ As Single, BETA As Single, DELTAH As Single
        Dim B() As Single
        Dim VAR As Single, RR_GIVEN As Single
        Dim IER As Short
        Dim JJT() As Double
        Dim AA1 As Double, A2 As Double
        Dim A3 As Single
        Dim A4 As Double, A5 As Double, A6 As Double, A7 As Double, A8 As Double, A9 As Double
        Dim ITR_OK As Short
        ' Stays 0 on success. -1: inlet flow did not converge. -2: no real outlet pressure. -3: an
        ' interior node did not converge. -4: steady profile gave a non-positive squared pressure.
        ' -7: cancelled.
        Dim ITR_ERR As Short = 0

        '********UNSTEADY FLOW SUBROUTINE**********
        OUT_TXT = ""

        Dim PATM() As Single
        Dim SN As Short
        Dim PP As Single, G As Single
        Dim NPDIFF As Integer
        Dim QD() As Double
        Dim DQM As Single, DT As Single
        Dim D_INC() As Single
        Dim KQ As Short, KH As Short
        Dim IJ As Integer
        Dim SUM_TXT As String = ""
        IJ = 0
        Dim TIME_INC As Integer, M_PRNT_CNT As Integer, TM As Integer
        Dim M_CNT As Integer = 0
        M_PRNT_CNT = 0
        Dim QP_TERM As Double, QDISC As Double, QA As Double, QB As Double, QC As Double
        Dim K As Integer
        Dim DHD As Single
        Dim LIP() As Single, LI() As Single
        Dim HIJ_OLD As Single, QQ_OLD As Single
        Dim NJ As Short

        'Total Time Conversion 
        Dim TT_CONV As Single = 1 / Calc_Fact("TIMESUS", TIMEUS, 0)

        ' Paired with Set_App_Wait(0) at DONE_UNSTADY, which every exit path reaches.
        Call Set_App_Wait(-1)

        ' With N = {4, 6}, NPDIFF is 10 segments and SN is 11 nodes.
        NPDIFF = 0
        For I = 1 To PIPE_CNT
            NPDIFF = NPDIFF + N(I)
        Next I

        SN = NPDIFF + 1

        ReDim PATM(SN)
        ReDim HD_ACT(SN)
        ' Initial plot capacity, e.g. SN = 11 and T_CNT = 3 give 330 entries.
        TM = CInt(SN) * T_CNT * 10
        TIME_INC = TM 'Steady State Qube Time Increment
        ReDim PLOT_DAT(TIME_INC)
        ' Header element: T holds the node count here; P, Q and L are filled at DONE_UNSTADY.
        PLOT_DAT(0).T = SN '# Nodes
        ' Elevations accumulate from Z1(1) using only each pipe's rise Z2 - Z1. So a pipe from 100
        ' to 160 ft with N = 3 adds 20 ft per node.
        PATM(1) = Calc_Patm(Z1(1), Z1(1), PATM_METHOD)
        HD_ACT(1) = Z1(1)
        PLOT_DAT(1).Z = HD_ACT(1)
        K = 0
        '*****Extended from APPENDIX_D_PROGRAM_LISTING*****
        For I = 1 To PIPE_CNT
            DHD = (Z2(I) - Z1(I)) / N(I)
            LCALC = LCALC + L(I)
            ' K8..K are pipe I's global segment numbers; segment J joins node J to node J + 1.
            K8 = K + 1
            K = K + N(I)
            For J = K8 To K
                HD_ACT(J + 1) = HD_ACT(J) + DHD
                PATM(J + 1) = Calc_Patm(HD_ACT(J + 1), HD_ACT(J + 1), PATM_METHOD)
                PLOT_DAT(J + 1).Z = HD_ACT(J + 1)
            Next J
        Next I
        ' Absolute inlet pressure: gauge P1 plus atmospheric pressure at node 1.
        PP = P1 + PATM(1)

        'ERROR TOLERANCE OF PRESSURE***************
        DQ = 1.0F
        ' TOL_TAU scales with pressure, e.g. PP = 114.7 gives 0.01. It is the pressure tolerance
        ' for interior nodes and for the settled-flow test.
        If PP < 1 Then
            TOL_TAU = 0.0001
        ElseIf PP < 100 Then
            TOL_TAU = 0.001
        Else
            TOL_TAU = 0.01
        End If
        ERR_TOL_H = PP * TOL_TAU * 0.01
        ' ERR_TOL_H ends as 0.03 * TOL_TAU, e.g. 0.0003; it is used only in the DELTAH step
        ' sizing.
        ERR_TOL_H = (0.03) * TOL_TAU
        ITER_MAX = 50 'TOTAL ITERATION MAX
        Q_HEADDIF = 100 'MAX # OF ITERATIONS FOR MASS FLOW OR HEAD

        ReDim AA2(NPDIFF + 1), QQ(NPDIFF + 1), JJT(NPDIFF + 1), FIJ(NPDIFF + 1), HIJ(NPDIFF + 1), B(NPDIFF + 1), LIP(NPDIFF + 1)
        ReDim QD(T_CNT), D_INC(T_CNT)
        DQM = 1
        ' D_INC(I - 1) is the demand ramp rate between period starts, e.g. 100 at 0 s and 160 at
        ' 3600 s give 60/3600.
        For I = 1 To T_CNT
            QD(I) = Q_INC(I) * DQM
            If I > 1 Then D_INC(I - 1) = (QD(I) - QD(I - 1)) / (T_INC(I) - T_INC(I - 1))
        Next I

        G = 32.2
        R = 1716.0  'FT*LBF/SLUG*R GAS CONSTANT
        ' PB * 144 / (R * TB) is base density from psi; times SG and over 3600 it turns hourly
        ' standard flow into mass flow per second.
        DRAG = SG * PB * 144.0 / (3600.0 * R * TB)
        ZF = 1.0
        ' Wave speed sqrt(ZF * R * TF / SG); it links time step to segment length throughout.
        WCF = (ZF * R / SG * TF) ^ 0.5
        ' HIJ/QQ hold current pressures and flows, FIJ/AA2 previous ones; node 1 starts with inlet
        ' pressure and first-period demand.
        HIJ(1) = PP : FIJ(1) = PP
        AA2(1) = QD(1) : QQ(1) = QD(1)
        ReDim AIJ(NPDIFF) : ReDim DFIJ(NPDIFF) : ReDim HPR(NPDIFF) : ReDim TIJ(NPDIFF)
        ReDim LI(NPDIFF)

' Entered at the start and again whenever the flow has settled, rebuilding a steady profile from
' the current inlet values.
START_SOLUTION: 'START OF SOLUTION TO THE PROBLEM
        K = 0
        For I = 1 To PIPE_CNT
            K8 = K + 1
            K = K + N(I)
            If K = SN Then Exit For

            For J = K8 To K '******USED TO CALCULATE AIJ, DFIJ, TIJ, ETC.***
                If Calc_Z Then
                    ' Compressibility uses the segment's upstream pressure; a non-positive result
                    ' becomes 1. WCF keeps the last segment's value for later use.
                    ZF = Calc_ZF(Calc_Z, FIJ(J), PATM(J), PB, TB, SG, TF, PRP, ROE, IGNORED, 0, 1)
                    If ZF <= 0 Then ZF = 1
                    WCF = (ZF * R / SG * TF) ^ 0.5
                End If
                ' Elevation term 2g dz / c^2. DFIJ = e^a scales downstream squared pressure, and
                ' LI = (e^a - 1)/a tends to 1 as a nears 0, hence the guard.
                AIJ(J) = 2.0 * G * (HD_ACT(J + 1) - HD_ACT(J)) / WCF ^ 2
                DFIJ(J) = Exp(AIJ(J))
                LI(J) = 1.0
                If Abs(AIJ(J)) > 0.0001 Then LI(J) = (DFIJ(J) - 1.0) / AIJ(J)
                ' Equal share of pipe length, e.g. 5000 ft with N = 5 gives 1000 ft.
                LIP(J) = L(I) / N(I)
                ' M_AVG is passed to Calc_R and then serves as the flow exponent in every friction
                ' term.
                HPR(J) = Calc_R(EQ, TB, PB, U, D(I), E(I), SG, TF, LIP(J), M_AVG)
                ' 0.7854 * D^2 is the pipe area. TIJ weights flow changes in the time-step
                ' equations.
                TIJ(J) = WCF / (0.7854 * D(I) ^ 2) * DRAG / 144.0
                ' Steady mass flow is the same at every node, so all nodes copy the inlet flow.
                AA2(J + 1) = AA2(1)
                QQ(J + 1) = AA2(J + 1)
                ' P(J+1)^2 = (P(J)^2 - HPR * Q^M) / e^a. E.g. 100^2 - 1900 with a = 0 gives 90. A
                ' non-positive value means the segment cannot carry the flow.
                VAR = (FIJ(J) ^ 2 - HPR(J) * AA2(J) ^ M_AVG) / DFIJ(J)
                If VAR > 0 Then
                    FIJ(J + 1) = VAR ^ 0.5
                Else
                    ITR_ERR = -4
                    GoTo DONE_UNSTADY
                End If


                HIJ(J + 1) = FIJ(J + 1)
            Next J
        Next I

        '  NOW WORK ALONG THE CHARACTERISTIC LINES FORWARD IN TIME.

        If M_PRNT Then
            If Get_Is_Whole(IJ, DSPLY_INC) Then GoTo PRNT_UNSTEADY
            GoTo NEXT_TIME
        End If

        ' Used only in BETA and DELTAH, taken from total length and the first pipe's diameter.
        XC = 0.007 * LCALC / D(1)

        ' Built once; at the end it is placed ahead of the transient text.
        SUM_TXT = SUM_TXT + LINEFEED
        SUM_TXT = SUM_TXT + "System Summary..." + LINEFEED
        SUM_TXT = SUM_TXT + LINEFEED
        SUM_TXT = SUM_TXT + vbTab + "Pipe Count = " + Format(PIPE_CNT, "") + LINEFEED
        SUM_TXT = SUM_TXT + vbTab + "Segment Count = " + Format(NPDIFF, "") + LINEFEED
        SUM_TXT = SUM_TXT + vbTab + "Node/Junction Count = " + Format(SN, "") + LINEFEED
        SUM_TXT = SUM_TXT + LINEFEED
        SUM_TXT = SUM_TXT + vbTab + "Total Pipe Length = " + Format(LCALC / LU, "0.00") + " " + LUS + LINEFEED
        SUM_TXT = SUM_TXT + vbTab + "Time Period Count = " + Format(T_CNT, "") + LINEFEED
        SUM_TXT = SUM_TXT + LINEFEED
        SUM_TXT = SUM_TXT + vbTab + "Starting Supply/Inlet Pressure = " + Format(P1 / PU, "0.00") + " " + PUS + LINEFEED
        SUM_TXT = SUM_TXT + vbTab + "Starting Demand/Outlet Flow Pressure = " + Format(Q_INC(1) / QU, "0.000") + " " + QUS + LINEFEED
        SUM_TXT = SUM_TXT + LINEFEED
        SUM_TXT = SUM_TXT + "Steady/Intial State Results..." + LINEFEED
        SUM_TXT = SUM_TXT + LINEFEED
        SUM_TXT = SUM_TXT + "Time Step = 0, T = " + Format(T * TT_CONV, "0.0") + " " + TIMEUS + LINEFEED
        SUM_TXT = SUM_TXT + vbTab + "   Node" + vbTab & vbTab & "P, " + PUS + vbTab + vbTab + "Q, " + QUS + LINEFEED
        ' The steady state is printed as step 0, so the first transient block shows 1.
        M_CNT = M_CNT + 1
        For I = 1 To SN
            ' Each node adds one entry from index 1 onward; on reaching the bound the array grows
            ' by TM.
            M_PRNT_CNT = M_PRNT_CNT + 1
            If M_PRNT_CNT = TIME_INC Then
                TIME_INC = TIME_INC + TM
                ReDim Preserve PLOT_DAT(TIME_INC)
            End If
            With PLOT_DAT(M_PRNT_CNT)
                .T = T
                ' Gauge pressure in user units: absolute minus local atmospheric, over PU.
                .P = (HIJ(I) - PATM(I)) / PU
                .Q = QQ(I) / (QU * DQM)
                .E = HD_ACT(I)
                .L = LIP(I)
            End With

            SUM_TXT = SUM_TXT + vbTab + "   " + Format(I, "") + vbTab & vbTab & Format((HIJ(I) - PATM(I)) / PU, "0.00") + vbTab & vbTab & Format(QQ(I) / (QU * DQM), "0.000") + LINEFEED
        Next I
        SUM_TXT = SUM_TXT + LINEFEED : SUM_TXT = SUM_TXT + LINEFEED
        SUM_TXT = SUM_TXT + "Unsteady/Transient State Results..." + LINEFEED
        SUM_TXT = SUM_TXT + LINEFEED

        SUM_TXT = SUM_TXT + "Time Step Display Increment = " + Format(DSPLY_INC, "") + LINEFEED
        GoTo NEXT_TIME

PRNT_UNSTEADY:
        OUT_TXT = OUT_TXT + LINEFEED
        OUT_TXT = OUT_TXT + "Time Step = " + Format(M_CNT, "") + ", T = " + Format(T * TT_CONV, "0.0") + " " + TIMEUS + LINEFEED
        OUT_TXT = OUT_TXT + vbTab + "   Node" + vbTab & vbTab & "P, " + PUS + vbTab + vbTab + "Q, " + QUS + LINEFEED
        M_CNT = M_CNT + 1
        For I = 1 To SN
            M_PRNT_CNT = M_PRNT_CNT + 1
            If M_PRNT_CNT = TIME_INC Then
                ' Growth here is by half, e.g. 330 to 495.
                TIME_INC = TIME_INC * 1.5
                ReDim Preserve PLOT_DAT(TIME_INC)
            End If
            With PLOT_DAT(M_PRNT_CNT)
                .T = T
                .P = (HIJ(I) - PATM(I)) / PU
                .Q = QQ(I) / (QU * DQM)
                .E = HD_ACT(I)
            End With

            OUT_TXT = OUT_TXT + vbTab + "   " + Format(I, "") + vbTab & vbTab & Format((HIJ(I) - PATM(I)) / PU, "0.00") + vbTab & vbTab & Format(QQ(I) / (QU * DQM), "0.000") + LINEFEED
        Next I

' At each period boundary the step is resized. Otherwise control goes straight to STOP_TT, and
' past the last period DT_MAX stays fixed.
NEXT_TIME:
        If T > T_MAX Then GoTo DONE_UNSTADY

        If K_INC <= T_CNT Then
            If T + DT_MAX <= T_INC(K_INC) Then GoTo STOP_TT

            K_INC = K_INC + 1

            ' Flow parameter from the previous period's demand and the first pipe, floored at
            ' 0.001.
            TSP = WCF * QD(K_INC - 1) * DRAG / (PP * 0.7854 * D(1) ^ 2)

            TP = 0.01 : ERRQ = 0.01
            If K_INC <= T_CNT Then
                ' TP relates the period length to wave transit time. ERRQ is relative demand
                ' change, e.g. 100 to 150 gives about 0.5; both are floored at 0.01.
                TP = 1.571 * LCALC / (WCF * (T_INC(K_INC) - T_INC(K_INC - 1)))
                ERRQ = Abs(QD(K_INC) - QD(K_INC - 1)) / (QD(K_INC - 1) + 0.01)
                If TP < 0.01 Then TP = 0.01
                If ERRQ < 0.01 Then ERRQ = 0.01
            End If
            If TSP < 0.001 Then TSP = 0.001
            BETA = (1 - 2.0 * XC * TSP ^ 2) ^ 0.5
            DELTAH = (1 - (XC * TSP / NPDIFF) ^ 2 / (3.0 * BETA) + ERR_TOL_H * _
                    (BETA * (1 + (XC * TSP * TP) ^ 2)) ^ 0.5 / (TSP * TP * ERRQ)) ^ 0.5

            ' K5 is the period just entered. Its length sets DT, and the last period reuses the
            ' previous length.
            K5 = K_INC - 1
            If K5 < T_CNT Then
                DT = T_INC(K5 + 1) - T_INC(K5)
            Else
                DT = T_INC(K5) - T_INC(K5 - 1)
            End If

            ' The candidate is clamped so the period splits into 10 to 100 steps, then rounded to
            ' a whole count. E.g. DT = 3600: candidate 50 gives 72 steps of 50; candidate 1000
            ' gives 10 steps of 360.
            DT_MAX = LCALC * DELTAH / WCF
            If DT / DT_MAX > 100 Then DT_MAX = DT / 100
            If DT / DT_MAX < 10 Then DT_MAX = DT / 10
            DT_MAX = CShort(DT / DT_MAX)
            If DT_MAX = 0 Then DT_MAX = 1
            DT_MAX = DT / DT_MAX

            OUT_TXT = OUT_TXT + LINEFEED
            OUT_TXT = OUT_TXT + "Time Step For Period " + Format(K5, "") + " = " + Format(DT_MAX * TT_CONV, "0.0") + " " + TIMEUS + LINEFEED
            K = 0
            For I = 1 To NPDIFF
                ' Ratio of wave travel per step to segment length; at 1 the (B - 1/B) terms
                ' vanish.
                DELTAH = WCF * DT_MAX / LIP(I)
                B(I) = DELTAH
            Next I
            ' Flow tolerance is half the ramp rate, or, on a flat period, 0.01% of demand (0.001
            ' if demand is zero).
            DQ = Abs(D_INC(K5)) * 0.5
            If DQ = 0 Then
                If QD(K5) <> 0 Then
                    DQ = QD(K5) * 0.0001
                Else
                    DQ = 0.001
                End If
            End If
        End If
STOP_TT:
        ' Lets the form repaint DAT and process a cancel during the long loop.
        Application.DoEvents()
        If CALC_CANCEL Then
            ITR_ERR = -7 'Cancelled by user...
            GoTo DONE_UNSTADY
        End If
        T = T + DT_MAX : IJ = IJ + 1
        DAT.Text = "Calculating For Time = " + Format(T * TT_CONV, "0.0") + " " + TIMEUS
        M_PRNT = 0
        KQ = 0 : KH = 0
        ' Shifts time levels and extrapolates a guess: flows 100 then 104 give 108. KQ/KH count
        ' nodes that changed within DQ/TOL_TAU over the last step.
        For I = 1 To SN
            If Abs(QQ(I) - AA2(I)) <= DQ Then KQ = KQ + 1
            DELQ2 = 2.0 * QQ(I) - AA2(I)
            AA2(I) = QQ(I)
            QQ(I) = DELQ2
            If Abs(HIJ(I) - FIJ(I)) <= TOL_TAU Then KH = KH + 1
            VAR = 2.0 * HIJ(I) - FIJ(I)
            FIJ(I) = HIJ(I)
            HIJ(I) = VAR
        Next I

        ' Past the period's first step with every node unchanged, the flow is taken as settled and
        ' the steady profile is rebuilt from the period demand. Beyond the final period it ends
        ' only if SS_END is nonzero.
        If T > DT_MAX + T_INC(K5) Then
            If KQ = SN And KH = SN Then
                M_PRNT = 1
                AA2(1) = QD(K5)
                QQ(1) = AA2(1)
                If T > T_INC(T_CNT) And SS_END <> 0 Then GoTo DONE_UNSTADY
                GoTo START_SOLUTION
            End If
        End If
        ' The first sweep sets RR_GIVEN = 0, dropping the A2 terms. Later sweeps include them,
        ' using JJT, the flows saved at the sweep's start.
        For IER = 1 To Q_HEADDIF
            If IER > 1 Then
                RR_GIVEN = 1
            Else
                RR_GIVEN = 0
            End If

            For I = 1 To SN
                JJT(I) = QQ(I)
            Next I

            'MASS FLOW AT THE FIRST NODE
            ITR_OK = 0
            ' Inlet pressure stays fixed and segment 1's equation is solved for QQ(1): A4 is the
            ' residual, A5 its derivative. Friction uses the mean of both end flows, hence 0.5^M.
            For ITR = 1 To MAX_ITER
                AA1 = TIJ(1) * (B(1) * (QQ(1) - AA2(2)))
                A2 = 0.5 * (B(1) - 1.0 / B(1)) * TIJ(1) * RR_GIVEN
                A3 = HPR(1) * LI(1) * 0.5 ^ M_AVG
                A4 = AA1 * (HIJ(1) + FIJ(2)) - HIJ(1) ^ 2 + A3 * Abs(QQ(1) + AA2(2)) ^ M_AVG + DFIJ(1) * FIJ(2) ^ 2 - A2 * (QQ(1) - AA2(1) + JJT(2) - AA2(2)) * (HIJ(1) + FIJ(2))
                A5 = TIJ(1) * B(1) * (HIJ(1) + FIJ(2)) + M_AVG * A3 * Abs(QQ(1) + AA2(2)) ^ (M_AVG - 1) - A2 * (HIJ(1) + FIJ(2))
                DELQ2 = -A4 / A5
                QQ(1) = QQ(1) + DELQ2
                If Abs(DELQ2) <= DQ Then
                    ITR_OK = 1
                    Exit For
                End If
            Next ITR
            If ITR_OK = 0 Then
                ITR_ERR = -1
                GoTo DONE_UNSTADY
            End If

            'PRESSURE AT THE LAST NODE
            If IER = 1 Then
                ' On the first sweep, outlet flow follows the ramp, e.g. 100 + (60/3600) * 1800 =
                ' 130; past the final period start it holds the last demand.
                If T + 0.1 <= T_INC(T_CNT) Then
                    QQ(SN) = QD(K5) + D_INC(K5) * (T - T_INC(K5))
                Else
                    QQ(SN) = QD(T_CNT)
                End If
            End If
            ITR_OK = 0
            ' Last segment's equation is quadratic in HIJ(SN), QA*H^2 + QB*H + QC = 0, and the
            ' larger root is taken.
            AA1 = TIJ(NPDIFF) * B(NPDIFF) * (QQ(SN) - AA2(SN - 1))
            A2 = 0.5 * (B(NPDIFF) - 1.0 / B(NPDIFF)) * TIJ(NPDIFF) * RR_GIVEN
            QP_TERM = A2 * (QQ(SN) - AA2(SN) + JJT(SN - 1) - AA2(SN - 1))
            QA = DFIJ(NPDIFF)
            QB = AA1 - QP_TERM
            QC = AA1 * FIJ(SN - 1) - FIJ(SN - 1) ^ 2 + HPR(NPDIFF) * LI(NPDIFF) * 0.5 ^ M_AVG * Abs(QQ(SN) + AA2(SN - 1)) ^ M_AVG - QP_TERM * FIJ(SN - 1)
            QDISC = QB ^ 2 - 4.0 * QA * QC
            If QDISC >= 0 Then
                ITR_OK = 1
                QROOT = (-QB + QDISC ^ 0.5) / (2.0 * QA)
            End If
            HIJ(SN) = QROOT
            If ITR_OK = 0 Then
                ITR_ERR = -2
                GoTo DONE_UNSTADY
            End If

            'INTERIOR NODES CALCULATIONS
            ERR_H = 0 : ERR_Q = 0
            For I = 2 To SN - 1
                HIJ_OLD = HIJ(I)
                QQ_OLD = QQ(I)
                ITR_OK = 0
                For ITR = 1 To MAX_ITER
                    NJ = I - 1
                    AA1 = TIJ(NJ) * (B(NJ) * (QQ(I) - AA2(I - 1)))
                    A2 = 0.5 * (B(NJ) - 1.0 / B(NJ)) * TIJ(NJ) * RR_GIVEN
                    A3 = HPR(NJ) * LI(NJ) * 0.5 ^ M_AVG
                    A6 = AA1 * (HIJ(I) + FIJ(I - 1)) + DFIJ(NJ) * HIJ(I) ^ 2 - FIJ(I - 1) ^ 2 + A3 * Abs(QQ(I) + AA2(I - 1)) ^ M_AVG - A2 * (QQ(I) - AA2(I) + JJT(I - 1) - AA2(I - 1)) * (HIJ(I) + FIJ(I - 1))
                    A7 = AA1 + 2.0 * DFIJ(NJ) * HIJ(I) - A2 * (QQ(I) - AA2(I) + JJT(I - 1) - AA2(I - 1))
                    A8 = TIJ(NJ) * B(NJ) * (HIJ(I) + FIJ(I - 1)) + M_AVG * A3 * Abs(QQ(I) + AA2(I - 1)) ^ (M_AVG - 1) - A2 * (HIJ(I) + FIJ(I - 1))
                    NJ = I
                    AA1 = TIJ(NJ) * (B(NJ) * (QQ(I) - AA2(I + 1)))
                    A2 = 0.5 * (B(NJ) - 1.0 / B(NJ)) * TIJ(NJ) * RR_GIVEN
                    A3 = HPR(NJ) * LI(NJ) * 0.5 ^ M_AVG
                    A4 = AA1 * (HIJ(I) + FIJ(I + 1)) - HIJ(I) ^ 2 + DFIJ(NJ) * FIJ(I + 1) ^ 2 + A3 * Abs(QQ(I) + AA2(I + 1)) ^ M_AVG - A2 * (QQ(I) - AA2(I) + JJT(I + 1) - AA2(I + 1)) * (HIJ(I) + FIJ(I + 1))
                    A9 = AA1 - 2.0 * HIJ(I) - A2 * (QQ(I) - AA2(I) + JJT(I + 1) - AA2(I + 1))
                    A5 = TIJ(NJ) * B(NJ) * (HIJ(I) + FIJ(I + 1)) + M_AVG * A3 * Abs(QQ(I) + AA2(I + 1)) ^ (M_AVG - 1) - A2 * (HIJ(I) + FIJ(I + 1))
                    ' Eliminating the flow correction gives the pressure correction VAR; the flow
                    ' correction then follows from the downstream equation.
                    VAR = (A6 / A8 - A4 / A5) / (A9 / A5 - A7 / A8)
                    HIJ(I) = HIJ(I) + VAR
                    DELQ2 = -A4 / A5 - VAR * (A9 / A5)
                    QQ(I) = QQ(I) + DELQ2
                    If Abs(VAR) <= TOL_TAU And Abs(DELQ2) <= DQ Then
                        ITR_OK = 1
                        Exit For
                    End If
                Next ITR
                ' Largest change of any interior node within the sweep; the sweeps end when both
                ' are within tolerance.
                VAR = Abs(HIJ_OLD - HIJ(I))
                If VAR > ERR_H Then ERR_H = VAR
                VAR = Abs(QQ_OLD - QQ(I))
                If VAR > ERR_Q Then ERR_Q = VAR
                If ITR_OK = 0 Then
                    ITR_ERR = -3
                    GoTo DONE_UNSTADY
                End If
            Next I
            ' If all sweeps run out without meeting this, the step keeps its last values.
            If ERR_Q <= DQ And ERR_H <= TOL_TAU Then Exit For
        Next IER
        If Get_Is_Whole(IJ, DSPLY_INC) Then GoTo PRNT_UNSTEADY
        GoTo NEXT_TIME

DONE_UNSTADY:
        ' The header gets sample count, printed step count and total length, so the caller knows
        ' how many PLOT_DAT entries hold data.
        Erase PATM, HD_ACT, AA2, QQ, JJT, FIJ, HIJ, B, QD, D_INC, AIJ, DFIJ, HPR, TIJ

        PLOT_DAT(0).P = M_PRNT_CNT
        PLOT_DAT(0).Q = M_CNT
        PLOT_DAT(0).L = LCALC
        ' IJ is counted before each solve, so on failure it includes the step that failed.
        OUT_TXT = SUM_TXT + OUT_TXT + LINEFEED
        If ITR_ERR = 0 Then
            DAT.Text = "Solution Complete..."
            OUT_TXT = OUT_TXT + "Solution Complete - " + Format(IJ, "") + " Time Steps Used..." + LINEFEED
        Else
            DAT.Text = "***Solution Incomplete..."
            OUT_TXT = OUT_TXT + "***Solution Incomplete - " + Format(IJ, "") + " Time Steps Completed..." + LINEFEED
        End If
        Calc_Wylie_Tran_PRE141024 = ITR_ERR
        Call Set_App_Wait(0)

    End Function


End Module
