Partial Friend Module FNCT_TRAN

    ''' <summary>
    ''' Runs the whole transient run in one call: it sets the node grid, builds a steady starting
    ''' state, then marches time in steps of TMIN, solving every node by Newton iteration. The
    ''' return value is only ever set to 0, so success or failure shows up only in the closing line
    ''' of OUT_TXT. Arrays are 1-based by pipe, increment or node. The QM arrays hold absolute node
    ''' pressures and the TM arrays hold node flows, each as an old/new pair.
    ''' </summary>
    Public Function Calc_Wylie_Tran_3(ByRef PIPE_CNT As Short, ByRef ST() As String, ByRef D() As Single, ByRef L() As Single, ByRef E() As Single, ByRef N() As Short, ByRef Z1() As Single, ByRef Z2() As Single, ByRef P1 As Single, ByRef TF As Single, ByRef T_MAX As Single, ByRef T_CNT As Short, ByRef Q_INC() As Double, ByRef T_INC() As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG As Single, ByRef U As Single, ByRef Calc_Z As Short, ByRef PRP As String, ByRef PATM_METHOD As Short, ByRef OUT_TXT As String, ByRef QU As Single, ByRef QUS As String, ByRef PU As Single, ByRef PUS As String, ByRef LU As Single, ByRef LUS As String, ByVal DSPLY_INC As Short, ByRef PLOT_DAT() As PLOT_DATA, ByRef TIMEUS As String, ByRef EQ As Short, ByRef SS_END As Short, ByRef IGNORED As Short) As Short

        '******************************************************************************************************
        '*
        '* CALC_WYLIE_TRAN ROUTINE
        '*
        '* PURPOSE:  PERFORMS A TRANSIENT FLOW ANALYSIS ON A PIPE GAS TRANSMISSION SYSTEM.
        '*
        '* CALLING PARAMETERS:
        '*           PIPE_CNT           I           PIPE SEGMENT COUNT.
        '*           D()                I           ARRAY OF SEGMENT INTERNAL DIAMETERS.
        '*           L()                I           ARRAY OF SEGMENT LENGTHS.
        '*           E()                I           ARRAY OF SEGMENT FLOW EFFICIENCY FACTORS.
        '*           N()                I           ARRAY OF SEGMENT INCREMENT COUNTS.
        '*           Z1()               I           ARRAY OF ENTRANCE SEGMENT ELEVATIONS.
        '*           Z2()               I           ARRAY OF EXIT SEGMENT ELEVATIONS.
        '*           P1                 I           SUPPLY PRESSURE AT ENTRANCE.
        '*           TF                 I           FLOWING GAS TEMPERATURE.
        '*           T_MAX              I           MAXIMUM PROJECT RUN TIME.
        '*           T_CNT              I           NUMBER OF TIME PERIODS.
        '*           Q_INC()            I           FLOW RATES IN EACH TIME PERIOD.
        '*           T_INC()            I           TIME PERIOD START TIMES.
        '*           PB                 I           BASE PRESSURE.
        '*           TB                 I           BASE TEMPERATURE.
        '*           SG                 I           GAS SPECIFIC GRAVITY.
        '*           U                  I           VISCOSITY.
        '*           Calc_Z             I           COMPRESSIBILITY CALCULATION METHOD.
        '*           OUT_TXT            O           RESULTS OUTPUT STRING.
        '*
        '******************************************************************************************************

        Dim ZD, ROE As Single
        ' JJ is set only when a new period is entered (PER_IDX - 1), and it is the period whose
        ' start time T_INC(JJ) the current steps follow.
        Dim JJ, Q_INCIC As Short
        Dim ZA As Single
        Dim P_ROOT As Double
        ' T is simulated time and TMIN the step; TMIN starts at 1 until the first period sets a
        ' real step.
        Dim T As Single = 0
        Dim TMIN As Single = 1
        Dim TOT_LEN As Double = 0
        ' PER_IDX is the index of the next period start to be reached.
        Dim PER_IDX As Short = 1
        Dim INT_PRN As Short = 30
        ' INT_PRN caps the Newton iterations per node and per sweep; 50 is the value in force.
        INT_PRN = 50
        Dim Z_VF, Z_WD, Z_UP, TOL_DT, XAR_LN As Single
        Dim MXIT As Short
        Dim PIPE, J, K_LOOP As Integer
        Dim ZP() As Single
        Dim USPEED, RGAS, BC As Single
        Dim QM2(), QM1() As Single
        Dim TM1(), TM2() As Double
        Dim FSTAR(), PSI(), A1(), A2() As Single
        Dim NODE_CNT1 As Short
        Dim TMAXS, MAXINC, PassCntMIT, Area, PassCntMAXINC As Single
        Dim C_NUM() As Single
        Dim DQ As Double
        Dim DP, RELAX As Single
        Dim MIT As Short
        Dim REYN_INIT() As Double
        Dim DELP, DELQ As Double
        Dim CONHL As Single
        Dim X_AR, C_AR, F_UP, DFUP_DP, DFUP_DQ, DFDN_DP As Double
        Dim ITERR As Short
        Dim App_Stat As Short = 0
        OUT_TXT = ""
        Dim ATM_PSF() As Single
        Dim NODE_CNT As Short
        Dim Pin_t, G As Single
        Dim INC_CNT As Integer
        Dim Q1() As Double
        Dim T_INCW, TPMDIFF As Single
        Dim TV1_INC() As Single
        Dim CONV_ERR, SOLVED As Short
        Dim PassCnt As Integer
        Dim PRINT_LINES As String = ""
        PassCnt = 0
        Dim IF_loop_ct, Act_ct, IF_loop_cnt As Integer
        Dim PASSCNT2 As Integer = 0
        Act_ct = 0
        Dim C_APP As Double = 1
        Dim GFACT As Single
        Dim NODESOLV, Solved_cnt As Short
        Dim DELQ_T, DISC, A_COEF, B_COEF, C_COEF As Double
        Dim NOD_LOC As Integer
        Dim Z_INC As Single
        Dim DX(), CSTAR() As Single

        ' GFACT is C_APP divided by the factor Calc_Fact returns for this key and TIMEUS, and it
        ' turns internal time into the displayed time unit.
        Dim Text_File As String = "TIMESUS"
        Calc_Wylie_Tran_3 = 0
        '************************************************************************************************************************

        GFACT = C_APP / Calc_Fact(Text_File, TIMEUS, 0)

        'SET WAIT PROMPT
        Set_App_Wait(-1)
        '********************************************************************************

        'DETERMINE NUMBER OF SEGMENT INCREMENTS
        INC_CNT = 0
        ' Increments are summed over all pipes and there is one more node than increments; for
        ' example N = 4 and 6 give INC_CNT = 10 and NODE_CNT = 11.
        For PIPE = 1 To PIPE_CNT
            INC_CNT = INC_CNT + N(PIPE)
        Next PIPE

        'DETERMINE NUMBER OF NODE POINTS USED IN ANALYSIS
        NODE_CNT = INC_CNT + 1

        'ARRAYS OF NODE POINT DATA
        ReDim ATM_PSF(NODE_CNT)
        ' Node arrays use indices 1 to NODE_CNT; index 0 stays unused.
        ReDim ZP(NODE_CNT)

        '********************************************************************************

        IF_loop_cnt = CInt(NODE_CNT) * T_CNT * 10

        ' The initial plot capacity is room for ten snapshots per period, for example 11 nodes × 3
        ' periods × 10 = 330 rows. It grows later if needed.
        IF_loop_ct = IF_loop_cnt

        ReDim PLOT_DAT(IF_loop_ct)

        ' Row 0 of PLOT_DAT is a header record: T holds the node count here, and P, Q and L are
        ' filled at PW_END.
        PLOT_DAT(0).T = NODE_CNT

        '********************************************************************************

        'SET ELEV AND BAROM PRESSURE AT OUTSET
        ATM_PSF(1) = Calc_Patm(Z1(1), Z1(1), PATM_METHOD)

        'SET ELEV AND BAROM PRESSURE SEGMENT ARRAYS
        ZP(1) = Z1(1)
        ' NOD_LOC is the running last increment of the pipes done so far, and increment J ends at
        ' node J + 1. With N = 4 and 6, pipe 1 fills nodes 2 to 5 and pipe 2 fills nodes 6 to 11.
        NOD_LOC = 0
        For PIPE = 1 To PIPE_CNT
            Z_INC = (Z1(PIPE) - Z2(PIPE)) / N(PIPE)
            TOT_LEN = TOT_LEN + L(PIPE)
            NODE_CNT1 = NOD_LOC + 1
            NOD_LOC = NOD_LOC + N(PIPE)

            For J = NODE_CNT1 To NOD_LOC
                ZP(J + 1) = Z1(PIPE) - Z_INC * (J - NODE_CNT1 + 1)
                ATM_PSF(J + 1) = Calc_Patm(ZP(J + 1), ZP(J + 1), PATM_METHOD)
            Next J
        Next PIPE

        '********************************************************************************
        'INITIALIZE STABILITY STUFF
        Pin_t = P1 + ATM_PSF(1)
        ' This flow tolerance is a placeholder until the first period start replaces it.
        TOL_DT = 1

        ' The pressure tolerance XAR_LN scales with absolute inlet pressure: 0.0001 below 1, 0.001
        ' below 100, otherwise 0.01. For example, Pin_t = 114.7 gives 0.01.
        If (Pin_t < 1) Then
            XAR_LN = 0.0001
        Else
            If Pin_t < 100 Then
                XAR_LN = 0.001
            Else
                XAR_LN = 0.01
            End If

        End If

        Z_WD = Pin_t * XAR_LN * 0.01

        ' Z_WD ends as 0.03 × XAR_LN, for example 0.0003. It feeds only the step-size multiplier
        ' below.
        Z_WD = 0.03 * XAR_LN

        ' Z_UP is the ceiling on the step multiplier PassCntMAXINC.
        Z_UP = 50.0

        ' MXIT caps the sweeps over all nodes within one time step.
        MXIT = 100

        '********************************************************************************
        'REDIM ARRAY STORAGE FOR CALC VALUES
        ReDim TM1(INC_CNT + 1), TM2(INC_CNT + 1), REYN_INIT(INC_CNT + 1)
        ' These are sized INC_CNT + 1, which is NODE_CNT, so they can be indexed by node.
        ReDim QM1(INC_CNT + 1), QM2(INC_CNT + 1), C_NUM(INC_CNT + 1), DX(INC_CNT + 1)
        ReDim Q1(T_CNT), TV1_INC(T_CNT)

        'POPULATE TIME AND FLOW INCREMENTS
        T_INCW = 1.0
        ' TV1_INC(J - 1) is the flow slope between two period starts; for example, 100 to 160 over
        ' times 0 to 30 gives 2 per unit time. TV1_INC(T_CNT) stays 0, so the last period holds
        ' its flow.
        For J = 1 To T_CNT

            Q1(J) = Q_INC(J) * T_INCW

            If J > 1 Then
                TV1_INC(J - 1) = (Q1(J) - Q1(J - 1)) / (T_INC(J) - T_INC(J - 1))
            End If

        Next J

        'SET UP AND POPULATE THE INITIAL VARIABLES
        G = 32.2

        ' G and RGAS are in foot-slug-second units: 32.2 ft/s² and the air gas constant of 1716
        ' ft·lbf/(slug·°R).
        RGAS = 1716.0

        ' BC is the base-condition gas density (PB × 144 divided by RGAS/SG × TB) over 3600. It
        ' turns an hourly base flow into mass flow per second.
        BC = (SG * PB * 144.0) / (3600.0 * RGAS * TB)

        Z_VF = 1.0

        ' The isothermal wave speed is sqrt(Z·RGAS·TF/SG); the division happens before the
        ' multiply by TF, which gives that same product.
        USPEED = ((Z_VF * RGAS) / SG * TF) ^ 0.5

        'INITIALIZE CALC ARRAYS
        QM2(1) = Pin_t
        ' Node 1 pressure is the absolute inlet pressure and node 1 flow is the first period flow,
        ' in both the old and new slots.
        QM1(1) = Pin_t

        TM1(1) = Q1(1)
        TM2(1) = Q1(1)
        '********************************************************************************
        'INITIALIZE CALC VARIABLE 1D ARRAYS

        ReDim FSTAR(INC_CNT), PSI(INC_CNT), A1(INC_CNT), A2(INC_CNT), CSTAR(INC_CNT)

        '********************************************************************************

        'START NODE POINT LOOP
        '********************************************************************************

        NOD_LOC = 0
        For PIPE = 1 To PIPE_CNT
            NODE_CNT1 = NOD_LOC + 1
            NOD_LOC = NOD_LOC + N(PIPE)

            If NOD_LOC = NODE_CNT Then Exit For

            For J = NODE_CNT1 To NOD_LOC

                'CALC GAS COMPRESSIBILITY FACTOR
                If Calc_Z <> 0 Then
                    ' Z is taken at the upstream node pressure of each increment, and a
                    ' non-positive result falls back to 1. USPEED is recomputed per increment, so
                    ' after this loop it holds the last increment's value, which the step-size
                    ' code then uses.
                    Z_VF = Calc_ZF(Calc_Z, QM1(J), ATM_PSF(J), PB, TB, SG, TF, PRP, ROE, IGNORED, 0, 1)
                    If Z_VF <= 0 Then Z_VF = 1
                    USPEED = ((Z_VF * RGAS) / SG * TF) ^ 0.5
                End If

                ' FSTAR is the elevation term 2g·Δz/c² for the increment.
                FSTAR(J) = 2.0 * G * (ZP(J + 1) - ZP(J)) / (USPEED ^ 2.0)

                PSI(J) = Math.Exp(FSTAR(J))

                ' The PSI and CSTAR values that reach the solver are both 1.
                PSI(J) = 1.0

                CSTAR(J) = 1.0
                If Math.Abs(FSTAR(J)) > 0.0001 Then CSTAR(J) = (PSI(J) - 1.0) / FSTAR(J)

                CSTAR(J) = 1.0

                DX(J) = L(PIPE) / N(PIPE)

                ' Calc_R returns the friction coefficient of the increment and sets ZA by
                ' reference, the flow exponent used in every friction term below.
                A1(J) = Calc_R(EQ, TB, PB, U, D(PIPE), E(PIPE), SG, TF, DX(J), ZA)

                ' A2 is c/A × BC/144 with A = 0.7854·D², and it turns a flow difference into a
                ' pressure difference.
                A2(J) = USPEED / (0.7854 * D(PIPE) ^ 2.0) * BC / 144.0

                ' The starting flow is uniform along the line at the inlet flow, since the steady
                ' state has no storage.
                TM1(J + 1) = TM1(1)
                TM2(J + 1) = TM1(J + 1)

                'COMPUTE FLOWS & PRESSURES AT EACH POINT
                DP = (QM1(J) ^ 2.0 - A1(J) * TM1(J) ^ ZA) / PSI(J)

                If DP > 0 Then
                    QM1(J + 1) = DP ^ 0.5
                Else
                    ' A non-positive square means friction uses up all the pressure. Status -4
                    ' skips the whole transient.
                    App_Stat = -4
                    GoTo PW_END

                End If

                QM2(J + 1) = QM1(J + 1)

            Next J

        Next PIPE

        '********************************************************************************

        'PRINT OUTPUT HEADER
        ZD = 0.007 * TOT_LEN / D(1)

        PRINT_LINES = PRINT_LINES & LINEFEED

        PRINT_LINES = PRINT_LINES & "System Summary..." & LINEFEED
        PRINT_LINES = PRINT_LINES & LINEFEED

        PRINT_LINES = PRINT_LINES & vbTab & "Pipe Count = " & Format(PIPE_CNT, "") & LINEFEED

        PRINT_LINES = PRINT_LINES & vbTab & "Segment Count = " & Format(INC_CNT, "") & LINEFEED

        PRINT_LINES = PRINT_LINES & vbTab & "Node/Junction Count = " & Format(NODE_CNT, "") & LINEFEED

        PRINT_LINES = PRINT_LINES & LINEFEED

        PRINT_LINES = PRINT_LINES & vbTab & "Total Pipe Length = " & Format(TOT_LEN / LU, "0.00") & " " & LUS & LINEFEED

        PRINT_LINES = PRINT_LINES & vbTab & "Time Period Count = " & Format(T_CNT, "") & LINEFEED

        PRINT_LINES = PRINT_LINES & LINEFEED

        PRINT_LINES = PRINT_LINES & vbTab & "Starting Supply/Inlet Pressure = " & Format(P1 / PU, "0.00") & " " & PUS & LINEFEED

        PRINT_LINES = PRINT_LINES & vbTab & "Starting Demand/Outlet Flow Pressure = " & Format(Q_INC(1) / QU, "0.000") & " " & QUS & LINEFEED

        PRINT_LINES = PRINT_LINES & LINEFEED

        'INITIAL STATE RESULTS
        PRINT_LINES = PRINT_LINES & "Steady/Intial State Results..." & LINEFEED
        PRINT_LINES = PRINT_LINES & LINEFEED

        PRINT_LINES = PRINT_LINES & "Time Step = " & "0" & ", T = " & Format(T * GFACT, "0.0") & " " & TIMEUS & LINEFEED

        PRINT_LINES = PRINT_LINES & vbTab & "   Node" & vbTab & vbTab & "P, " & PUS & vbTab & vbTab & "Q, " & QUS & LINEFEED

        ' PASSCNT2 counts printed snapshots; the initial state is the first.
        PASSCNT2 = PASSCNT2 + 1

        For J = 1 To NODE_CNT

            Act_ct = Act_ct + 1

            ' The buffer grows by a fixed chunk when the counter reaches its upper bound, so
            ' writing to index Act_ct stays in range.
            If Act_ct = IF_loop_ct Then
                IF_loop_ct = IF_loop_ct + IF_loop_cnt
                ReDim Preserve PLOT_DAT(IF_loop_ct)
            End If

            PLOT_DAT(Act_ct).T = T
            ' Plotted and printed pressure is gauge in user units: absolute minus atmospheric,
            ' divided by PU.
            PLOT_DAT(Act_ct).P = (QM2(J) - ATM_PSF(J)) / PU
            PLOT_DAT(Act_ct).Q = TM2(J) / (QU * T_INCW)
            PLOT_DAT(Act_ct).E = ZP(J)
            ' L is filled only for this initial snapshot. DX(NODE_CNT) is never set, so the last
            ' node gets 0.
            PLOT_DAT(Act_ct).L = DX(J)

            'PRINT OUTPUT DETAILS
            PRINT_LINES = PRINT_LINES & vbTab & "   " & Format(J, "") & vbTab & vbTab & Format((QM2(J) - ATM_PSF(J)) / PU, "0.00") & vbTab & vbTab & Format(TM2(J) / (QU * T_INCW), "0.000") & LINEFEED

        Next J

        PRINT_LINES = PRINT_LINES & LINEFEED
        PRINT_LINES = PRINT_LINES & LINEFEED

        PRINT_LINES = PRINT_LINES & "Unsteady/Transient State Results..." & LINEFEED
        PRINT_LINES = PRINT_LINES & LINEFEED

        PRINT_LINES = PRINT_LINES & "Time Step Display Increment = " & Format(DSPLY_INC, "") & LINEFEED

        'BEGIN TIME STEP LOOP
        Do Until T > T_MAX

            If PER_IDX <= T_CNT Then

                If T + TMIN <= T_INC(PER_IDX) Then GoTo PA_0

                'ADVANCE TO THE NEXT TIME PERIOD
                PER_IDX = PER_IDX + 1

                'CALC MAX TIME STEP FOR STABILITY
                TMAXS = (USPEED * Q1(PER_IDX - 1) * BC) / (Pin_t * 0.7854 * D(1) ^ 2.0)

                MAXINC = 0.01

                PassCntMIT = 0.01

                If PER_IDX <= T_CNT Then

                    ' MAXINC is (π/2)·L/(c × period length) and PassCntMIT is the relative flow
                    ' change, with +0.01 keeping a zero flow from dividing by zero. Both have a
                    ' floor of 0.01.
                    MAXINC = (1.571 * TOT_LEN) / (USPEED * (T_INC(PER_IDX) - T_INC(PER_IDX - 1)))
                    PassCntMIT = Math.Abs(Q1(PER_IDX) - Q1(PER_IDX - 1)) / (Q1(PER_IDX - 1) + 0.01)
                    If MAXINC < 0.01 Then MAXINC = 0.01
                    If PassCntMIT < 0.01 Then PassCntMIT = 0.01

                End If

                'SET ADDITIONAL CHECKS IN CASE UNDEFINED
                If TMAXS < 0.001 Then TMAXS = 0.001

                Area = (1.0 - 2.0 * ZD * TMAXS ^ 2.0) ^ 0.5

                ' This multiplier sets how many increment wave transits make one step, and Z_UP
                ' caps it at 50.
                PassCntMAXINC = (1.0 - (ZD * TMAXS / INC_CNT) ^ 2.0 / (3.0 * Area) + Z_WD * (Area * (1.0 + (ZD * TMAXS * MAXINC) ^ 2.0)) ^ 0.5 / (TMAXS * MAXINC * PassCntMIT)) ^ 0.5

                'SET DEFAULT MAXIMUM INCREMENT LIMITS
                If PassCntMAXINC > Z_UP Then
                    PassCntMAXINC = Z_UP
                End If

                JJ = PER_IDX - 1

                If JJ < T_CNT Then
                    ' The last period has no next start, so it reuses the length of the previous
                    ' period.
                    TPMDIFF = T_INC(JJ + 1) - T_INC(JJ)
                Else
                    TPMDIFF = T_INC(JJ) - T_INC(JJ - 1)
                End If

                ' The raw step is the multiplier × DX(1)/c.
                TMIN = DX(1) * PassCntMAXINC / USPEED

                'IMPOSE RESONABLE RULES FOR TMIN CHANGE
                If (TPMDIFF / TMIN) > 100 Then
                    TMIN = TPMDIFF / 100
                End If

                TMIN = CShort(TPMDIFF / TMIN)

                If TMIN = 0 Then TMIN = 1

                TMIN = TPMDIFF / TMIN

                OUT_TXT = OUT_TXT & LINEFEED

                OUT_TXT = OUT_TXT & "Time Step For Period " & Format(JJ, "") & " = " & Format(TMIN * GFACT, "0.0") & " " & TIMEUS & LINEFEED

                NOD_LOC = 0
                For J = 1 To INC_CNT

                    ' C_NUM(J) is the Courant number c·Δt/Δx of each increment.
                    PassCntMAXINC = USPEED * TMIN / DX(J)
                    C_NUM(J) = PassCntMAXINC

                Next J

                'SET CONVERGENCE TOLS
                TOL_DT = Math.Abs(TV1_INC(JJ)) * 0.5

                If TOL_DT = 0 Then
                    If Q1(JJ) <> 0 Then
                        TOL_DT = Q1(JJ) * 0.0001
                    Else
                        TOL_DT = 0.001
                    End If
                End If

            End If

PA_0:
            'INCREMENT TIME
            T = T + TMIN
            PassCnt = PassCnt + 1

            Q_INCIC = 0
            CONV_ERR = 0
            SOLVED = 0

            'LOOP THROUGH THE NODES AND CHECK FOR CONVERGENCE ON FLOWS AND PRESSURES
            For J = 1 To NODE_CNT

                ' These counts note which nodes changed by no more than the tolerances over the
                ' last step, before the new guesses replace them.
                If Math.Abs(TM2(J) - TM1(J)) <= TOL_DT Then CONV_ERR = CONV_ERR + 1

                'ADVANCE FLOW ESTIMATE
                DQ = 2.0 * TM2(J) - TM1(J)

                'SAVE LATEST GUESS AS PREVIOUS
                TM1(J) = TM2(J)

                'PUT NEW GUESS INTO CURRENT GUESS ARRAY
                TM2(J) = DQ

                If Math.Abs(QM2(J) - QM1(J)) <= XAR_LN Then SOLVED = SOLVED + 1

                'ADVANCE PRESSURE ESTIMATE
                DP = 2.0 * QM2(J) - QM1(J)

                QM1(J) = QM2(J)

                QM2(J) = DP

            Next J

            ' After the first step of a period, if every node is steady in both flow and pressure,
            ' inlet flow is reset to that period's start flow.
            If T > TMIN + T_INC(JJ) Then
                'INDICATES NODES SOLVED
                If CONV_ERR = NODE_CNT And SOLVED = NODE_CNT Then
                    Q_INCIC = 1

                    TM1(1) = Q1(JJ)
                    TM2(1) = TM1(1)

                End If
            End If

            ' In the first sweep RELAX = 0, which drops every DELQ term; later sweeps include
            ' them.
            For MIT = 1 To MXIT

                If MIT > 1 Then
                    RELAX = 1.0
                Else
                    RELAX = 0
                End If

                ' REYN_INIT holds each node's flow from the previous sweep. The sweeps stop when
                ' every flow moved by no more than TOL_DT. The pressure count compares QM2 with
                ' QM1, the previous step's pressure, rather than the previous sweep's.
                If MIT > 1 Then
                    NODESOLV = 0
                    Solved_cnt = 0
                    For J = 1 To NODE_CNT
                        If Math.Abs(TM2(J) - REYN_INIT(J)) <= TOL_DT Then NODESOLV = NODESOLV + 1
                        REYN_INIT(J) = TM2(J)
                        If Math.Abs(QM2(J) - QM1(J)) <= XAR_LN Then Solved_cnt = Solved_cnt + 1
                    Next J
                    If NODESOLV = NODE_CNT And Solved_cnt = NODE_CNT Then
                        Exit For
                    End If
                Else
                    For J = 1 To NODE_CNT
                        REYN_INIT(J) = TM2(J)
                    Next J
                End If

                'UPSTREAM NODE
                ITERR = 0
                ' Inlet pressure is fixed, and Newton solves the inlet flow from one residual X_AR
                ' and its slope C_AR along the link to node 2.
                For K_LOOP = 1 To INT_PRN
                    DELP = A2(1) * (C_NUM(1) * (TM2(1) - TM1(2)))
                    DELQ = 0.5 * (C_NUM(1) - 1.0 / C_NUM(1)) * A2(1) * RELAX
                    CONHL = A1(1) * CSTAR(1) * 0.5 ^ ZA
                    X_AR = DELP * (QM2(1) + QM1(2)) - QM2(1) ^ 2.0 + CONHL * Math.Abs(TM2(1) + TM1(2)) ^ ZA + PSI(1) * QM1(2) ^ 2.0 - DELQ * (TM2(1) - TM1(1) + REYN_INIT(2) - TM1(2)) * (QM2(1) + QM1(2))
                    C_AR = A2(1) * C_NUM(1) * (QM2(1) + QM1(2)) + ZA * CONHL * Math.Abs(TM2(1) + TM1(2)) ^ (ZA - 1) - DELQ * (QM2(1) + QM1(2))
                    DQ = -X_AR / C_AR
                    TM2(1) = TM2(1) + DQ
                    If Math.Abs(DQ) <= TOL_DT Then
                        ITERR = 1
                        Exit For
                    End If
                Next K_LOOP

                ' Any node that fails to converge stops the run with a status; PW_END still
                ' reports every step completed so far.
                If ITERR = 0 Then
                    App_Stat = -1
                    GoTo PW_END
                End If

                'DOWNSTREAM NODE FLOW
                If MIT = 1 Then
                    If T + 0.1 <= T_INC(T_CNT) Then
                        TM2(NODE_CNT) = Q1(JJ) + TV1_INC(JJ) * (T - T_INC(JJ))
                    Else
                        TM2(NODE_CNT) = Q1(T_CNT)
                    End If
                End If

                'DOWNSTREAM NODE PRESSURE
                ITERR = 0
                ' Outlet pressure needs no iteration: it is the larger root of A·P² + B·P + C = 0,
                ' and with PSI = 1, A_COEF is 1. A negative discriminant gives status -2.
                DELP = A2(INC_CNT) * C_NUM(INC_CNT) * (TM2(NODE_CNT) - TM1(NODE_CNT - 1))
                DELQ = 0.5 * (C_NUM(INC_CNT) - 1.0 / C_NUM(INC_CNT)) * A2(INC_CNT) * RELAX
                DELQ_T = DELQ * (TM2(NODE_CNT) - TM1(NODE_CNT) + REYN_INIT(NODE_CNT - 1) - TM1(NODE_CNT - 1))
                A_COEF = PSI(INC_CNT)
                B_COEF = DELP - DELQ_T
                C_COEF = DELP * QM1(NODE_CNT - 1) - QM1(NODE_CNT - 1) ^ 2.0 + A1(INC_CNT) * CSTAR(INC_CNT) * 0.5 ^ ZA * Math.Abs(TM2(NODE_CNT) + TM1(NODE_CNT - 1)) ^ ZA - DELQ_T * QM1(NODE_CNT - 1)
                DISC = B_COEF ^ 2.0 - 4.0 * A_COEF * C_COEF
                If DISC >= 0 Then
                    ITERR = 1
                    P_ROOT = (-B_COEF + DISC ^ 0.5) / (2.0 * A_COEF)
                End If
                QM2(NODE_CNT) = P_ROOT

                If ITERR = 0 Then
                    App_Stat = -2
                    GoTo PW_END
                End If

                'INTERIOR NODES
                For J = 2 To NODE_CNT - 1
                    ITERR = 0
                    For K_LOOP = 1 To INT_PRN
                        DELP = A2(J - 1) * (C_NUM(J - 1) * (TM2(J) - TM1(J - 1)))
                        DELQ = 0.5 * (C_NUM(J - 1) - 1.0 / C_NUM(J - 1)) * A2(J - 1) * RELAX
                        CONHL = A1(J - 1) * CSTAR(J - 1) * 0.5 ^ ZA
                        F_UP = DELP * (QM2(J) + QM1(J - 1)) + PSI(J - 1) * QM2(J) ^ 2.0 - QM1(J - 1) ^ 2.0 + CONHL * Math.Abs(TM2(J) + TM1(J - 1)) ^ ZA - DELQ * (TM2(J) - TM1(J) + REYN_INIT(J - 1) - TM1(J - 1)) * (QM2(J) + QM1(J - 1))
                        DFUP_DP = DELP + 2.0 * PSI(J - 1) * QM2(J) - DELQ * (TM2(J) - TM1(J) + REYN_INIT(J - 1) - TM1(J - 1))
                        DFUP_DQ = A2(J - 1) * C_NUM(J - 1) * (QM2(J) + QM1(J - 1)) + ZA * CONHL * Math.Abs(TM2(J) + TM1(J - 1)) ^ (ZA - 1) - DELQ * (QM2(J) + QM1(J - 1))
                        DELP = A2(J) * (C_NUM(J) * (TM2(J) - TM1(J + 1)))
                        DELQ = 0.5 * (C_NUM(J) - 1.0 / C_NUM(J)) * A2(J) * RELAX
                        CONHL = A1(J) * CSTAR(J) * 0.5 ^ ZA
                        X_AR = DELP * (QM2(J) + QM1(J + 1)) - QM2(J) ^ 2.0 + PSI(J) * QM1(J + 1) ^ 2.0 + CONHL * Math.Abs(TM2(J) + TM1(J + 1)) ^ ZA - DELQ * (TM2(J) - TM1(J) + REYN_INIT(J + 1) - TM1(J + 1)) * (QM2(J) + QM1(J + 1))
                        DFDN_DP = DELP - 2.0 * QM2(J) - DELQ * (TM2(J) - TM1(J) + REYN_INIT(J + 1) - TM1(J + 1))
                        C_AR = A2(J) * C_NUM(J) * (QM2(J) + QM1(J + 1)) + ZA * CONHL * Math.Abs(TM2(J) + TM1(J + 1)) ^ (ZA - 1) - DELQ * (QM2(J) + QM1(J + 1))
                        DP = (F_UP / DFUP_DQ - X_AR / C_AR) / (DFDN_DP / C_AR - DFUP_DP / DFUP_DQ)
                        QM2(J) = QM2(J) + DP
                        DQ = -X_AR / C_AR - DP * (DFDN_DP / C_AR)
                        TM2(J) = TM2(J) + DQ
                        ' Both corrections must fall within their tolerances in the same
                        ' iteration.
                        If Math.Abs(DP) <= XAR_LN And Math.Abs(DQ) <= TOL_DT Then
                            ITERR = 1
                            Exit For
                        End If
                    Next K_LOOP

                    If ITERR = 0 Then
                        App_Stat = -3
                        GoTo PW_END
                    End If
                Next J

            Next MIT

            ' A snapshot is written when Get_Is_Whole returns nonzero for the step count and the
            ' display increment.
            If Get_Is_Whole(PassCnt, DSPLY_INC) <> 0 Then

                OUT_TXT = OUT_TXT & LINEFEED

                OUT_TXT = OUT_TXT & "Time Step = " & Format(PASSCNT2, "") & ", T = " & Format(T * GFACT, "0.0") & " " & TIMEUS & LINEFEED

                'STORE DATA IN PLOT ARRAY FOR THIS TIME STEP AND PRINT OUT
                OUT_TXT = OUT_TXT & vbTab & "   Node" & vbTab & vbTab & "P, " & PUS & vbTab & vbTab & "Q, " & QUS & LINEFEED

                PASSCNT2 = PASSCNT2 + 1

                For J = 1 To NODE_CNT

                    Act_ct = Act_ct + 1

                    If Act_ct = IF_loop_ct Then
                        ' Here the buffer grows by half its size, rather than by the fixed chunk
                        ' used for the initial snapshot.
                        IF_loop_ct = CInt(IF_loop_ct * 1.5)
                        ReDim Preserve PLOT_DAT(IF_loop_ct)
                    End If

                    PLOT_DAT(Act_ct).T = T
                    PLOT_DAT(Act_ct).P = (QM2(J) - ATM_PSF(J)) / PU
                    PLOT_DAT(Act_ct).Q = TM2(J) / (QU * T_INCW)
                    PLOT_DAT(Act_ct).E = ZP(J)

                    'PRINT OUTPUT DETAILS
                    OUT_TXT = OUT_TXT & vbTab & "   " & Format(J, "") & vbTab & vbTab & Format((QM2(J) - ATM_PSF(J)) / PU, "0.00") & vbTab & vbTab & Format(TM2(J) / (QU * T_INCW), "0.000") & LINEFEED

                Next J
            End If

        Loop

' Reached either after the final step or by GoTo on a failure status; App_Stat chooses the closing
' message.
PW_END:
        ' D is passed ByRef and belongs to the caller, so it is left intact.
        Erase ATM_PSF, ZP, TM1, TM2, REYN_INIT, QM1, QM2, C_NUM, Q1, TV1_INC, FSTAR, PSI, A1, A2

        'SET THE CONSTANTS FOR THE PLOTTING METHODS
        PLOT_DAT(0).P = Act_ct
        PLOT_DAT(0).Q = PASSCNT2
        PLOT_DAT(0).L = TOT_LEN

        ' The summary and initial-state text go ahead of the per-step text.
        OUT_TXT = PRINT_LINES & OUT_TXT & LINEFEED

        If App_Stat = 0 Then
            OUT_TXT = OUT_TXT & "Solution Complete - " & Format(PassCnt, "") & " Time Steps Used..." & LINEFEED
        Else
            ' PassCnt includes the step that failed.
            OUT_TXT = OUT_TXT & "***Solution Incomplete - " & Format(PassCnt, "") & " Time Steps Completed..." & LINEFEED
        End If

        'COMPLETE WAIT PROMPT
        Set_App_Wait(0)

    End Function

End Module
