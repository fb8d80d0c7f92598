Option Strict Off
Option Explicit On

''' <summary>
''' Every composition array here is indexed 1 to 21 in one fixed component order: 1 methane, 2
''' nitrogen, 3 carbon dioxide, and so on up to 21 argon. That order is set by the X assignments in
''' the two calculating functions and by Set_AGA8_Char_Parm, and element 0 is never read. Equation
''' coefficients are indexed 1 to 58: 1 to 18 feed the second virial sum and 13 to 58 feed the
''' density terms, so any table change must keep these index ranges aligned.
''' </summary>
Module FNCT_AGA8_92D
'code for AGA 8_92 DETAIL Method, AGA, 1992

    Public Const R_UNIV_AGA As Double = 0.00831451    'kJ/(mol K)
    Public Const R_UNIV_AGA_US As Double = 10.73164    'psia ft3/(lb mol oR)

    ''' <summary>
    ''' Returns the compressibility factor Z for the composition read from properties file PRP at
    ''' pressure PF and absolute temperature TF, and writes the density to ROE. A negative return is
    ''' an error code and leaves ROE at 0. A nonzero CK_OK turns on the composition, temperature and
    ''' pressure limits. A nonzero verbose makes a read failure show a message box. All arrays are
    ''' local, so every call rebuilds the parameter tables.
    ''' </summary>
    Function Calc_AGA_8_92_Detail(ByRef PF As Single, ByRef TF As Single, ByRef PRP As String, ByRef ROE As Single _
                    , ByRef CK_OK As Short, ByRef verbose As Short) As Double
        Dim GCV_MTX, GHE_MTX, Z_STD, SpGr As Single
        Dim DEN_UNIT As Short

        Dim COMPANY As String = ""
        Dim ERR_MSG As String = ""
        Dim ERR_MSG_SHORT As String = ""

        Dim Z_MOLAR, R_MOLAR, SUM_XA As Double
        Dim TK, P_MPA As Single
        Dim i As Short

        Dim N_USE(23) As Single
        ' Per-component tables filled by Set_AGA8_Char_Parm; slots it does not set stay 0, and
        ' those zeros switch off the matching factors in the sums.
        Dim E(23), F(23), G(23), K(23), M(23), Q(23), S(23), W(23) As Double

        ' E_STAR is filled in full, while G_STAR, K_IJ and U_IJ are filled only where row is not
        ' greater than column; every reader indexes them that way.
        Dim X(23), E_STAR(23, 23), G_STAR(23, 23), K_IJ(23, 23), U_IJ(23, 23) As Single
        Dim AN(58) As Double
        ' Integer exponents and 0/1 flags for the 58 equation terms, filled by
        ' Set_AGA8_State_Parm.
        Dim BN(58), CN(58), FN(58), GN(58), KN(58), QN(58), SN(58), WN(58) As Short
        Dim UN(58) As Single
        ' Calc_AGA8_C_Star writes only 13 to 58; 0 to 12 stay zero and are never read.
        Dim C_STAR(58) As Double
        Dim Z_MOLAR_DETAIL As Double


        ' Cleared first so any error exit below leaves a density of 0 for the caller.
        ROE = 0

        ' Default result; each error branch overwrites it with a negative code before jumping to
        ' Exit_Sub_NOW.
        Calc_AGA_8_92_Detail = 1.0#

        ' Get_GP returns 0 when the properties file cannot be read. On success it fills N_USE,
        ' whose slots 0 to 23 follow the file's component order rather than the order used by the
        ' equations.
        If FNCT_GP.Get_GP(0, PRP, N_USE, GCV_MTX, COMPANY, GHE_MTX, ERR_MSG, Z_STD, DEN_UNIT, SpGr, 1) = 0 Then
            If verbose <> 0 Then
                ' verbose is passed by reference, so the caller sees -1 after the message has been
                ' shown.
                verbose = -1
                MsgBox("Error Reading Gas Properties File " & PRP & ".", MsgBoxStyle.Critical, "LantaNia Error...")
            End If
            ' -1 marks a file read failure, distinct from the range codes of -100 and lower.
            Calc_AGA_8_92_Detail = -1.0#
            GoTo Exit_Sub_NOW
        End If

        ' Each path below ends at Exit_Sub_NOW, where Set_App_Wait(0) is called, so the wait state
        ' set here is cleared again.
        Set_App_Wait(-1)

        ' The file values are divided by 100 so the limits below compare fractions; a file entry
        ' of 12 for propane becomes 0.12, exactly the propane ceiling.
        For i = 0 To 23
            N_USE(i) = N_USE(i) / 100
        Next i

        ' Remaps file slots to equation order. Slots 0, 6 and 17 are not copied into X, so any
        ' amount there is left out of every sum, molar mass included.
        X(1) = N_USE(11)    'Methane
        X(2) = N_USE(12)    'Nitrogen
        X(3) = N_USE(4)     'Carbon Dioxide
        X(4) = N_USE(5)     'Ethane
        X(5) = N_USE(16)    'Propane
        X(6) = N_USE(23)    'Water
        X(7) = N_USE(22)    'Hydrogen Sulfide
        X(8) = N_USE(10)    'Hydrogen
        X(9) = N_USE(3)     'Carbon Monoxide
        X(10) = N_USE(13)   'Oxygen
        X(11) = N_USE(1)    'i-Butane
        X(12) = N_USE(2)    'n-Butane
        X(13) = N_USE(14)   'i-Pentane
        X(14) = N_USE(15)   'n-Pentane
        X(15) = N_USE(9)    'n-Hexane
        X(16) = N_USE(8)    'n-Heptane
        X(17) = N_USE(18)   'n-Octane
        X(18) = N_USE(19)   'n-Nonane
        X(19) = N_USE(20)   'n-Decane
        X(20) = N_USE(7)    'Helium
        X(21) = N_USE(21)   'Argon

        ' CK_OK is tested as a Boolean, so any nonzero value turns on the checks. The first limit
        ' exceeded decides the code: a gas with 13 percent propane and 4 percent helium returns
        ' -107, not -106.
        If CK_OK Then
            If X(5) > 0.12 Then
                Calc_AGA_8_92_Detail = -107.0#
                GoTo Exit_Sub_NOW
            End If

            ' The limit applies to i-butane and n-butane together: 0.04 plus 0.03 is 0.07 and
            ' fails with -109.
            If X(11) + X(12) > 0.06 Then
                Calc_AGA_8_92_Detail = -109.0#
                GoTo Exit_Sub_NOW
            End If

            ' Likewise the two pentanes are summed, so 0.03 plus 0.02 fails with -111.
            If X(13) + X(14) > 0.04 Then
                Calc_AGA_8_92_Detail = -111.0#
                GoTo Exit_Sub_NOW
            End If

            If X(20) > 0.03 Then
                Calc_AGA_8_92_Detail = -106.0#
                GoTo Exit_Sub_NOW
            End If


            If X(9) > 0.03 Then
                Calc_AGA_8_92_Detail = -104.0#
                GoTo Exit_Sub_NOW
            End If

            If X(21) > 0.01 Then
                Calc_AGA_8_92_Detail = -115.0#
                GoTo Exit_Sub_NOW
            End If

            If X(10) > 0.21 Then
                Calc_AGA_8_92_Detail = -116.0#
                GoTo Exit_Sub_NOW
            End If

            ' Slot 0 is not copied into X; after the division above, only a file value of 100 in
            ' that slot makes it equal 1 and triggers -117.
            If N_USE(0) = 1 Then
                Calc_AGA_8_92_Detail = -117.0#
                GoTo Exit_Sub_NOW
            End If
        End If

        ' The three tables depend neither on each other nor on the inputs, but must be filled
        ' before Calc_AGA8_Detail_B and Calc_AGA8_C_Star read them.
        Set_AGA8_Bin_Parm(E_STAR, G_STAR, K_IJ, U_IJ)
        Set_AGA8_Char_Parm(E, F, G, K, M, Q, S, W)
        Set_AGA8_State_Parm(AN, BN, CN, FN, GN, KN, QN, SN, UN, WN)

        ' TF is an absolute Rankine temperature; dividing by 1.8 gives Kelvin, so 519.67 becomes
        ' about 288.71 K.
        TK = CDbl(TF) / 1.8
        If CK_OK Then
            ' The accepted range is 143 to 673 K inclusive; outside it the code is -100.
            If TK < 143 Or TK > 673 Then
                Calc_AGA_8_92_Detail = -100.0#
                GoTo Exit_Sub_NOW
            End If
        End If

        ' Converts psia to MPa: 1000 psia becomes about 6.895 MPa.
        P_MPA = CDbl(PF) * 0.006894757

        If CK_OK Then
            ' Zero pressure passes this check, and Calc_AGA8_MOLAR_D then returns a density of 0.
            ' Above 280 MPa the code is -101.
            If P_MPA < 0 Or P_MPA > 280 Then
                Calc_AGA_8_92_Detail = -101.0#
                GoTo Exit_Sub_NOW
            End If
        End If

        ' SUM_XA is the mixture second virial coefficient. It depends only on temperature and
        ' composition, so it is computed once before the density search.
        SUM_XA = Calc_AGA8_Detail_B(TK, X, E, F, G, K, Q, S, W, E_STAR, G_STAR, AN, FN, GN, QN, SN, WN, UN)
        ' Fills C_STAR(13 to 58) with the composition-dependent coefficients, and resets
        ' APP_CANCEL to 0 first.
        Call Calc_AGA8_C_Star(X, E, Q, G, G_STAR, C_STAR, U_IJ, AN, FN, GN, QN, UN, CK_OK)

        ' If APP_CANCEL is nonzero after that call, the result stays 1, yet the density lines
        ' below still run and give the ideal-gas density for that Z.
        If APP_CANCEL Then
            Calc_AGA_8_92_Detail = 1.0#
        Else
            ' R_MOLAR is the mixture K cubed, the factor that turns molar density into reduced
            ' density.
            R_MOLAR = Calc_AGA8_KM(X, K, K_IJ)
            ' A zero R_MOLAR, which an all-zero composition gives, would divide by zero in the Z
            ' formula below, so it is reported as -103.
            If R_MOLAR = 0# Then
                Calc_AGA_8_92_Detail = -103.0#
                GoTo Exit_Sub_NOW
            End If

            ' Iterates for the molar density in mol/dm3 that satisfies the equation of state at
            ' P_MPA and TK.
            Z_MOLAR_DETAIL = Calc_AGA8_MOLAR_D(P_MPA, TK, R_MOLAR, SUM_XA, C_STAR, BN, CN, KN, UN)

            ' Reduced density used in the exponential terms; despite its name, Z_MOLAR here is a
            ' density, not a compressibility.
            Z_MOLAR = R_MOLAR * Z_MOLAR_DETAIL

            'Pressure Multiplier Factor

            Dim PMF1, PMF2 As Double

            PMF1 = 0.0#
            ' PMF1 sums C_STAR·TK^-u over terms 13 to 18. Multiplied by reduced density, it is
            ' subtracted from Z, the same quantity as D1S in Calc_AGA8_MOLAR_D.
            For i = 13 To 18
                PMF1 = PMF1 + C_STAR(i) * TK ^ -UN(i)
            Next i

            PMF2 = 0.0#
            ' Each term is C_STAR·TK^-u·(b − c·k·ρ^k)·ρ^b·exp(−c·ρ^k), with ρ the reduced density.
            ' Where CN is 0 the exponential is 1 and only b·ρ^b remains. This recomputes Z at the
            ' returned density with the same formula Calc_AGA8_MOLAR_D iterates on.
            For i = 13 To 58
                PMF2 = PMF2 + C_STAR(i) * TK ^ -UN(i) * (BN(i) - (CN(i) * KN(i) * Z_MOLAR ^ KN(i))) * Z_MOLAR ^ BN(i) * Math.Exp(-CN(i) * Z_MOLAR ^ KN(i))
            Next i

            ' Z_MOLAR·SUM_XA/R_MOLAR equals molar density times B, so this is Z = 1 + B·D − ρ·PMF1
            ' + PMF2.
            Calc_AGA_8_92_Detail = 1.0# + Z_MOLAR * SUM_XA / R_MOLAR - Z_MOLAR * PMF1 + PMF2
        End If

        Dim SUM_XGC As Double
        SUM_XGC = 0.0#
        ' SUM_XGC is the mixture molar mass from the M table; for pure methane it is 16.043.
        For i = 1 To 21
            SUM_XGC = SUM_XGC + X(i) * M(i)
        Next i

        ROE = SUM_XGC * P_MPA / (Calc_AGA_8_92_Detail * R_UNIV_AGA * TK)
        ' The value kept in ROE uses PF, TF and the US gas constant, giving pounds per cubic foot.
        ' For pure methane at 1000 psia, 519.67 °R and Z = 0.98 it is
        ' 16.043·1000/(0.98·10.73164·519.67), about 2.94.
        ROE = SUM_XGC * PF / (Calc_AGA_8_92_Detail * R_UNIV_AGA_US * TF)

' Shared exit for the error branches and normal flow; error branches arrive here with ROE still 0.
Exit_Sub_NOW:
        Call Set_App_Wait(0)

        Erase N_USE
    End Function

    ''' <summary>
    ''' Sums the second virial coefficient over terms 1 to 18. Each term is AN·TK^-u times a pair
    ''' sum of x_i·x_j·E_ij^u·(K_i·K_j)^1.5, further multiplied by the factors that GN, QN, FN, SN
    ''' and WN switch on. Only the upper half of the pair matrix is visited, with off-diagonal pairs
    ''' doubled.
    ''' </summary>
    Function Calc_AGA8_Detail_B(ByRef TK As Single, ByRef X() As Single, ByRef E() As Double, ByRef F() As Double, ByRef G() As Double _
             , ByRef K() As Double, ByRef Q() As Double, ByRef S() As Double, ByRef W() As Double, ByRef E_STAR(,) As Single, ByRef G_STAR(,) As Single _
             , ByRef AN() As Double, ByRef FN() As Short, ByRef GN() As Short, ByRef QN() As Short, ByRef SN() As Short, ByRef WN() As Short, ByRef UN() As Single _
         ) As Double
        'Equation 60 from ISGAM Paper by Starling and Savidge

        Calc_AGA8_Detail_B = 0.0#

        Dim SUM_N As Double
        Dim I1, J1, N1 As Short
        Dim E_IJ, G_IJ, ALPHA_IJ, BROT_SUM_N, BROT As Double


        For N1 = 1 To 18
            SUM_N = 0.0

            For I1 = 1 To 21
                BROT_SUM_N = 0.0

                ' Starting J1 at I1 keeps every pair read inside the filled upper half of E_STAR
                ' and G_STAR.
                For J1 = I1 To 21
                    ' Pair values combine the two components geometrically for E, scaled by
                    ' E_STAR, and as a mean for G, scaled by G_STAR.
                    E_IJ = E_STAR(I1, J1) * (E(I1) * E(J1)) ^ 0.5    'Equation (18)

                    G_IJ = G_STAR(I1, J1) * (G(I1) + G(J1)) * 0.5      'Equation (24)

                    ' Off-diagonal pairs are doubled so each unordered pair counts for both
                    ' orders. For 0.9 methane and 0.1 nitrogen the weights are 0.81, 0.01 and
                    ' 2·0.09 = 0.18, summing to 1.
                    ALPHA_IJ = X(I1) * X(J1)
                    If I1 <> J1 Then ALPHA_IJ = 2.0 * ALPHA_IJ

                    ' Each factor has the form (value + 1 − flag)^flag: with flag 0 it is 1, with
                    ' flag 1 it is the value itself. For pure methane, G, Q, F, S and W are all 0,
                    ' so terms 5 to 13 and 16 vanish. Only terms 1 to 4, 14, 15, 17 and 18 then
                    ' contribute.
                    BROT = (G_IJ + 1.0 - GN(N1)) ^ GN(N1) * (Q(I1) * Q(J1) + 1.0 - QN(N1)) ^ QN(N1) * _
                           (F(I1) ^ 0.5 * F(J1) ^ 0.5 + 1.0 - FN(N1)) ^ FN(N1) * (S(I1) * S(J1) + 1.0 - SN(N1)) ^ SN(N1) * (W(I1) * W(J1) + 1.0 - WN(N1)) ^ WN(N1)

                    ' Adds the pair's weight times E_ij^u times (K_i·K_j)^1.5 times the flag
                    ' factors.
                    BROT_SUM_N = BROT_SUM_N + ALPHA_IJ * E_IJ ^ UN(N1) * (K(I1) * K(J1)) ^ 1.5 * BROT
                Next J1

                SUM_N = SUM_N + BROT_SUM_N
            Next I1

            ' The temperature factor uses absolute TK; the pair energy dependence is already in
            ' E_ij^u above.
            Calc_AGA8_Detail_B = Calc_AGA8_Detail_B + AN(N1) * TK ^ -UN(N1) * SUM_N
        Next N1

    End Function

    ''' <summary>
    ''' Uses the same mixing rule as Calc_AGA8_KM but raises the total to 0.2 instead of 0.6, so it
    ''' returns K rather than K cubed. For pure methane it returns 0.4619255.
    ''' </summary>
    Function Calc_AGA8_KM_OLD(ByRef X() As Single, ByRef K() As Double, ByRef K_IJ(,) As Single) As Double

        Dim SUM_K_SQ As Double
        Dim I, J As Short

        SUM_K_SQ = 0.0#
        For I = 1 To 21
            SUM_K_SQ = SUM_K_SQ + X(I) * K(I) ^ 2.5
        Next I

        ' Squaring the linear sum gives the x_i·x_j·(K_i·K_j)^2.5 part for every pair as if all
        ' interactions were 1.
        SUM_K_SQ = SUM_K_SQ * SUM_K_SQ


        Dim SUM_ROT_K_SQ, ROT_K_SQ As Double
        SUM_ROT_K_SQ = 0.0

        For I = 1 To 20
            ROT_K_SQ = 0.0
            ' Visits only pairs with J above I; the 2.0 in the result covers the mirrored pairs. A
            ' pair with K_IJ of 1 adds nothing, because K_IJ^5 − 1 is 0.
            For J = I + 1 To 21
                ROT_K_SQ = ROT_K_SQ + X(I) * X(J) * (K_IJ(I, J) ^ 5 - 1.0) * (K(I) * K(J)) ^ 2.5
            Next J
            SUM_ROT_K_SQ = SUM_ROT_K_SQ + ROT_K_SQ
        Next I

        Calc_AGA8_KM_OLD = (SUM_K_SQ + 2.0 * SUM_ROT_K_SQ) ^ 0.2
    End Function

    ''' <summary>
    ''' Returns the mixture ideal-gas heat capacity at TK. It is the mole-fraction weighted sum of
    ''' per-component terms built from the Set_AGA10_03_Table4 coefficients. Each term adds a
    ''' constant to ratio terms formed through HSin and HCos of coefficient/TK.
    ''' </summary>
    Function Calc_AGA8_CP_0(ByRef TK As Single, ByRef X() As Single) As Double
        'Equations 55 & 56 from ISGAM Paper by Starling and Savidge
        'Based on kJ per kg-mol

        'Table 4 values
        Dim A(23), B1(23), B2(23), ET1(23), ET2(23), Alpha1(23), Alpha2(23), G(23), V(23), OD(23), OM(23) As Single
        ' The table arrays are local and indexed in the same 1 to 21 component order as X.
        Call Set_AGA10_03_Table4(Alpha2, A, B1, ET1, B2, ET2, G, Alpha1, V, OD, OM)


        Dim sum_XI_CV As Double    'J/(g-mol K) & later kJ/(kg-mol K)
        Dim i As Short

        ' With Resume Next, an exception while evaluating one component's line skips that
        ' assignment. That component then adds nothing and the loop goes on; error handling is
        ' switched back off right after the loop.
        On Error Resume Next
        sum_XI_CV = 0.0#
        For i = 1 To 21
            sum_XI_CV = sum_XI_CV + X(i) * (A(i) + B1(i) * (ET1(i) / TK / (HSin(ET1(i) / TK))) ^ 2 + B2(i) * (ET2(i) / TK / HCos(ET2(i) / TK)) ^ 2 + G(i) * (Alpha1(i) / TK / HSin(Alpha1(i) / TK)) ^ 2 + V(i) * (OD(i) / TK / HCos(OD(i) / TK)) ^ 2)
        Next i
        On Error GoTo 0

        Erase B1, B2, ET1, ET2, Alpha1, Alpha2, G, V, OD, OM

        ' The sum is multiplied by 4.184, the calorie-to-joule factor, before it is returned.
        Calc_AGA8_CP_0 = sum_XI_CV * 4.184
    End Function

    ''' <summary>
    ''' Computes C_STAR(n) for n from 13 to 58 as AN(n) times the G, Q and F factors times U_M^u(n).
    ''' Callers then only multiply by TK^-u(n) and the density terms. If the energy parameter is
    ''' zero or less, it returns without writing C_STAR.
    ''' </summary>
    Sub Calc_AGA8_C_Star(ByRef X() As Single, ByRef E() As Double, ByRef Q() As Double, ByRef G() As Double, ByRef G_STAR(,) As Single _
                       , ByRef C_STAR() As Double, ByRef U_IJ(,) As Single, ByRef AN() As Double, ByRef FN() As Short, ByRef GN() As Short _
                       , ByRef QN() As Short, ByRef UN() As Single, ByRef CK_OK As Short)

        ' APP_CANCEL is shared state: it is reset here, and both calculating functions test it
        ' right after this call.
        APP_CANCEL = 0
        Dim F_M, G_M, Q_M, U_M As Double
        Dim i As Short

        F_M = Calc_AGA8_FM(X)
        ' Only carbon dioxide, water and hydrogen sulfide have nonzero Q, so summing those three
        ' matches Calc_AGA8_QM over all components; 0.1 CO2 gives 0.069.
        Q_M = X(3) * Q(3) + X(6) * Q(6) + X(7) * Q(7)
        G_M = Calc_AGA8_GM(X, G, G_STAR)
        U_M = Calc_AGA8_UM(X, E, U_IJ)

        ' An all-zero composition makes U_M 0 and takes this branch. C_STAR then keeps its
        ' incoming values, which in both callers are the zeros of a new local array.
        If U_M <= 0.0 Then
            If CK_OK Then
                ' The message depends on CK_OK, not on the caller's verbose flag.
                MsgBox("Error Calculating Energy Parameter.", MsgBoxStyle.Critical, "LantaNia Error...")
            End If
            U_M = -1.0#
            GoTo Exit_Sub_NOW
        End If

        ' Adding 1 here, then subtracting the flag in the base below, gives each factor two
        ' values: 1 when its flag is 0, the raw mixture value when it is 1. Q is squared before
        ' the 1 is added, so 0.069 becomes 1.004761.
        G_M = G_M + 1.0#
        Q_M = Q_M * Q_M + 1.0#
        F_M = F_M + 1.0#

        For i = 13 To 58
            ' With no hydrogen F_M becomes 1, so terms with FN = 1 (13, 27, 30 and 35) get (1 −
            ' 1)^1 = 0 and drop out.
            C_STAR(i) = AN(i) * (G_M - GN(i)) ^ GN(i) * (Q_M - QN(i)) ^ QN(i) * (F_M - FN(i)) ^ FN(i) * U_M ^ UN(i)
        Next i


Exit_Sub_NOW:
    End Sub

    ''' <summary>
    ''' Fills the four binary interaction tables used by the mixing rules. Each starts at 1, and
    ''' only the listed pairs are changed, every one with row below column.
    ''' </summary>
    Sub Set_AGA8_Bin_Parm(ByRef E_STAR(,) As Single, ByRef G_STAR(,) As Single, ByRef K_IJ(,) As Single, ByRef U_IJ(,) As Single)

        'note on variable named here are based on the FORTAN routine


        Dim i, j As Short
        ' E_STAR is set to 1 over the whole matrix, lower half included, unlike the other three
        ' tables.
        For i = 1 To 21
            For j = 1 To 21
                E_STAR(i, j) = 1.0
            Next j
        Next i

        E_STAR(1, 2) = 0.97164       'CH4 & N2
        E_STAR(1, 3) = 0.960644      'CH4 & CO2
        E_STAR(1, 5) = 0.994635      'CH4 & C3H8
        E_STAR(1, 6) = 0.708218      'CH4 & H2O
        E_STAR(1, 7) = 0.931484      'CH4 & H2S
        E_STAR(1, 8) = 1.17052       'CH4 & H2
        E_STAR(1, 9) = 0.990126      'CH4 & CO
        E_STAR(1, 11) = 1.01953      'CH4 & i-C4H10
        E_STAR(1, 12) = 0.989844     'CH4 & n-C4H10
        E_STAR(1, 13) = 1.00235      'CH4 & i-C5H12
        E_STAR(1, 14) = 0.999268     'CH4 & n-C5H12
        E_STAR(1, 15) = 1.107274     'CH4 & C6H14
        E_STAR(1, 16) = 0.88088      'CH4 & C7H16
        E_STAR(1, 17) = 0.880973     'CH4 & C8H18
        E_STAR(1, 18) = 0.881067     'CH4 & C9H20
        E_STAR(1, 19) = 0.881161     'CH4 & C10H22
        '***Values for the rest of the loop are off the diagonal (j-column > i-row)

        E_STAR(2, 3) = 1.02274       'N2 & CO2
        E_STAR(2, 4) = 0.97012       'N2 & C2H6
        E_STAR(2, 5) = 0.945939      'N2 & C3H8
        E_STAR(2, 6) = 0.746954      'N2 & H2O
        E_STAR(2, 7) = 0.902271      'N2 & H2S
        E_STAR(2, 8) = 1.08632       'N2 & H2
        E_STAR(2, 9) = 1.00571       'N2 & CO
        E_STAR(2, 10) = 1.021        'N2 & O2
        E_STAR(2, 11) = 0.946914     'N2 & i-C4H10
        E_STAR(2, 12) = 0.973384     'N2 & n-C4H10
        E_STAR(2, 13) = 0.95934      'N2 & i-C5H12
        E_STAR(2, 14) = 0.94552      'N2 & n-C5H12

        E_STAR(3, 4) = 0.925053          'CO2 & C2H6
        E_STAR(3, 5) = 0.960237          'CO2 & C3H8
        E_STAR(3, 6) = 0.849408          'CO2 & H2O
        E_STAR(3, 7) = 0.955052          'CO2 & H2S
        E_STAR(3, 8) = 1.28179           'CO2 & H2
        E_STAR(3, 9) = 1.5               'CO2 & CO
        E_STAR(3, 11) = 0.906849         'CO2 & i-C4H10
        E_STAR(3, 12) = 0.897362         'CO2 & n-C4H10
        E_STAR(3, 13) = 0.726255         'CO2 & i-C5H12
        E_STAR(3, 14) = 0.859764         'CO2 & n-C5H12
        E_STAR(3, 15) = 0.855134         'CO2 & C6
        E_STAR(3, 16) = 0.831229         'CO2 & C7
        E_STAR(3, 17) = 0.80831          'CO2 & C8
        E_STAR(3, 18) = 0.786323         'CO2 & C9
        E_STAR(3, 19) = 0.765171         'CO2 & C10
        '***
        E_STAR(4, 5) = 1.02256           'C2H6 & C3H8
        E_STAR(4, 6) = 0.693168          'C2H6 & H2O
        E_STAR(4, 7) = 0.946871          'C2H6 & H2S
        E_STAR(4, 8) = 1.16446           'C2H6 & H2
        E_STAR(4, 12) = 1.01306          'C2H6 & n-C4H10
        E_STAR(4, 14) = 1.00532          'C2H6 & n-C5H12

        E_STAR(5, 8) = 1.034787    'C3H8 & H2
        E_STAR(5, 12) = 1.0049     'C3H8 & n-C4H10

        '***
        E_STAR(7, 15) = 1.008692      'H2S & C6
        E_STAR(7, 16) = 1.010126      'H2S & C7
        E_STAR(7, 17) = 1.011501      'H2S & C8
        E_STAR(7, 18) = 1.012821      'H2S & C9
        E_STAR(7, 19) = 1.014089      'H2S & C10
        '***
        E_STAR(8, 9) = 1.1            'H2 & CO
        E_STAR(8, 11) = 1.3           'H2 & i-C4H10
        E_STAR(8, 12) = 1.3           'H2 & n-C4H10

        ' G_STAR gets 1 only on and above the diagonal, leaving 0 below. Every reader keeps the
        ' row index not greater than the column index, so those zeros are never read.
        For i = 1 To 21
            For j = i To 21
                G_STAR(i, j) = 1.0
            Next j
        Next i

        G_STAR(1, 3) = 0.807653   'methane & CO2
        G_STAR(1, 8) = 1.95731    'methane & H2
        G_STAR(2, 3) = 0.982746   'nitrogen & carbon dioxide
        G_STAR(3, 4) = 0.370296   'carbon dioxide & ethane
        G_STAR(3, 6) = 1.67309    'carbon dioxide & water

        ' K_IJ follows the same upper-half pattern; Calc_AGA8_KM skips entries equal to 1, so only
        ' the listed pairs affect the result.
        For i = 1 To 21
            For j = i To 21
                K_IJ(i, j) = 1.0
            Next
        Next

        K_IJ(1, 2) = 1.00363          'CH4-N2
        K_IJ(1, 3) = 0.995933         'CH4-CO2
        K_IJ(1, 5) = 1.007619         'CH4-C3H8
        K_IJ(1, 7) = 1.00008          'CH4-H2S
        K_IJ(1, 8) = 1.02326          'CH4-H2
        K_IJ(1, 12) = 0.997596        'CH4-n-C4H10
        K_IJ(1, 14) = 1.002529        'CH4-n-C5H12
        K_IJ(1, 15) = 0.982962        'CH4-C6
        K_IJ(1, 16) = 0.983565        'CH4-C7
        K_IJ(1, 17) = 0.982707        'CH4-C8
        K_IJ(1, 18) = 0.981849        'CH4-C9
        K_IJ(1, 19) = 0.980991        'CH4-C10
        K_IJ(2, 3) = 0.982361         'N2-CO2
        K_IJ(2, 4) = 1.00796          'N2-C2H6
        K_IJ(2, 7) = 0.942596         'N2-H2S
        K_IJ(2, 8) = 1.03227          'N2-H2
        K_IJ(3, 4) = 1.00851          'CO2-C2H6
        K_IJ(3, 7) = 1.00779          'CO2-H2S
        K_IJ(3, 15) = 0.910183        'CO2-C6
        K_IJ(3, 16) = 0.895362        'CO2-C7
        K_IJ(3, 17) = 0.881152        'CO2-C8
        K_IJ(3, 18) = 0.86752         'CO2-C9
        K_IJ(3, 19) = 0.854406        'CO2-C10
        K_IJ(4, 5) = 0.986893         'C2H6-C3H8
        K_IJ(4, 7) = 0.999969         'C2H6-H2S
        K_IJ(4, 8) = 1.02034          'C2H6-H2
        K_IJ(7, 15) = 0.96813         'H2S-C6
        K_IJ(7, 16) = 0.96287         'H2S-C7
        K_IJ(7, 17) = 0.957828        'H2S-C8
        K_IJ(7, 18) = 0.952441        'H2S-C9
        K_IJ(7, 19) = 0.948338        'H2S-C10

        ' U_IJ follows the same pattern; Calc_AGA8_UM reads it only with row below column.
        For i = 1 To 21
            For j = i To 21
                U_IJ(i, j) = 1.0
            Next
        Next

        U_IJ(1, 2) = 0.886106         'CH4-N2
        U_IJ(1, 3) = 0.963827         'CH4-CO2
        U_IJ(1, 5) = 0.990877         'CH4-C3H8
        U_IJ(1, 7) = 0.736833         'CH4-H2S
        U_IJ(1, 8) = 1.15639          'CH4-H2
        U_IJ(1, 12) = 0.992291        'CH4-n-C4H10
        U_IJ(1, 14) = 1.00367         'CH4-n-C5H12
        U_IJ(1, 15) = 1.302576        'CH4-C6
        U_IJ(1, 16) = 1.191904        'CH4-C7
        U_IJ(1, 17) = 1.205769        'CH4-C8
        U_IJ(1, 18) = 1.219634        'CH4-C9
        U_IJ(1, 19) = 1.233498        'CH4-C10
        U_IJ(2, 3) = 0.835058         'N2-CO2
        U_IJ(2, 4) = 0.816431         'N2-C2H6
        U_IJ(2, 5) = 0.915502         'N2-C3H8
        U_IJ(2, 7) = 0.993476         'N2-H2S
        U_IJ(2, 8) = 0.408838         'N2-H2
        U_IJ(2, 12) = 0.993556        'N2-n-C4H10
        U_IJ(3, 4) = 0.96987          'CO2-C2H6

        U_IJ(3, 7) = 1.04529          'CO2-H2S
        U_IJ(3, 9) = 0.9              'CO2-CO
        U_IJ(3, 15) = 1.066638        'CO2-C6
        U_IJ(3, 16) = 1.077634        'CO2-C7
        U_IJ(3, 17) = 1.088178        'CO2-C8
        U_IJ(3, 18) = 1.098291        'CO2-C9
        U_IJ(3, 19) = 1.108021        'CO2-C10
        U_IJ(4, 5) = 1.065173         'C2H6-C3H8
        U_IJ(4, 7) = 0.971926         'C2H6-H2S
        U_IJ(4, 8) = 1.61666          'C2H6-H2
        U_IJ(4, 11) = 1.25            'C2H6-i-C4H10
        U_IJ(4, 12) = 1.25            'C2H6-n-C4H10
        U_IJ(4, 13) = 1.25            'C2H6-i-C5H12
        U_IJ(4, 14) = 1.25            'C2H6-n-C5H12

        U_IJ(7, 15) = 1.028973        'H2S-C6
        U_IJ(7, 16) = 1.033754        'H2S-C7
        U_IJ(7, 17) = 1.038338        'H2S-C8
        U_IJ(7, 18) = 1.042735        'H2S-C9
        U_IJ(7, 19) = 1.046966        'H2S-C10

    End Sub

    ''' <summary>
    ''' Fills the per-component parameters in the 1 to 21 order used for X. F, Q, S and W are set
    ''' only for hydrogen, for CO2, water and H2S, for water and H2S, and for water alone. Every
    ''' slot left unset is 0, and that 0 switches the matching factor off in the virial and
    ''' coefficient sums.
    ''' </summary>
    Sub Set_AGA8_Char_Parm(ByRef E() As Double, ByRef F() As Double, ByRef G() As Double, ByRef K() As Double _
                    , ByRef M() As Double, ByRef Q() As Double, ByRef S() As Double, ByRef W() As Double)
        E(1) = 151.3183             'Methane            CH4
        E(2) = 99.73778             'Nitrogen           N2
        E(3) = 241.9606             'Carbon Dioxide     CO2
        E(4) = 244.1667             'Ethane             C2H6
        E(5) = 298.1183             'Propane            C3H8
        E(6) = 514.0156             'Water              H2O
        E(7) = 296.355              'Hydrogen Sulfide   H2S
        E(8) = 26.95794             'Hydrogen           H2
        E(9) = 105.5348             'Carbon Monoxide    CO
        E(10) = 122.7667            'Oxygen             O2
        E(11) = 324.0689            'Isobutane          iC4H10
        E(12) = 337.6389            'n-Butane           nC4H10
        E(13) = 365.5999            'Isopentane         iC5H12
        E(14) = 370.6823            'n-Pentane          nC5H12
        E(15) = 402.636293          'n-Hexane           nC6H14
        E(16) = 427.72263           'n-Heptane          nC7H16
        E(17) = 450.325022          'n-Octane           nC8H18
        E(18) = 470.840891          'n-Nonane           nC9H20
        E(19) = 489.558373          'n-Decane           nC10H22
        E(20) = 2.610111            'Helium             He
        E(21) = 119.6299            'Argon              Ar

        F(8) = 1.0#                 'Hydrogen           H2

        ' G(1) is written as 0 explicitly, while helium and argon at 20 and 21 stay 0 because they
        ' are never assigned.
        G(1) = 0#                   'Methane            CH4
        G(2) = 0.027815             'Nitrogen           N2
        G(3) = 0.189065             'Carbon Dioxide     CO2
        G(4) = 0.0793               'Ethane             C2H6
        G(5) = 0.141239             'Propane            C3H8
        G(6) = 0.3325               'Water              H2O
        G(7) = 0.0885               'Hydrogen Sulfide   H2S
        G(8) = 0.034369             'Hydrogen           H2
        G(9) = 0.038953             'Carbon Monoxide    CO
        G(10) = 0.021               'Oxygen             O2
        G(11) = 0.256692            'Isobutane          iC4H10
        G(12) = 0.281835            'n-Butane           nC4H10
        G(13) = 0.332267            'Isopentane         iC5H12
        G(14) = 0.366911            'n-Pentane          nC5H12
        G(15) = 0.289731            'n-Hexane           nC6H14
        G(16) = 0.337542            'n-Heptane          nC7H16
        G(17) = 0.383381            'n-Octane           nC8H18
        G(18) = 0.427354            'n-Nonane           nC9H20
        G(19) = 0.469659            'n-Decane           nC10H22

        K(1) = 0.4619255            'Methane            CH4
        K(2) = 0.4479153            'Nitrogen           N2
        K(3) = 0.4557489            'Carbon Dioxide     CO2
        K(4) = 0.5279209            'Ethane             C2H6
        K(5) = 0.583749             'Propane            C3H8
        K(6) = 0.3825868            'Water              H2O
        K(7) = 0.4618263            'Hydrogen Sulfide   H2S
        K(8) = 0.3514916            'Hydrogen           H2
        K(9) = 0.4533894            'Carbon Monoxide    CO
        K(10) = 0.4186954           'Oxygen             O2
        K(11) = 0.6406937           'Isobutane          iC4H10
        K(12) = 0.6341423           'n-Butane           nC4H10
        K(13) = 0.6738577           'Isopentane         iC5H12
        K(14) = 0.6798307           'n-Pentane          nC5H12
        K(15) = 0.7175118           'n-Hexane           nC6H14
        K(16) = 0.7525189           'n-Heptane          nC7H16
        K(17) = 0.784955            'n-Octane           nC8H18
        K(18) = 0.8152731           'n-Nonane           nC9H20
        K(19) = 0.8437826           'n-Decane           nC10H22
        K(20) = 0.3589888           'Helium             He
        K(21) = 0.4216551           'Argon              Ar

        ' M holds the values summed as the mixture molar mass when the density is formed.
        M(1) = 16.043               'Methane            CH4
        M(2) = 28.0135              'Nitrogen           N2
        M(3) = 44.01                'Carbon Dioxide     CO2
        M(4) = 30.07                'Ethane             C2H6
        M(5) = 44.097               'Propane            C3H8
        M(6) = 18.0153              'Water              H2O
        M(7) = 34.082               'Hydrogen Sulfide   H2S
        M(8) = 2.0159               'Hydrogen           H2
        M(9) = 28.01                'Carbon Monoxide    CO
        M(10) = 31.9988             'Oxygen             O2
        M(11) = 58.123              'Isobutane          iC4H10
        M(12) = 58.123              'n-Butane           nC4H10
        M(13) = 72.15               'Isopentane         iC5H12
        M(14) = 72.15               'n-Pentane          nC5H12
        M(15) = 86.177              'n-Hexane           nC6H14
        M(16) = 100.204             'n-Heptane          nC7H16
        M(17) = 114.231             'n-Octane           nC8H18
        M(18) = 128.258             'n-Nonane           nC9H20
        M(19) = 142.285             'n-Decane           nC10H22
        M(20) = 4.0026              'Helium             He
        M(21) = 39.948              'Argon              Ar

        ' Only slots 3, 6 and 7 get Q, which is why Calc_AGA8_C_Star sums just those three.
        Q(3) = 0.69                  'CO2
        Q(6) = 1.06775               'H2O
        Q(7) = 0.633276              'H2S

        S(6) = 1.5822                'H2O
        S(7) = 0.39                  'H2S

        W(6) = 1.0#                  'H2O

    End Sub

    ''' <summary>
    ''' Fills the coefficients of the 58 equation terms. AN are multipliers, UN temperature
    ''' exponents, and BN and KN density exponents. CN switches the exponential on, and GN, QN, FN,
    ''' SN and WN are 0/1 flags choosing each term's composition factors. Slots not assigned stay 0,
    ''' so UN(1), UN(21), UN(39), UN(56) and UN(58) give a temperature factor of 1.
    ''' </summary>
    Sub Set_AGA8_State_Parm(ByRef AN() As Double, ByRef BN() As Short, ByRef CN() As Short, ByRef FN() As Short _
                          , ByRef GN() As Short, ByRef KN() As Short, ByRef QN() As Short, ByRef SN() As Short _
                          , ByRef UN() As Single, ByRef WN() As Short)

        'Set_Coeffecients AN, BN, CN, FN, GN, KN, QN, SN, UN, WN

        AN(1) = 0.1538326         '0.1538326
        AN(2) = 1.341953         '1.341953
        AN(3) = -2.998583         '-2.998583
        AN(4) = -0.04831228         '-0.04831228
        AN(5) = 0.3757965         '0.3757965
        AN(6) = -1.589575         '-1.589575
        AN(7) = -0.05358847         '-0.05358847
        AN(8) = 0.88659463         '0.88659463
        AN(9) = -0.71023704         '-0.71023704
        AN(10) = -1.471722         '-1.471722
        AN(11) = 1.32185035         '1.32185035
        AN(12) = -0.78665925         '-0.78665925
        AN(13) = 2.29129E-09         '0.00000000229129
        AN(14) = 0.1576724         '0.1576724
        AN(15) = -0.4363864         '-0.4363864
        AN(16) = -0.04408159         '-0.04408159
        AN(17) = -0.003433888         '-0.003433888
        AN(18) = 0.03205905         '0.03205905
        AN(19) = 0.02487355         '0.02487355
        AN(20) = 0.07332279         '0.07332279
        AN(21) = -0.001600573         '-0.001600573
        AN(22) = 0.6424706         '0.6424706
        AN(23) = -0.4162601         '-0.4162601
        AN(24) = -0.06689957         '-0.06689957
        AN(25) = 0.2791795         '0.2791795
        AN(26) = -0.6966051         '-0.6966051
        AN(27) = -0.002860589         '-0.002860589
        AN(28) = -0.008098836         '-0.008098836
        AN(29) = 3.150547         '3.150547
        AN(30) = 0.007224479         '0.007224479
        AN(31) = -0.7057529         '-0.7057529
        AN(32) = 0.5349792         '0.5349792
        AN(33) = -0.07931491         '-0.07931491
        AN(34) = -1.418465         '-1.418465
        AN(35) = -5.99905E-17       '-0.0000000000000000599905
        AN(36) = 0.1058402         '0.1058402
        AN(37) = 0.03431729         '0.03431729
        AN(38) = -0.007022847         '-0.007022847
        AN(39) = 0.02495587         '0.02495587
        AN(40) = 0.04296818         '0.04296818
        AN(41) = 0.7465453         '0.7465453
        AN(42) = -0.2919613         '-0.2919613
        AN(43) = 7.294616         '7.294616
        AN(44) = -9.936757         '-9.936757
        AN(45) = -0.005399808         '-0.005399808
        AN(46) = -0.2432567         '-0.2432567
        AN(47) = 0.04987016         '0.04987016
        AN(48) = 0.003733797         '0.003733797
        AN(49) = 1.874951         '1.874951
        AN(50) = 0.002168144         '0.002168144
        AN(51) = -0.6587164         '-0.6587164
        AN(52) = 0.000205518         '0.000205518
        AN(53) = 0.009776195         '0.009776195
        AN(54) = -0.02048708        '-0.02048708
        AN(55) = 0.01557322        '0.01557322
        AN(56) = 0.006862415         '0.006862415
        AN(57) = -0.001226752         '-0.001226752
        AN(58) = 0.002850908         '0.002850908

        '---BN values--
        Dim i As Short
        ' BN steps up in blocks: 1 for terms 1 to 18, 2 for 19 to 27, and so on up to 9 for 57 and
        ' 58. It is the power of reduced density in each term.
        For i = 1 To 18
            BN(i) = 1
        Next i

        For i = 19 To 27
            BN(i) = 2
        Next i

        For i = 28 To 37
            BN(i) = 3
        Next i

        For i = 38 To 44
            BN(i) = 4
        Next i


        For i = 45 To 49
            BN(i) = 5
        Next i

        For i = 50 To 51
            BN(i) = 6
        Next i

        For i = 52 To 53
            BN(i) = 7
        Next i

        For i = 54 To 56
            BN(i) = 8
        Next i


        For i = 57 To 58
            BN(i) = 9
        Next i

        '--- CN values--
        For i = 13 To 18
            CN(i) = 1
        Next i

        ' CN is 1 where a term carries exp(−ρ^k). Terms 19, 20, 28, 38, 39, 45, 50 and 52 keep 0
        ' and become pure powers of density.
        For i = 21 To 27
            CN(i) = 1
        Next i

        For i = 29 To 37
            CN(i) = 1
        Next i

        For i = 40 To 44
            CN(i) = 1
        Next i

        For i = 46 To 49
            CN(i) = 1
        Next i

        CN(51) = 1

        For i = 53 To 58
            CN(i) = 1
        Next i

        '--GN values
        GN(5) = 1
        ' Terms flagged by GN (5, 6, 25, 29, 32, 33, 34, 51, 54 and 56) take the G-based factor;
        ' all others get 1.
        GN(6) = 1

        GN(25) = 1

        GN(29) = 1

        GN(32) = 1
        GN(33) = 1

        GN(34) = 1

        GN(51) = 1

        GN(54) = 1

        GN(56) = 1

        '--FN values--
        FN(13) = 1
        ' Only terms 13, 27, 30 and 35 take the F factor, so they vanish when no hydrogen is
        ' present.
        FN(27) = 1
        FN(30) = 1
        FN(35) = 1

        '--KN values--
        KN(13) = 3
        ' KN is the density exponent inside the exponential. Where CN is 0 it is multiplied by 0
        ' and has no effect, which is why slots such as 19, 20 and 28 are left unset.
        KN(14) = 2
        KN(15) = 2
        KN(16) = 2
        KN(17) = 4
        KN(18) = 4

        KN(21) = 2
        KN(22) = 2
        KN(23) = 2
        KN(24) = 4
        KN(25) = 4
        KN(26) = 4
        KN(27) = 4

        KN(29) = 1
        KN(30) = 1
        KN(31) = 2
        KN(32) = 2
        KN(33) = 3
        KN(34) = 3
        KN(35) = 4
        KN(36) = 4
        KN(37) = 4

        KN(40) = 2
        KN(41) = 2
        KN(42) = 2
        KN(43) = 4
        KN(44) = 4

        KN(46) = 2
        KN(47) = 2
        KN(48) = 4
        KN(49) = 4

        KN(51) = 2

        KN(53) = 2
        KN(54) = 1
        KN(55) = 2
        KN(56) = 2
        KN(57) = 2
        KN(58) = 2


        '--QN Values--
        QN(7) = 1
        ' Terms flagged by QN take the Q factor, nonzero only with CO2, water or H2S present.
        QN(16) = 1
        QN(26) = 1
        QN(28) = 1
        QN(37) = 1
        QN(42) = 1
        QN(47) = 1
        QN(49) = 1
        QN(52) = 1
        QN(58) = 1

        '--SN Values--
        SN(8) = 1
        ' Only terms 8 and 9 take the S factor.
        SN(9) = 1

        '--UN Values--
        UN(2) = 0.5           'U2
        ' UN(n) is used as TK^-UN(n), so a negative entry such as UN(13) = -6 raises temperature
        ' to a positive power.
        UN(3) = 1.0#          'U3
        UN(4) = 3.5           'U4
        UN(5) = -0.5          'U5
        UN(6) = 4.5           'U6
        UN(7) = 0.5           'U7
        UN(8) = 7.5           'U8
        UN(9) = 9.5           'U9
        UN(10) = 6            'U10
        UN(11) = 12           'U11
        UN(12) = 12.5         'U12
        UN(13) = -6           'U13
        UN(14) = 2            'U14
        UN(15) = 3            'U15
        UN(16) = 2            'U16
        UN(17) = 2            'U17
        UN(18) = 11           'U18
        UN(19) = -0.5         'U19
        UN(20) = 0.5          'U20
        'U21 is now blank
        UN(22) = 4            'U22
        UN(23) = 6            'U23
        UN(24) = 21           'U24
        UN(25) = 23           'U25
        UN(26) = 22           'U26
        UN(27) = -1           'U27
        UN(28) = -0.5         'U28
        UN(29) = 7            'U29
        UN(30) = -1           'U30
        UN(31) = 6            'U31
        UN(32) = 4            'U32
        UN(33) = 1            'U33
        UN(34) = 9            'U34
        UN(35) = -13          'U35
        UN(36) = 21           'U36
        UN(37) = 8            'U37
        UN(38) = -0.5         'U38
        'U39 is now blank
        UN(40) = 2            'U40
        UN(41) = 7            'U41
        UN(42) = 9            'U42
        UN(43) = 22           'U43
        UN(44) = 23           'U44
        UN(45) = 1            'U45
        UN(46) = 9            'U46
        UN(47) = 3            'U47
        UN(48) = 8            'U48
        UN(49) = 23           'U49
        UN(50) = 1.5          'U50
        UN(51) = 5            'U51
        UN(52) = -0.5         'U52
        UN(53) = 4            'U53
        UN(54) = 7            'U54
        UN(55) = 3            'U55
        UN(57) = 1            'U57
        'U58 is now blank

        '--WN Values--
        WN(10) = 1
        ' Only terms 10 to 12 take the W factor, and only water has nonzero W.
        WN(11) = 1
        WN(12) = 1

    End Sub

    ''' <summary>
    ''' Finds the molar density in mol/dm3 at which the equation of state reproduces PMPA, by
    ''' successive substitution. From one density it computes Z, then the density P/(Z·R·T) that Z
    ''' implies, until two densities agree within one part in a million. It returns a density, not a
    ''' compressibility.
    ''' </summary>
    Function Calc_AGA8_MOLAR_D(ByRef PMPA As Single, ByRef TK As Single, ByRef KM3 As Double _
                      , ByRef B As Double, ByRef C_STAR() As Double, ByRef BN() As Short, ByRef CN() As Short, ByRef KN() As Short _
                      , ByRef UN() As Single) As Double

        Dim D1, Z1, DR, ZZ As Double
        Dim ITER, i As Short
        Dim RTOT, D1S, D2S, DRDS As Double

        RTOT = R_UNIV_AGA * TK
        ' Ideal-gas start: 1 MPa at 300 K gives 1/(0.00831451·300), about 0.401 mol/dm3.
        Z1 = PMPA / RTOT 'more realistic starting point

        ' At most 100 passes; if none converges, the last damped estimate is returned with no
        ' error signal.
        For ITER = 0 To 99
            D1 = Z1
            DR = KM3 * D1

            D1S = 0.0
            ' D1S does not depend on density; Z subtracts it multiplied by the reduced density.
            For i = 13 To 18
                D1S = D1S + C_STAR(i) * TK ^ -UN(i)
            Next i

            D2S = 0.0
            For i = 13 To 58
                ' Where CN is 0 the exponential is exp(0) = 1 and the bracket reduces to BN.
                DRDS = C_STAR(i) * TK ^ -UN(i) * (BN(i) - CN(i) * KN(i) * DR ^ KN(i)) * DR ^ BN(i) * Math.Exp(-CN(i) * DR ^ KN(i))
                D2S = D2S + DRDS
            Next i

            ' Z at the current density: 1 + B·D − ρ·D1S + D2S, with ρ = KM3·D.
            ZZ = 1.0# + B * D1 - DR * D1S + D2S
            Z1 = PMPA / (ZZ * RTOT)

            ' A relative change test. At zero pressure the start is 0 and this divides 0 by 0, so
            ' it never passes. All 100 passes then run before 0 is returned.
            If (Math.Abs(Z1 - D1) / D1) <= 0.000001 Then
                GoTo done
            Else
                ' Half-step damping: from 0.40 with a computed 0.42, the next trial is 0.41,
                ' moving only halfway toward the computed value each pass.
                Z1 = D1 + (Z1 - D1) * 0.5
            End If

        Next ITER

done:

        ' On convergence this is the undamped density from the last pass.
        Calc_AGA8_MOLAR_D = Z1

    End Function

    ''' <summary>
    ''' Returns the mixture value U_M used by Calc_AGA8_C_Star: the square of Σx_i·E_i^2.5, plus
    ''' twice the cross sum, raised to 0.2. The cross sum runs over i&lt;j of x_i·x_j·(U_IJ^5 −
    ''' 1)·(E_i·E_j)^2.5. Pure methane returns E(1) = 151.3183; an all-zero composition returns 0,
    ''' which Calc_AGA8_C_Star rejects.
    ''' </summary>
    Function Calc_AGA8_UM(ByRef X() As Single, ByRef E() As Double, ByRef U_IJ(,) As Single) As Double
        'Use Equation (20) from Starling and Savidge Paper

        Dim e_m, r_ij As Double
        Dim I, J As Short

        'Sum of i & j loops

        e_m = 0.0#
        For J = 1 To 21
            e_m = e_m + X(J) * E(J) ^ 2.5
        Next J


        e_m = e_m * e_m

        r_ij = 0.0#
        ' Cross pairs read U_IJ only above the diagonal; pairs left at 1 add 0.
        For I = 1 To 20
            For J = I + 1 To 21
                r_ij = r_ij + X(I) * X(J) * (U_IJ(I, J) ^ 5 - 1.0#) * (E(I) * E(J)) ^ 2.5
            Next J
        Next I

        Calc_AGA8_UM = (e_m + 2.0# * r_ij) ^ 0.2

    End Function

    ''' <summary>
    ''' Only hydrogen has nonzero F, so the mixture value is the hydrogen fraction squared: 0.05
    ''' hydrogen gives 0.0025.
    ''' </summary>
    Function Calc_AGA8_FM(ByRef X() As Single) As Double
        'equation 30 in starling & savidge
        Calc_AGA8_FM = X(8) ^ 2
    End Function


    ''' <summary>
    ''' The linear mole-fraction sum of Q; Calc_AGA8_C_Star forms the same sum inline over the three
    ''' nonzero slots and then squares it.
    ''' </summary>
    Function Calc_AGA8_QM(ByRef X() As Single, ByRef Q() As Double) As Double
        Dim i As Short

        Calc_AGA8_QM = 0.0#

        For i = 1 To 21
            Calc_AGA8_QM = Calc_AGA8_QM + X(i) * Q(i)
        Next i

    End Function

    ''' <summary>
    ''' Returns K cubed for the mixture: the square of Σx_i·K_i^2.5, plus the doubled cross sum,
    ''' raised to 0.6. Since the bracket is K^5, the result is K^3; pure methane gives 0.4619255
    ''' cubed, about 0.0986. An all-zero composition gives 0, which both callers report as -103.
    ''' </summary>
    Function Calc_AGA8_KM(ByRef X() As Single, ByRef K() As Double, ByRef K_IJ(,) As Single) As Double
        Dim I, J As Short
        Dim K_TOT_BASE, ROT_K_SQ, ROT_K_IJ As Double

        K_TOT_BASE = 0.0
        ROT_K_SQ = 0.0

        For I = 1 To 21
            K_TOT_BASE = K_TOT_BASE + X(I) * K(I) ^ 2.5
            For J = I To 21
                ROT_K_IJ = X(I) * X(J)
                If I <> J Then
                    ROT_K_IJ = 2.0 * ROT_K_IJ
                End If
                ' Pairs with K_IJ of 1, the diagonal included, would add 0 anyway, so skipping
                ' them does not change the result.
                If K_IJ(I, J) <> 1 Then
                    ' The square root of K_i^5·K_j^5 equals (K_i·K_j)^2.5, matching the form in
                    ' Calc_AGA8_KM_OLD.
                    ROT_K_SQ = ROT_K_SQ + ROT_K_IJ * (K_IJ(I, J) ^ 5 - 1.0) * (K(I) ^ 5 * K(J) ^ 5) ^ 0.5
                End If
            Next J
        Next I

        Calc_AGA8_KM = (ROT_K_SQ + K_TOT_BASE ^ 2) ^ 0.6

    End Function

    ''' <summary>
    ''' Precomputes density-independent values FN(13 to 58) from the reduced temperature T* = TK/UM.
    ''' Each is AN(n) times at most one of HH, Q2 or WW, times T* to the power −UN(n); FN(13) =
    ''' AN(13)·HH·T*^6 because UN(13) is −6. FN here is a Double array of results, separate from the
    ''' Short flags filled by Set_AGA8_State_Parm.
    ''' </summary>
    Sub Set_AGA8_FMN(ByRef TK As Single, ByRef UM As Single, ByRef AN() As Double, ByRef HH As Double, ByRef Q2 As Double, ByRef WW As Double, ByRef FN() As Double)
        'Equation 59 from ISGAM Paper by Starling and Savidge

        'UN 13 to 58
        'AN 13 to 58
        'FN 13 to 58

        Dim SQ_T_STAR, T_STAR, T_STAR_5, T_STAR2, T_STAR3, T_STAR4, T_STAR5, T_STAR6, T_STAR7, T_STAR8, T_STAR9 As Double
        Dim T_STAR11, T_STAR13, T_STAR21, T_STAR22, T_STAR23 As Double

        ' UM must be nonzero; the powers are taken once here and reused across the terms below.
        T_STAR = TK / UM
        SQ_T_STAR = T_STAR ^ 0.5
        T_STAR_5 = T_STAR * SQ_T_STAR
        T_STAR2 = T_STAR ^ 2
        T_STAR3 = T_STAR ^ 3
        T_STAR4 = T_STAR ^ 4
        T_STAR5 = T_STAR ^ 5
        T_STAR6 = T_STAR ^ 6
        T_STAR7 = T_STAR ^ 7
        T_STAR8 = T_STAR ^ 8
        T_STAR9 = T_STAR ^ 9
        T_STAR11 = T_STAR ^ 11
        T_STAR13 = T_STAR ^ 13
        T_STAR21 = T_STAR ^ 21
        T_STAR22 = T_STAR ^ 22
        T_STAR23 = T_STAR ^ 23


        ' Each line must match the UN entry of its index; a change to UN requires the matching
        ' power here.
        FN(13) = AN(13) * HH * T_STAR6
        FN(14) = AN(14) / T_STAR2
        FN(15) = AN(15) / T_STAR3
        FN(16) = AN(16) * Q2 / T_STAR2
        FN(17) = AN(17) / T_STAR2
        FN(18) = AN(18) / T_STAR11
        FN(19) = AN(19) * SQ_T_STAR
        FN(20) = AN(20) / SQ_T_STAR
        FN(21) = AN(21)
        FN(22) = AN(22) / T_STAR4
        FN(23) = AN(23) / T_STAR6
        FN(24) = AN(24) / T_STAR21
        FN(25) = AN(25) * WW / T_STAR23
        FN(26) = AN(26) * Q2 / T_STAR22
        FN(27) = AN(27) * HH * T_STAR
        FN(28) = AN(28) * Q2 * SQ_T_STAR
        FN(29) = AN(29) * WW / T_STAR7
        FN(30) = AN(30) * HH * T_STAR
        FN(31) = AN(31) / T_STAR6
        FN(32) = AN(32) * WW / T_STAR4
        FN(33) = AN(33) * WW / T_STAR
        FN(34) = AN(34) * WW / T_STAR9
        FN(35) = AN(35) * HH * T_STAR13
        FN(36) = AN(36) / T_STAR21
        FN(37) = AN(37) * Q2 / T_STAR8
        FN(38) = AN(38) * SQ_T_STAR
        FN(39) = AN(39)
        FN(40) = AN(40) / T_STAR2
        FN(41) = AN(41) / T_STAR7
        FN(42) = AN(42) * Q2 / T_STAR9
        FN(43) = AN(43) / T_STAR22
        FN(44) = AN(44) / T_STAR23
        FN(45) = AN(45) / T_STAR
        FN(46) = AN(46) / T_STAR9
        FN(47) = AN(47) * Q2 / T_STAR3
        FN(48) = AN(48) / T_STAR8
        FN(49) = AN(49) * Q2 / T_STAR23
        FN(50) = AN(50) / T_STAR_5
        FN(51) = AN(51) * WW / T_STAR5
        FN(52) = AN(52) * Q2 * SQ_T_STAR
        FN(53) = AN(53) / T_STAR4
        FN(54) = AN(54) * WW / T_STAR7
        FN(55) = AN(55) / T_STAR3
        FN(56) = AN(56) * WW
        FN(57) = AN(57) / T_STAR
        FN(58) = AN(58) * Q2

    End Sub

    ''' <summary>
    ''' Returns Z at molar density D from the Set_AGA8_FMN values. Terms are grouped by shared
    ''' density structure: (b − k·ρ^k)·ρ^b·exp(−ρ^k) for that group's BN and KN, or b·ρ^b where CN
    ''' is 0. This is why FN values within a group can be added before multiplying.
    ''' </summary>
    Function Calc_AGA8_Zd(ByRef D As Double, ByRef KM3 As Double, ByRef B As Double, ByRef FN() As Double) As Double
        'Changes to FN(13 To 58) from Set_AGA8_FMN need to be reflected here

        Dim DZ2, DZ3, DZ4, DZ1, DZ5, DZ6, DZ7, DZ8, DZ9, DEXP1, DEXP2, DEXP3, DEXP4 As Double

        ' Reduced density ρ = D·KM3, where KM3 is the K cubed from Calc_AGA8_KM.
        DZ1 = D * KM3
        DZ2 = DZ1 ^ 2
        DZ3 = DZ1 ^ 3
        DZ4 = DZ1 ^ 4
        DZ5 = DZ1 ^ 5
        DZ6 = DZ1 ^ 6
        DZ7 = DZ1 ^ 7
        DZ8 = DZ1 ^ 8
        DZ9 = DZ1 ^ 9

        DEXP1 = Math.Exp(-DZ1)
        DEXP2 = Math.Exp(-DZ2)
        DEXP3 = Math.Exp(-DZ3)
        DEXP4 = Math.Exp(-DZ4)

        ' B·D is the second virial part, as in Calc_AGA8_MOLAR_D.
        Calc_AGA8_Zd = 1.0 + B * D

        ' Terms 13 to 18 also carry a −ρ, the part the other path subtracts as ρ·D1S. With b = 1
        ' and k = 3 this gives ρ·(e^(−ρ³) − 1 − 3ρ³·e^(−ρ³)).
        Calc_AGA8_Zd = Calc_AGA8_Zd + FN(13) * DZ1 * (DEXP3 - 1.0 - 3.0 * DZ3 * DEXP3)

        Calc_AGA8_Zd = Calc_AGA8_Zd + (FN(14) + FN(15) + FN(16)) * DZ1 * (DEXP2 - 1.0 - 2.0 * DZ2 * DEXP2)

        Calc_AGA8_Zd = Calc_AGA8_Zd + (FN(17) + FN(18)) * DZ1 * (DEXP4 - 1.0 - 4.0 * DZ4 * DEXP4)

        ' Terms 19 and 20 have CN 0, so they reduce to b·ρ^b with b = 2.
        Calc_AGA8_Zd = Calc_AGA8_Zd + (FN(19) + FN(20)) * DZ2 * 2.0
        ' Terms 21 to 23 share b = 2 and k = 2, giving (2 − 2ρ²)·ρ²·e^(−ρ²).
        Calc_AGA8_Zd = Calc_AGA8_Zd + (FN(21) + FN(22) + FN(23)) * DZ2 * (2.0 - 2.0 * DZ2) * DEXP2

        Calc_AGA8_Zd = Calc_AGA8_Zd + (FN(24) + FN(25) + FN(26)) * DZ2 * (2.0 - 4.0 * DZ4) * DEXP4
        Calc_AGA8_Zd = Calc_AGA8_Zd + FN(27) * DZ2 * (2.0 - 4.0 * DZ4) * DEXP4

        Calc_AGA8_Zd = Calc_AGA8_Zd + FN(28) * DZ3 * 3.0
        Calc_AGA8_Zd = Calc_AGA8_Zd + (FN(29) + FN(30)) * DZ3 * (3.0 - DZ1) * DEXP1
        Calc_AGA8_Zd = Calc_AGA8_Zd + (FN(31) + FN(32)) * DZ3 * (3.0 - 2.0 * DZ2) * DEXP2
        Calc_AGA8_Zd = Calc_AGA8_Zd + (FN(33) + FN(34)) * DZ3 * (3.0 - 3.0 * DZ3) * DEXP3
        Calc_AGA8_Zd = Calc_AGA8_Zd + (FN(35) + FN(36) + FN(37)) * DZ3 * (3.0 - 4.0 * DZ4) * DEXP4

        Calc_AGA8_Zd = Calc_AGA8_Zd + (FN(38) + FN(39)) * DZ4 * 4.0
        Calc_AGA8_Zd = Calc_AGA8_Zd + (FN(40) + FN(41) + FN(42)) * DZ4 * (4.0 - 2.0 * DZ2) * DEXP2
        Calc_AGA8_Zd = Calc_AGA8_Zd + (FN(43) + FN(44)) * DZ4 * (4.0 - 4.0 * DZ4) * DEXP4
        Calc_AGA8_Zd = Calc_AGA8_Zd + FN(45) * DZ5 * 5.0
        Calc_AGA8_Zd = Calc_AGA8_Zd + (FN(46) + FN(47)) * DZ5 * (5.0 - 2.0 * DZ2) * DEXP2

        Calc_AGA8_Zd = Calc_AGA8_Zd + (FN(48) + FN(49)) * DZ5 * (5.0 - 4.0 * DZ4) * DEXP4
        Calc_AGA8_Zd = Calc_AGA8_Zd + FN(50) * DZ6 * 6.0
        Calc_AGA8_Zd = Calc_AGA8_Zd + FN(51) * DZ6 * (6.0 - 2.0 * DZ2) * DEXP2
        Calc_AGA8_Zd = Calc_AGA8_Zd + FN(52) * DZ7 * 7.0
        Calc_AGA8_Zd = Calc_AGA8_Zd + FN(53) * DZ7 * (7.0 - 2.0 * DZ2) * DEXP2

        Calc_AGA8_Zd = Calc_AGA8_Zd + FN(54) * DZ8 * (8.0 - DZ1) * DEXP1
        Calc_AGA8_Zd = Calc_AGA8_Zd + (FN(55) + FN(56)) * DZ8 * (8.0 - 2.0 * DZ2) * DEXP2
        Calc_AGA8_Zd = Calc_AGA8_Zd + (FN(57) + FN(58)) * DZ9 * (9.0 - 2.0 * DZ2) * DEXP2

    End Function

    ''' <summary>
    ''' Returns the mixture value used in the G factor: Σx_i·G_i plus the cross sum over i&lt;j of
    ''' x_i·x_j·(G_STAR − 1)·(G_i + G_j). For 0.9 methane and 0.1 CO2 it is 0.0189065 − 0.0032729,
    ''' about 0.01563.
    ''' </summary>
    Function Calc_AGA8_GM(ByRef X() As Single, ByRef G() As Double, ByRef G_STAR(,) As Single) As Double
        'Use Equation (26) from Starling and Savidge Paper
        Dim g_m, r_ij As Double
        Dim I, J As Short

        'Sum of i loop
        g_m = 0.0#
        For I = 1 To 21
            g_m = g_m + X(I) * G(I)
        Next I


        'Sum of j loop
        r_ij = 0.0#

        ' Only pairs above the diagonal are read, and pairs with G_STAR of 1 add nothing.
        For I = 1 To 20
            For J = I + 1 To 21
                r_ij = r_ij + X(I) * X(J) * (G_STAR(I, J) - 1.0F) * (G(I) + G(J))
            Next J
        Next I

        g_m = g_m + r_ij

        Calc_AGA8_GM = g_m

    End Function

    ''' <summary>
    ''' Fills the same arrays with the same values as Set_AGA8_Char_Parm, slot for slot.
    ''' </summary>
    Sub Set_AGA8_Char_Parm_REV1(ByRef E() As Double, ByRef F() As Double, ByRef G() As Double, ByRef K() As Double _
                       , ByRef M() As Double, ByRef Q() As Double, ByRef S() As Double, ByRef W() As Double)

        E(1) = 151.3183             'Methane            CH4
        E(2) = 99.73778             'Nitrogen           N2
        E(3) = 241.9606             'Carbon Dioxide     CO2
        E(4) = 244.1667             'Ethane             C2H6
        E(5) = 298.1183             'Propane            C3H8
        E(6) = 514.0156             'Water              H2O
        E(7) = 296.355              'Hydrogen Sulfide   H2S
        E(8) = 26.95794             'Hydrogen           H2
        E(9) = 105.5348             'Carbon Monoxide    CO
        E(10) = 122.7667            'Oxygen             O2
        E(11) = 324.0689            'Isobutane          iC4H10
        E(12) = 337.6389            'n-Butane           nC4H10
        E(13) = 365.5999            'Isopentane         iC5H12
        E(14) = 370.6823            'n-Pentane          nC5H12
        E(15) = 402.636293          'n-Hexane           nC6H14
        E(16) = 427.72263           'n-Heptane          nC7H16
        E(17) = 450.325022          'n-Octane           nC8H18
        E(18) = 470.840891          'n-Nonane           nC9H20
        E(19) = 489.558373          'n-Decane           nC10H22
        E(20) = 2.610111            'Helium             He
        E(21) = 119.6299            'Argon              Ar

        F(8) = 1.0#                 'Hydrogen           H2

        G(1) = 0#                   'Methane            CH4
        G(2) = 0.027815             'Nitrogen           N2
        G(3) = 0.189065             'Carbon Dioxide     CO2
        G(4) = 0.0793               'Ethane             C2H6
        G(5) = 0.141239             'Propane            C3H8
        G(6) = 0.3325               'Water              H2O
        G(7) = 0.0885               'Hydrogen Sulfide   H2S
        G(8) = 0.034369             'Hydrogen           H2
        G(9) = 0.038953             'Carbon Monoxide    CO
        G(10) = 0.021               'Oxygen             O2
        G(11) = 0.256692            'Isobutane          iC4H10
        G(12) = 0.281835            'n-Butane           nC4H10
        G(13) = 0.332267            'Isopentane         iC5H12
        G(14) = 0.366911            'n-Pentane          nC5H12
        G(15) = 0.289731            'n-Hexane           nC6H14
        G(16) = 0.337542            'n-Heptane          nC7H16
        G(17) = 0.383381            'n-Octane           nC8H18
        G(18) = 0.427354            'n-Nonane           nC9H20
        G(19) = 0.469659            'n-Decane           nC10H22

        K(1) = 0.4619255            'Methane            CH4
        K(2) = 0.4479153            'Nitrogen           N2
        K(3) = 0.4557489            'Carbon Dioxide     CO2
        K(4) = 0.5279209            'Ethane             C2H6
        K(5) = 0.583749             'Propane            C3H8
        K(6) = 0.3825868            'Water              H2O
        K(7) = 0.4618263            'Hydrogen Sulfide   H2S
        K(8) = 0.3514916            'Hydrogen           H2
        K(9) = 0.4533894            'Carbon Monoxide    CO
        K(10) = 0.4186954           'Oxygen             O2
        K(11) = 0.6406937           'Isobutane          iC4H10
        K(12) = 0.6341423           'n-Butane           nC4H10
        K(13) = 0.6738577           'Isopentane         iC5H12
        K(14) = 0.6798307           'n-Pentane          nC5H12
        K(15) = 0.7175118           'n-Hexane           nC6H14
        K(16) = 0.7525189           'n-Heptane          nC7H16
        K(17) = 0.784955            'n-Octane           nC8H18
        K(18) = 0.8152731           'n-Nonane           nC9H20
        K(19) = 0.8437826           'n-Decane           nC10H22
        K(20) = 0.3589888           'Helium             He
        K(21) = 0.4216551           'Argon              Ar

        M(1) = 16.043               'Methane            CH4
        M(2) = 28.0135              'Nitrogen           N2
        M(3) = 44.01                'Carbon Dioxide     CO2
        M(4) = 30.07                'Ethane             C2H6
        M(5) = 44.097               'Propane            C3H8
        M(6) = 18.0153              'Water              H2O
        M(7) = 34.082               'Hydrogen Sulfide   H2S
        M(8) = 2.0159               'Hydrogen           H2
        M(9) = 28.01                'Carbon Monoxide    CO
        M(10) = 31.9988             'Oxygen             O2
        M(11) = 58.123              'Isobutane          iC4H10
        M(12) = 58.123              'n-Butane           nC4H10
        M(13) = 72.15               'Isopentane         iC5H12
        M(14) = 72.15               'n-Pentane          nC5H12
        M(15) = 86.177              'n-Hexane           nC6H14
        M(16) = 100.204             'n-Heptane          nC7H16
        M(17) = 114.231             'n-Octane           nC8H18
        M(18) = 128.258             'n-Nonane           nC9H20
        M(19) = 142.285             'n-Decane           nC10H22
        M(20) = 4.0026              'Helium             He
        M(21) = 39.948              'Argon              Ar

        Q(3) = 0.69                   'CO2
        Q(6) = 1.06775                'H2O
        Q(7) = 0.633276               'H2S

        S(6) = 1.5822                'H2O
        S(7) = 0.39                  'H2S

        W(6) = 1.0#                  'H2O

    End Sub

    ''' <summary>
    ''' Fills only the M values, identical to those from Set_AGA8_Char_Parm, in the same 1 to 21
    ''' order.
    ''' </summary>
    Sub Set_AGA8_MW(ByRef M() As Double)
        M(1) = 16.043               'Methane            CH4
        M(2) = 28.0135              'Nitrogen           N2
        M(3) = 44.01                'Carbon Dioxide     CO2
        M(4) = 30.07                'Ethane             C2H6
        M(5) = 44.097               'Propane            C3H8
        M(6) = 18.0153              'Water              H2O
        M(7) = 34.082               'Hydrogen Sulfide   H2S
        M(8) = 2.0159               'Hydrogen           H2
        M(9) = 28.01                'Carbon Monoxide    CO
        M(10) = 31.9988             'Oxygen             O2
        M(11) = 58.123              'Isobutane          iC4H10
        M(12) = 58.123              'n-Butane           nC4H10
        M(13) = 72.15               'Isopentane         iC5H12
        M(14) = 72.15               'n-Pentane          nC5H12
        M(15) = 86.177              'n-Hexane           nC6H14
        M(16) = 100.204             'n-Heptane          nC7H16
        M(17) = 114.231             'n-Octane           nC8H18
        M(18) = 128.258             'n-Nonane           nC9H20
        M(19) = 142.285             'n-Decane           nC10H22
        M(20) = 4.0026              'Helium             He
        M(21) = 39.948              'Argon              Ar

    End Sub

    ''' <summary>
    ''' Performs the same calculation as Calc_AGA_8_92_Detail, but takes the composition in PP in
    ''' the file's slot order. PP values are used as fractions with no division by 100, and there is
    ''' no file read, message box or verbose flag. Its range checks are tighter, and error exits
    ''' again leave ROE at 0.
    ''' </summary>
    Function Calc_AGA_8_92_Detail_Temp_PP_Ver(ByRef PF As Single, ByRef TF As Single, ByRef PP() As Single, ByRef ROE As Single _
                , ByRef CK_OK As Short) As Double

        Dim Z_MOLAR, R_MOLAR, SUM_XA As Double
        Dim TK, P_MPA As Single
        Dim i As Short

        Dim E(23), F(23), G(23), K(23), M(23), Q(23), S(23), W(23) As Double

        Dim X(23), E_STAR(23, 23), G_STAR(23, 23), K_IJ(23, 23), U_IJ(23, 23) As Single
        Dim AN(58) As Double
        Dim BN(58), CN(58), FN(58), GN(58), KN(58), QN(58), SN(58), WN(58) As Short
        Dim UN(58) As Single
        Dim C_STAR(58) As Double
        Dim Z_MOLAR_DETAIL As Double

        ROE = 0
        Calc_AGA_8_92_Detail_Temp_PP_Ver = 1.0#

        Call Set_App_Wait(-1)

        ' PP must already hold fractions: a PP(16) of 0.12 propane passes, while 12 would fail
        ' with -107.
        X(1) = PP(11)       'Methane
        X(2) = PP(12)       'Nitrogen
        X(3) = PP(4)        'Carbon Dioxide
        X(4) = PP(5)        'Ethane
        X(5) = PP(16)       'Propane
        X(6) = PP(23)       'Water
        X(7) = PP(22)       'Hydrogen Sulfide
        X(8) = PP(10)       'Hydrogen
        X(9) = PP(3)        'Carbon Monoxide
        X(10) = PP(13)      'Oxygen
        X(11) = PP(1)       'i-Butane
        X(12) = PP(2)       'n-Butane
        X(13) = PP(14)      'i-Pentane
        X(14) = PP(15)      'n-Pentane
        X(15) = PP(9)       'n-Hexane
        X(16) = PP(8)       'n-Heptane
        X(17) = PP(18)      'n-Octane
        X(18) = PP(19)      'n-Nonane
        X(19) = PP(20)      'n-Decane
        X(20) = PP(7)       'Helium
        X(21) = PP(21)      'Argon

        If CK_OK Then
            If X(5) > 0.12 Then
                Calc_AGA_8_92_Detail_Temp_PP_Ver = -107.0#
                GoTo Exit_Sub_NOW
            End If

            If X(11) + X(12) > 0.06 Then
                Calc_AGA_8_92_Detail_Temp_PP_Ver = -109.0#
                GoTo Exit_Sub_NOW
            End If
            If X(13) + X(14) > 0.04 Then
                Calc_AGA_8_92_Detail_Temp_PP_Ver = -111.0#
                GoTo Exit_Sub_NOW
            End If

            If X(20) > 0.03 Then
                Calc_AGA_8_92_Detail_Temp_PP_Ver = -106.0#
                GoTo Exit_Sub_NOW
            End If

            If X(9) > 0.03 Then
                Calc_AGA_8_92_Detail_Temp_PP_Ver = -104.0#
                GoTo Exit_Sub_NOW
            End If

            If X(21) > 0.01 Then
                Calc_AGA_8_92_Detail_Temp_PP_Ver = -115.0#
                GoTo Exit_Sub_NOW
            End If

            If X(10) > 0.21 Then
                Calc_AGA_8_92_Detail_Temp_PP_Ver = -116.0#
                GoTo Exit_Sub_NOW
            End If

            ' PP(0) is not copied into X; an exact 1 there yields -117.
            If PP(0) = 1 Then
                Calc_AGA_8_92_Detail_Temp_PP_Ver = -117.0#
                GoTo Exit_Sub_NOW
            End If
        End If

        Set_AGA8_Bin_Parm(E_STAR, G_STAR, K_IJ, U_IJ)
        Set_AGA8_Char_Parm(E, F, G, K, M, Q, S, W)
        Set_AGA8_State_Parm(AN, BN, CN, FN, GN, KN, QN, SN, UN, WN)

        TK = CDbl(TF) / 1.8
        If CK_OK Then
            ' A narrower temperature window than the file-based function: above 175 K and at most
            ' 477 K.
            If TK <= 175 Or TK > 477 Then
                Calc_AGA_8_92_Detail_Temp_PP_Ver = -100.0#
                GoTo Exit_Sub_NOW
            End If
        End If


        P_MPA = CDbl(PF) * 0.006894757
        If CK_OK Then
            ' Unlike the file-based function, this rejects zero pressure, and it caps pressure at
            ' 137 MPa.
            If P_MPA <= 0 Or P_MPA > 137 Then
                Calc_AGA_8_92_Detail_Temp_PP_Ver = -101.0#
                GoTo Exit_Sub_NOW
            End If
        End If

        SUM_XA = Calc_AGA8_Detail_B(TK, X, E, F, G, K, Q, S, W, E_STAR, G_STAR, AN, FN, GN _
                         , QN, SN, WN, UN)

        Call Calc_AGA8_C_Star(X, E, Q, G, G_STAR, C_STAR, U_IJ _
            , AN, FN, GN, QN, UN, CK_OK)

        ' As in the file-based function, a nonzero APP_CANCEL leaves the result at 1, and the
        ' density below is then the ideal-gas value.
        If APP_CANCEL Then
            Calc_AGA_8_92_Detail_Temp_PP_Ver = 1.0#
        Else
            R_MOLAR = Calc_AGA8_KM(X, K, K_IJ)
            If R_MOLAR = 0# Then
                Calc_AGA_8_92_Detail_Temp_PP_Ver = -103.0#
                GoTo Exit_Sub_NOW
            End If

            Z_MOLAR_DETAIL = Calc_AGA8_MOLAR_D(P_MPA, TK, R_MOLAR, SUM_XA, C_STAR, BN, CN, KN, UN)

            Z_MOLAR = R_MOLAR * Z_MOLAR_DETAIL

            'Pressure Mulitplier factor

            Dim PMF1, PMF2 As Double

            PMF1 = 0.0#
            For i = 13 To 18
                PMF1 = PMF1 + C_STAR(i) * TK ^ -UN(i)
            Next i

            PMF2 = 0.0#
            For i = 13 To 58
                PMF2 = PMF2 + C_STAR(i) * TK ^ -UN(i) * (BN(i) - (CN(i) * KN(i) * Z_MOLAR ^ KN(i))) * Z_MOLAR ^ BN(i) * Math.Exp(-CN(i) * Z_MOLAR ^ KN(i))
            Next i

            ' Z = 1 + B·D − ρ·PMF1 + PMF2, evaluated at the density returned by Calc_AGA8_MOLAR_D.
            Calc_AGA_8_92_Detail_Temp_PP_Ver = 1.0# + Z_MOLAR * SUM_XA / R_MOLAR - Z_MOLAR * PMF1 + PMF2
        End If

        Dim SUM_XGC As Double
        SUM_XGC = 0.0#
        For i = 1 To 21
            SUM_XGC = SUM_XGC + X(i) * M(i)
        Next i

        ROE = SUM_XGC * P_MPA / (Calc_AGA_8_92_Detail_Temp_PP_Ver * R_UNIV_AGA * TK)
        ' ROE keeps the US-unit value computed from PF, TF and R_UNIV_AGA_US.
        ROE = SUM_XGC * PF / (Calc_AGA_8_92_Detail_Temp_PP_Ver * R_UNIV_AGA_US * TF)

Exit_Sub_NOW:
        Call Set_App_Wait(0)

    End Function

End Module
