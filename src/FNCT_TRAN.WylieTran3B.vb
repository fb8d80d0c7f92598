Option Strict Off
Option Explicit On
Partial Module FNCT_TRAN
    Public Function Calc_Wylie_Tran_3B(ByRef PIPE_CNT As Short, ByRef ST() As String, ByRef D() As Single, ByRef L() As Single, ByRef E() As Single, ByRef N() As Short, ByRef Z1() As Single, ByRef Z2() As Single, ByRef P1 As Single, ByRef TF As Single, ByRef T_MAX As Single, ByRef T_CNT As Short, ByRef Q_INC() As Double, ByRef T_INC() As Single, ByRef PB As Single, ByRef TB As Single, ByRef SG As Single, ByRef U As Single, ByRef Calc_Z As Short, ByRef PRP As String, ByRef PATM_METHOD As Short, ByRef OUT_TXT As String, ByRef QU As Single, ByRef QUS As String, ByRef PU As Single, ByRef PUS As String, ByRef LU As Single, ByRef LUS As String, ByVal DSPLY_INC As Short, ByRef PLOT_DAT() As PLOT_DATA, ByRef TIMEUS As String, ByRef EQ As Short, ByRef SS_END As Short, ByRef IGNORED As Short) As Short
        '.........................................................................
        'PURPOSE:
        'This subroutine performs the transient-state/unsteady simulation for a
        'system comprised of N pipes connected at (N-1) junctions.
        '
        'The program is based on the explicit scheme of the method discussed by:
        '
        'Wylie, Benjamin E., and Streeter VL, Fluid Transients in Systems,
        '   Prentice Hall, 1993, Chap 7.9, pp 251-256.
        '
        'Last modified 12/23/2002
        '
        'Developed using MS Visual Studio .NET, v 2002
        '........................................................................
        'VARIABLE DEFINITIONS:
        'DESCRIPTION OF SUBROUTINE PARAMETERS:
        '........................................................................
        'PIPE_CNT - Number of pipes in this network 
        'ST() - Array that holds the alphanumeric pipe segment IDs
        'D() - Array holding pipe diameters
        'L() - Array holding pipe lengths
        'E() - Array holding pipe flow efficiencies
        'N() - Array holding the number of pipe segments per pipe
        'Z1(), Z2() - Arrays that hold the elevations at the ends of each pipe
        'P1 - Starting pressure of network, at the supply node
        'TF - Average temperature of the flowstream
        'CMAX - Maximum pressure correction that will be accepted during the
        '      Newton Raphson iterative procedure.
        'CT_MAX - Upper limit applied to the time step scaling factor.
        'Q_Inc() - Array holding demands at nodes.
        'T_Inc() - Array holding the relative time for each time increment
        'T_Cnt - Total time step periods in the simulation
        'OUT_TXT - The memo box text containing program results
        'PRP() - Stores the name of the property calc method used
        'NITER - The maximum number of iterations allowed per time step.
        'ET - The current elapsed time since the begining of the simulation
        'T_MAX - The maximum allowable simulation time
        '........................................................................

        Dim CMAX As Single
        Dim CT_MAX As Single
        Dim F_MAX As Single
        Dim F_MAX_DT As Single

        Dim ET As Single = 0
        Dim DT As Single = 1
        Dim DTMX As Single
        Dim DTT As Single
        Dim DT_ITR As Single

        Dim PF() As Single

        Dim TI As Short = 1
        Dim MX As Short = 50
        Dim NITER As Short
        Dim TP As Short
        Dim T_ET As Integer
        Dim F_FND As Short
        Dim ITC As Short
        Dim ITT As Single

        Dim IDX As Single

        Dim C As Single

        Dim SEGS As Integer
        Dim JNTS As Short
        Dim LGTH As Double = 0
        Dim PS() As Single
        Dim Z_INC As Single
        Dim ZV() As Single

        Dim PATM() As Single
        Dim H_O() As Single
        Dim H_LST() As Single
        Dim PI() As Single
        Dim QI() As Double
        Dim QJ() As Double
        Dim QOLD() As Double
        Dim QO() As Single
        Dim DT_Decim() As Single

        Dim DQO_DT As Double
        Dim DQ As Double
        Dim DQdQ As Double
        Dim DQ_LHS_POS As Double
        Dim Special_1_PIpH As Double
        Dim DQdQ_LHS_POS As Double
        Dim Special_1_miPH As Double
        Dim DDI_P As Single
        Dim DDI_Q As Double
        Dim D_crc_shc As Double
        Dim NODE_ADJ_0P5_ET As Single

        Dim I As Integer
        Dim J As Integer
        Dim K As Integer
        Dim IT As Integer
        Dim ITR As Short

        Dim NODE_ADJ() As Single
        Dim DT_INC() As Single
        Dim SS_NITER As Single
        Dim PF_ET As Single
        Dim DS_LSTP() As Single
        Dim LSTP() As Double

        Dim A As Single
        Dim G As Single
        Dim R_GAS As Single
        Dim RHO_FAC As Single
        Dim FRIC As Single
        Dim ROE As Single
        Dim QEXP As Single

        Dim FC As Short = 0

        Dim CNT1 As Short
        Dim F_CNT As Short
        Dim P_CNT As Short
        Dim C_CNT As Integer
        Dim JC As Integer
        Dim CNT2 As Short
        Dim P_Total As Integer
        Dim I_Total As Integer

        Dim H0 As Single

        Dim BETA As Single
        Dim AL_MID As Single

        Dim H_I3 As Single
        Dim Q_I3 As Single

        Dim KJ As Double
        Dim CI As Double
        Dim AI As Double
        Dim BI As Double
        Dim BB As Double
        Dim B1 As Double

        Dim Q_MULT As Single

        OUT_TXT = ""
        Dim TMPS As String = ""
        T_ET = 0
        C_CNT = 0
        JC = 0
        '............................................................
        'Get TM
        Dim TM As Single
        ' ET is kept in the solver's time unit. Reports multiply it by TM, the reciprocal of the
        ' factor Calc_Fact returns for TIMEUS, to show time in the chosen unit.
        TM = 1 / Calc_Fact("TIMESUS", TIMEUS, 0)
        'Set the wait cursor
        Set_App_Wait(-1)


        'Calculate the total number of node/junctions
        SEGS = 0
        For I = 1 To PIPE_CNT
            ' Each pipe is split into N(I) segments, and nodes are numbered 1 to JNTS = SEGS + 1
            ' along the line. Example: N = {3, 2} gives SEGS = 5 and JNTS = 6, so pipe 1 owns
            ' segments 1-3 and pipe 2 owns segments 4-5.
            SEGS = SEGS + N(I)
        Next
        JNTS = SEGS + 1
        'Set up the pressure and elevation arrays
        ReDim PATM(JNTS)
        ReDim PS(JNTS)

        'Set up the plot data array
        P_Total = CInt(JNTS) * T_CNT * 10
        I_Total = P_Total
        ' Index 0 of PLOT_DAT is a header, so node records start at index 1. Its T holds the node
        ' count, and its P, Q and L are filled when the run ends. P_Total is kept as the growth
        ' step.
        ReDim PLOT_DAT(I_Total)
        PLOT_DAT(0).T = JNTS

        'Calculate pressures and elevations at all segment junction points
        'and the total pipeline system length
        PATM(1) = Calc_Patm(Z1(1), Z1(1), PATM_METHOD)
        PS(1) = Z1(1)
        ' K holds the last segment index of the previous pipe, so CNT1..K are the segments of pipe
        ' I, and node J+1 is the downstream end of segment J.
        K = 0
        For I = 1 To PIPE_CNT
            Z_INC = (Z1(I) - Z2(I)) / N(I)
            LGTH = LGTH + L(I)

            CNT1 = K + 1
            K = K + N(I)
            For J = CNT1 To K
                PS(J + 1) = Z1(I) - Z_INC * (J - CNT1 + 1)
                PATM(J + 1) = Calc_Patm(PS(J + 1), PS(J + 1), PATM_METHOD)
            Next J
        Next I

        ' H0 is the supply pressure on the solver's basis: P1 plus the node-1 value from
        ' Calc_Patm. Reported pressures subtract PATM(I) again to return to the basis of P1.
        H0 = P1 + PATM(1)

        DT_ITR = 1
        ' CMAX, the pressure tolerance for every Newton step, grows with H0. Example: H0 = 50
        ' falls in the second band, which gives CMAX = 0.001 and then DTMX = 0.03 * 0.001 =
        ' 0.00003.
        Select Case H0
            Case Is < 1
                CMAX = 0.0001
            Case Is < 100
                CMAX = 0.001
            Case Else
                CMAX = 0.01
        End Select

        'Set the convergence criteria
        DTMX = H0 * CMAX * 0.01
        DTMX = 0.03 * CMAX
        ' CT_MAX caps the time-step multiplier AL_MID. NITER bounds the corrector passes per time
        ' step, and MX bounds the Newton iterations per node.
        CT_MAX = 50
        NITER = 100

        'Setup the solution matrices
        ReDim QI(SEGS + 1)
        ReDim QJ(SEGS + 1)
        ReDim QOLD(SEGS + 1)
        ReDim H_LST(SEGS + 1)
        ReDim PI(SEGS + 1)
        ReDim DT_Decim(SEGS + 1)
        ReDim DT_INC(SEGS + 1)

        ReDim LSTP(T_CNT)
        ReDim DS_LSTP(T_CNT)


        Q_MULT = 1
        'Setup the boundary condition info array
        'Apply the demand adjusting factors
        For I = 1 To T_CNT
            ' LSTP holds the outlet demand at each period boundary, and DS_LSTP(I-1) holds its
            ' slope over period I-1. Example: demands of 100 and 160 at times 0 and 600 give
            ' DS_LSTP(1) = 60 / 600 = 0.1.
            LSTP(I) = Q_INC(I) * Q_MULT
            If I > 1 Then DS_LSTP(I - 1) = (LSTP(I) - LSTP(I - 1)) / (T_INC(I) - T_INC(I - 1))
        Next

        'Gas constants, base density factor and wave speed
        G = 32.2
        R_GAS = 1716
        RHO_FAC = SG * PB * 144.0# / (3600.0# * R_GAS * TB)
        C = 1
        ' When Calc_Z is set, the segment sweep recomputes A from the factor Calc_ZF returns.
        ' Otherwise C stays 1.
        A = (C * R_GAS / SG * TF) ^ 0.5
        '**************************
        'Initialize converged variables
        'Set the conditions for the node at the supply reservoir
        PI(1) = H0
        H_LST(1) = H0
        QI(1) = LSTP(1)
        QJ(1) = LSTP(1)

        ReDim PF(SEGS)
        ReDim H_O(SEGS)
        ReDim NODE_ADJ(SEGS)
        ReDim QO(SEGS)
        ReDim ZV(SEGS)

        'Get an initial solution for all the nodes
AGAIN:

        'Perform this data reduction run
        K = 0
        ' The sweep marches downstream one segment at a time, giving every node the inlet flow
        ' QI(1) and the steady pressure drop. It runs once for the initial state, and again each
        ' time the transient settles.
        For I = 1 To PIPE_CNT
            'Get the indices for the nodes that border the current pipe segment
            CNT1 = K + 1
            K = K + N(I)
            If K = JNTS Then Exit For
            'Get the index for the start of the first segment to solve
            For J = CNT1 To K

                'Get the pipeline conditions for this case
                If Calc_Z Then
                    C = Calc_ZF(Calc_Z, H_LST(J), PATM(J), PB, TB, SG, TF, PRP, ROE, IGNORED, 0, 1)
                    ' A non-positive factor from Calc_ZF falls back to 1, so the square root that
                    ' forms A stays real.
                    If C <= 0 Then C = 1
                    A = (C * R_GAS / SG * TF) ^ 0.5
                End If

                PF(J) = 2.0# * G * (PS(J + 1) - PS(J)) / A ^ 2
                H_O(J) = Math.Exp(PF(J))
                H_O(J) = 1
                ZV(J) = 1
                If Math.Abs(PF(J)) > 0.0001 Then ZV(J) = (H_O(J) - 1.0#) / PF(J)
                ZV(J) = 1
                ' DT_INC(J) holds the segment length, not a time. It feeds Calc_R, the time-step
                ' choice, and the ratio DT_Decim = A*DT/DT_INC.
                DT_INC(J) = L(I) / N(I)
                'Calculate the pipe friction factor for the segment length
                NODE_ADJ(J) = Calc_R(EQ, TB, PB, U, D(I), E(I), SG, TF, DT_INC(J), QEXP)
                QO(J) = A / (0.7854 * D(I) ^ 2) * RHO_FAC / 144
                QI(J + 1) = QI(1)
                QJ(J + 1) = QI(J + 1)

                ' The steady drop across a segment is: downstream squared = (upstream squared -
                ' NODE_ADJ * Q^QEXP) / H_O. Example: upstream 100, friction term 1900 and H_O = 1
                ' give sqrt(8100) = 90. A non-positive value stops the run with FC = -4.
                DDI_P = (H_LST(J) ^ 2 - NODE_ADJ(J) * QI(J) ^ QEXP) / H_O(J)

                If DDI_P > 0 Then
                    H_LST(J + 1) = DDI_P ^ 0.5
                Else
                    FC = -4
                    GoTo BAD_SOL
                End If

                PI(J + 1) = H_LST(J + 1)
            Next J
        Next I

        'Print the initial solution values
        If F_FND Then
            If Get_Is_Whole(T_ET, DSPLY_INC) Then GoTo PRNT2
            GoTo PRNT3
        End If

        ' FRIC is one friction factor for the whole line, based on the total length and the first
        ' pipe's diameter. It is used only to choose the time-step multiplier.
        FRIC = 0.007 * LGTH / D(1)

        'Print the current program settings
        TMPS = TMPS & LINEFEED
        TMPS = TMPS & "System Summary..." & LINEFEED
        TMPS = TMPS & LINEFEED
        TMPS = TMPS & vbTab & "Pipe Count = " & Format(PIPE_CNT, "") & LINEFEED
        TMPS = TMPS & vbTab & "Segment Count = " & Format(SEGS, "") & LINEFEED
        TMPS = TMPS & vbTab & "Node/Junction Count = " & Format(JNTS, "") & LINEFEED
        TMPS = TMPS & LINEFEED
        TMPS = TMPS & vbTab & "Total Pipe Length = " & Format(LGTH / LU, "0.00") & " " & LUS & LINEFEED
        TMPS = TMPS & vbTab & "Time Period Count = " & Format(T_CNT, "") & LINEFEED
        TMPS = TMPS & LINEFEED
        TMPS = TMPS & vbTab & "Starting Supply/Inlet Pressure = " & Format(P1 / PU, "0.00") & " " & PUS & LINEFEED
        TMPS = TMPS & vbTab & "Starting Demand/Outlet Flow Pressure = " & Format(Q_INC(1) / QU, "0.000") & " " & QUS & LINEFEED

        TMPS = TMPS & LINEFEED
        TMPS = TMPS & "Steady/Intial State Results..." & LINEFEED
        TMPS = TMPS & LINEFEED

        'Add the equilibrium results
        TMPS = TMPS & "Time Step = 0, T = " & Format(ET * TM, "0.0") & " " & TIMEUS & LINEFEED
        TMPS = TMPS & vbTab & "   Node" & vbTab & vbTab & "P, " & PUS & vbTab & vbTab & "Q, " & QUS & LINEFEED
        C_CNT = C_CNT + 1
        For I = 1 To JNTS
            JC = JC + 1
            ' JC is the last PLOT_DAT index written. When it reaches the upper bound, the array
            ' grows before the write, so JC stays in range. Here it grows by P_Total; the step
            ' printer grows it by half its size instead.
            If JC = I_Total Then
                I_Total = I_Total + P_Total
                ReDim Preserve PLOT_DAT(I_Total)
            End If
            With PLOT_DAT(JC)
                .T = ET
                ' The plot record stores the same display-unit pressure and flow as the text
                ' report, plus the node elevation.
                .P = (PI(I) - PATM(I)) / PU
                .Q = QJ(I) / (QU * Q_MULT)
                .E = PS(I)
                .L = DT_INC(I)
            End With

            TMPS = TMPS & vbTab & "   " & Format(I, "") & vbTab & vbTab & Format(((PI(I) - PATM(I)) / PU), "0.00") & vbTab & vbTab & Format(QJ(I) / (QU * Q_MULT), "0.000") & LINEFEED
        Next

        TMPS = TMPS & LINEFEED
        TMPS = TMPS & LINEFEED
        TMPS = TMPS & "UsSteady/Transient State Results..." & LINEFEED
        TMPS = TMPS & LINEFEED
        TMPS = TMPS & "Time Step Display Increment = " & Format(DSPLY_INC, "") & LINEFEED
        GoTo PRNT3

        'Print the time step values
PRNT2:
        ' This block is reached every DSPLY_INC steps, as judged by Get_Is_Whole, and after a
        ' steady-state rerun. It then falls through to continue the march.
        OUT_TXT = OUT_TXT & LINEFEED
        OUT_TXT = OUT_TXT & "Time Step = " & Format(C_CNT, "") & ", T = " & Format(ET * TM, "0.0") & " " & TIMEUS & LINEFEED
        OUT_TXT = OUT_TXT & vbTab & "   Node" & vbTab & vbTab & "P, " & PUS & vbTab & vbTab & "Q, " & QUS & LINEFEED
        C_CNT = C_CNT + 1
        For I = 1 To JNTS
            JC = JC + 1
            If JC = I_Total Then
                I_Total = I_Total * 1.5
                ReDim Preserve PLOT_DAT(I_Total)
            End If
            With PLOT_DAT(JC)
                .T = ET
                .P = (PI(I) - PATM(I)) / PU
                .Q = QJ(I) / (QU * Q_MULT)
                .E = PS(I)
            End With

            OUT_TXT = OUT_TXT & vbTab & "   " & Format(I, "") & vbTab & vbTab & Format(((PI(I) - PATM(I)) / PU), "0.00") & vbTab & vbTab & Format(QJ(I) / (QU * Q_MULT), "0.000") & LINEFEED
        Next


' Each pass advances ET by DT. The period setup runs only when the next step would cross
' T_INC(TI). After the last period it is skipped, so DT stays fixed.
PRNT3:
        'Loop through the time march of the solution
        Do While ET <= T_MAX
            'T_INC holds the maximum time of the current interval
            If TI > T_CNT Then GoTo INIT_SS
            If (ET + DT) > T_INC(TI) Then

                TI = TI + 1

                'Calculate the variables for the equilibrium
                'pressure reference case
                IDX = A * LSTP(TI - 1) * RHO_FAC / (H0 * 0.7854 * D(1) ^ 2)

                ' IDX and these two period factors feed AL_MID, and all three are floored so that
                ' AL_MID never divides by zero. SS_NITER shrinks as the period gets longer, and
                ' PF_ET grows with the relative change in demand.
                SS_NITER = 0.01
                PF_ET = 0.01
                'Calculate the segments
                If TI <= T_CNT Then
                    SS_NITER = 1.571 * LGTH / (A * (T_INC(TI) - T_INC(TI - 1)))
                    PF_ET = Math.Abs(LSTP(TI) - LSTP(TI - 1)) / (LSTP(TI - 1) + 0.01)
                    If SS_NITER < 0.01 Then SS_NITER = 0.01
                    If PF_ET < 0.01 Then PF_ET = 0.01
                End If
                'Apply the minimum
                If IDX < 0.001 Then IDX = 0.001
                BETA = (1 - 2 * FRIC * IDX ^ 2) ^ 0.5
                AL_MID = (1 - ((FRIC * IDX / SEGS) ^ 2) / (3.0# * BETA) + DTMX * (BETA * (1 + (FRIC * IDX * SS_NITER) ^ 2)) ^ 0.5 / (IDX * SS_NITER * PF_ET)) ^ 0.5
                If AL_MID > CT_MAX Then AL_MID = CT_MAX

                'Use the previous time interval for reference
                'to set the time step bounds
                TP = TI - 1
                ' DTT is the length of period TP. If TP is the last period, the length of the
                ' period before it is reused.
                If TP < T_CNT Then
                    DTT = T_INC(TP + 1) - T_INC(TP)
                Else
                    DTT = T_INC(TP) - T_INC(TP - 1)
                End If

                DT = DT_INC(1) * AL_MID / A
                ' The step is first limited so that a period takes at most 100 steps. It is then
                ' rounded so the period divides into whole steps. Example: DTT = 3600 and DT = 47
                ' give 76.6, which rounds to 77, so DT = 3600 / 77 ≈ 46.75. A ratio that rounds to
                ' zero makes the whole period one step.
                If DTT / DT > 100 Then DT = DTT / 100

                'Calculate an even time increment based on the actual time step
                DT = CShort(DTT / DT)
                If DT = 0 Then DT = 1
                DT = DTT / DT

                'Report the time step for this period
                OUT_TXT = OUT_TXT & LINEFEED
                OUT_TXT = OUT_TXT & "Time Step For Period " & Format(TP, "") & " = " & Format(DT * TM, "0.0") & " " & TIMEUS & LINEFEED

                'Calculate the dt mults
                K = 0
                ' DT_Decim(I) is the wave travel in one step divided by the segment length. Every
                ' transient equation uses it and its reciprocal.
                For I = 1 To SEGS
                    AL_MID = A * DT / DT_INC(I)
                    DT_Decim(I) = AL_MID
                Next

                'Calculate the new convergence criteria
                DT_ITR = Math.Abs(DS_LSTP(TP)) * 0.5
                If DT_ITR = 0 Then
                    If LSTP(TP) <> 0 Then
                        DT_ITR = LSTP(TP) * 0.0001
                    Else
                        DT_ITR = 0.001
                    End If
                End If

            End If


' Each time step begins here. The node is counted as settled if its change over the last step was
' within DT_ITR and CMAX. Then the solved level becomes the old level, and the new guess is
' 2*current - previous. Example: QJ = 12 and QI = 10 become QI = 12 and QJ = 14.
INIT_SS:
            ET = ET + DT
            T_ET = T_ET + 1
            F_FND = 0

            F_CNT = 0
            P_CNT = 0

            For I = 1 To JNTS
                If Math.Abs(QJ(I) - QI(I)) <= DT_ITR Then
                    F_CNT = F_CNT + 1
                End If
                DDI_Q = 2 * QJ(I) - QI(I)
                QI(I) = QJ(I)
                QJ(I) = DDI_Q

                If Math.Abs(PI(I) - H_LST(I)) <= CMAX Then
                    P_CNT = P_CNT + 1
                End If
                DDI_P = 2 * PI(I) - H_LST(I)
                H_LST(I) = PI(I)
                PI(I) = DDI_P
            Next


            ' The steady-state check runs once more than one step into the period. If every node
            ' is settled, the inlet flow is reset to the period's demand and the sweep rebuilds
            ' all nodes. If the last period has ended and SS_END is nonzero, the march stops
            ' instead.
            If ET > (DT + T_INC(TP)) Then
                If F_CNT = JNTS And P_CNT = JNTS Then
                    F_FND = 1
                    QI(1) = LSTP(TP)
                    QJ(1) = QI(1)

                    If ET > T_INC(T_CNT) And SS_END <> 0 Then
                        Exit Do
                    End If
                    GoTo AGAIN
                End If
            End If

            ' Each corrector pass solves the inlet, the outlet and then the interior nodes. ITT is
            ' 0 on the first pass, which zeroes the D_crc_shc terms; later passes include them. If
            ' NITER passes end without meeting both limits, the step is kept as it stands.
            For ITC = 1 To NITER
                If ITC > 1 Then
                    ITT = 1
                Else
                    ITT = 0
                End If

                F_MAX = 0
                F_MAX_DT = 0

                'Initialize the old first derivative value
                For I = 1 To JNTS
                    QOLD(I) = QJ(I)
                Next

                'Compute Q at the first node
                ITR = 0


                'Newton Raphson for a lateral
                For IT = 1 To MX

                    DQO_DT = QO(1) * (DT_Decim(1) * (QJ(1) - QI(2)))
                    D_crc_shc = 0.5 * (DT_Decim(1) - 1.0# / DT_Decim(1)) * QO(1) * ITT
                    NODE_ADJ_0P5_ET = NODE_ADJ(1) * ZV(1) * 0.5 ^ QEXP


                    DQ = DQO_DT * (PI(1) + H_LST(2)) - PI(1) ^ 2 + _
                        NODE_ADJ_0P5_ET * Math.Abs(QJ(1) + QI(2)) ^ QEXP + _
                        H_O(1) * H_LST(2) ^ 2 - D_crc_shc * (QJ(1) - QI(1) + QOLD(2) - QI(2)) * (PI(1) + H_LST(2))

                    DQdQ = QO(1) * DT_Decim(1) * (PI(1) + H_LST(2)) + QEXP * NODE_ADJ_0P5_ET * Math.Abs(QJ(1) + QI(2)) ^ (QEXP - 1) - _
                        D_crc_shc * (PI(1) + H_LST(2))

                    DDI_Q = -DQ / DQdQ
                    QJ(1) = QJ(1) + DDI_Q
                    If Math.Abs(DDI_Q) <= DT_ITR Then
                        ITR = 1
                        Exit For
                    End If

                Next
                If ITR = 0 Then
                    FC = -1
                    GoTo BAD_SOL
                End If

                ' The outlet flow is set only on the first pass and follows the demand ramp of
                ' period TP. Near or past the end of the last period, it holds the final demand.
                ' Example: LSTP(TP) = 100, slope 0.1, and 300 time units into the period give 130.
                If ITC = 1 Then
                    If ET + 0.1 <= T_INC(T_CNT) Then
                        QJ(JNTS) = LSTP(TP) + DS_LSTP(TP) * (ET - T_INC(TP))
                    Else
                        QJ(JNTS) = LSTP(T_CNT)
                    End If
                End If

                ITR = 0
                'Compute for the last node of the pipeline (JNTS)


                DQO_DT = QO(SEGS) * DT_Decim(SEGS) * _
                    (QJ(JNTS) - QI(JNTS - 1))
                D_crc_shc = 0.5 * (DT_Decim(SEGS) - 1.0# / DT_Decim(SEGS)) * QO(SEGS) * ITT
                KJ = D_crc_shc * (QJ(JNTS) - QI(JNTS) + QOLD(JNTS - 1) - QI(JNTS - 1))

                'Coefficients of the quadratic in the pressure at the last node
                CI = H_O(SEGS)

                AI = DQO_DT - KJ
                BI = DQO_DT * H_LST(JNTS - 1) - H_LST(JNTS - 1) ^ 2 + _
                    NODE_ADJ(SEGS) * ZV(SEGS) * 0.5 ^ QEXP * _
                    Math.Abs(QJ(JNTS) + QI(JNTS - 1)) ^ QEXP - _
                    KJ * H_LST(JNTS - 1)

                ' The outlet pressure is the larger root of CI*P^2 + AI*P + BI = 0. A negative
                ' discriminant leaves no real pressure, and the run stops with FC = -2.
                BB = AI ^ 2 - 4 * CI * BI

                If BB >= 0 Then
                    ITR = 1
                    B1 = (-AI + BB ^ 0.5) / (2 * CI)
                End If

                PI(JNTS) = B1
                If ITR = 0 Then
                    FC = -2
                    GoTo BAD_SOL
                End If

                ' Each interior node has two unknowns, PI(I) and QJ(I), tied by the equations of
                ' segment I-1 and segment I. Neighbours enter only through old-level values and
                ' QOLD, so the order in which nodes are solved does not change the result.
                For I = 2 To JNTS - 1
                    H_I3 = PI(I)
                    Q_I3 = QJ(I)

                    ITR = 0
                    'compute the unknown values q and h for all types of interior nodes
                    'using the iterative newton-raphson scheme
                    For IT = 1 To MX
                        'Compute for the segment in between the upstream and the current junctions


                        CNT2 = I - 1
                        DQO_DT = QO(CNT2) * (DT_Decim(CNT2) * _
                            (QJ(I) - QI(I - 1)))
                        D_crc_shc = 0.5 * (DT_Decim(CNT2) - 1.0# / DT_Decim(CNT2)) * QO(CNT2) * ITT
                        NODE_ADJ_0P5_ET = NODE_ADJ(CNT2) * ZV(CNT2) * 0.5 ^ QEXP

                        DQ_LHS_POS = DQO_DT * (PI(I) + H_LST(I - 1)) + _
                            H_O(CNT2) * PI(I) ^ 2 - H_LST(I - 1) ^ 2 + _
                            NODE_ADJ_0P5_ET * Math.Abs(QJ(I) + QI(I - 1)) ^ QEXP - _
                            D_crc_shc * (QJ(I) - QI(I) + QOLD(I - 1) - QI(I - 1)) * _
                            (PI(I) + H_LST(I - 1))

                        ' Special_1_PIpH and Special_1_miPH are the derivatives of the upstream
                        ' and downstream equations with respect to PI(I).
                        Special_1_PIpH = DQO_DT + 2.0# * H_O(CNT2) * PI(I) - D_crc_shc * (QJ(I) - QI(I) + QOLD(I - 1) - QI(I - 1))

                        DQdQ_LHS_POS = QO(CNT2) * DT_Decim(CNT2) * _
                            (PI(I) + H_LST(I - 1)) + _
                            QEXP * NODE_ADJ_0P5_ET * Math.Abs(QJ(I) + QI(I - 1)) ^ (QEXP - 1) - _
                            D_crc_shc * (PI(I) + H_LST(I - 1))


                        'Loop forward
                        CNT2 = I


                        DQO_DT = QO(CNT2) * (DT_Decim(CNT2) * _
                            (QJ(I) - QI(I + 1)))
                        D_crc_shc = 0.5 * (DT_Decim(CNT2) - 1.0# / DT_Decim(CNT2)) * QO(CNT2) * ITT
                        NODE_ADJ_0P5_ET = NODE_ADJ(CNT2) * ZV(CNT2) * 0.5 ^ QEXP

                        DQ = DQO_DT * (PI(I) + H_LST(I + 1)) - PI(I) ^ 2 + _
                            H_O(CNT2) * H_LST(I + 1) ^ 2 + _
                            NODE_ADJ_0P5_ET * Math.Abs(QJ(I) + QI(I + 1)) ^ QEXP - _
                            D_crc_shc * (QJ(I) - QI(I) + QOLD(I + 1) - QI(I + 1)) * _
                            (PI(I) + H_LST(I + 1))


                        Special_1_miPH = DQO_DT - 2 * PI(I) - D_crc_shc * (QJ(I) - QI(I) + QOLD(I + 1) - QI(I + 1))

                        DQdQ = QO(CNT2) * DT_Decim(CNT2) * _
                            (PI(I) + H_LST(I + 1)) + _
                            QEXP * NODE_ADJ_0P5_ET * Math.Abs(QJ(I) + QI(I + 1)) ^ (QEXP - 1) - _
                            D_crc_shc * (PI(I) + H_LST(I + 1))


                        ' The 2x2 Newton step is solved by elimination. Each equation gives the
                        ' flow change in terms of the pressure change; equating the two gives
                        ' DDI_P, and the downstream equation then gives DDI_Q.
                        DDI_P = (DQ_LHS_POS / DQdQ_LHS_POS - DQ / DQdQ) / (Special_1_miPH / DQdQ - Special_1_PIpH / DQdQ_LHS_POS)
                        PI(I) = PI(I) + DDI_P
                        DDI_Q = -DQ / DQdQ - DDI_P * (Special_1_miPH / DQdQ)
                        QJ(I) = QJ(I) + DDI_Q


                        'Check for convergence
                        If (Math.Abs(DDI_P) <= CMAX) And _
                            (Math.Abs(DDI_Q) <= DT_ITR) Then
                            ITR = 1
                            Exit For
                        End If
                    Next


                    ' F_MAX and F_MAX_DT record the largest pressure and flow change of any
                    ' interior node over the pass. If a node fails to converge within MX
                    ' iterations, the run stops with FC = -3.
                    DDI_P = Math.Abs(H_I3 - PI(I))
                    If DDI_P > F_MAX Then F_MAX = DDI_P
                    DDI_Q = Math.Abs(Q_I3 - QJ(I))
                    If DDI_Q > F_MAX_DT Then F_MAX_DT = DDI_Q

                    If ITR = 0 Then
                        FC = -3
                        GoTo BAD_SOL
                    End If
                Next


                If F_MAX_DT <= DT_ITR And F_MAX <= CMAX Then Exit For
            Next

            ' T_ET counts every step taken. Results are printed when Get_Is_Whole accepts T_ET
            ' against DSPLY_INC.
            If Get_Is_Whole(T_ET, DSPLY_INC) Then GoTo PRNT2
        Loop

' This point is reached on failure, with FC from -1 to -4, and also when the march ends normally
' with FC still 0. Only FC decides which closing line is written.
BAD_SOL:

        'Set any local array variables to nothing
        Erase PATM
        Erase PS
        Erase QI
        Erase QJ
        Erase QOLD
        Erase H_LST
        Erase PI
        Erase DT_Decim
        Erase LSTP
        Erase DS_LSTP
        Erase PF
        Erase H_O
        Erase NODE_ADJ
        Erase QO

        'Insert the data information
        PLOT_DAT(0).P = JC
        PLOT_DAT(0).Q = C_CNT
        PLOT_DAT(0).L = LGTH

        ' TMPS, holding the summary and initial state, goes ahead of the time-step text.
        OUT_TXT = TMPS & OUT_TXT & LINEFEED
        If FC = 0 Then
            OUT_TXT = OUT_TXT & "Solution Complete - " & Format(T_ET, "") & " Time Steps Used..." & LINEFEED
        Else
            OUT_TXT = OUT_TXT & "***Solution Incomplete - " & Format(T_ET, "") & " Time Steps Completed..." & LINEFEED
        End If
        Calc_Wylie_Tran_3B = FC
        Set_App_Wait(0)

    End Function
End Module
