Partial Module FNCT_GERG_08

    ''' <summary>
    ''' Written by Calc_GERG_08_Z on each successful call and kept after it returns, so it always
    ''' holds the value from the last successful calculation.
    ''' </summary>
    Private DELTA As Double
    ''' <summary>
    ''' Like DELTA, set by Calc_GERG_08_Z and left at the last successful call's value between
    ''' calls.
    ''' </summary>
    Private TAU As Double
    Friend D_0 As Double
    Private D_C(21) As Decimal
    Private T_C(21) As Decimal

    Private N_IK0(23, 7) As Decimal       'coefficients, exponents of ideal gas function 
    Private THETA_4(23) As Decimal             'coefficients, exponents of ideal gas function 
    Private THETA_5(23) As Decimal             'coefficients, exponents of ideal gas function 
    Private THETA_6(23) As Decimal             'coefficients, exponents of ideal gas function 
    Private THETA_7(23) As Decimal             'coefficients, exponents of ideal gas function 

    Private N_IK(21, 24) As Decimal       'coefficients, residual fluid (i=1:18, k=1:7 or i=1:12,k=8:12)
    Private C_IK(21, 24) As Short         'exponents, residual fluid (i=1:18, k=1:7 or i=1:12,k=8:12)
    Private D_IK(21, 24) As Short         'exponents, residual fluid (i=1:18, k=1:7 or i=1:12,k=8:12)
    Private T_IK(21, 24) As Decimal       'exponents, residual fluid (i=1:18, k=1:7 or i=1:12,k=8:12)

    Private D_IJK(21, 21, 12) As Short                'exponent, residual fluid
    Private T_IJK(21, 21, 12) As Decimal              'exponent, residual fluid
    Private N_IJK(21, 21, 12) As Decimal              'coefficient, residual fluid

    Private ETA(21, 21, 12) As Double                'exponent, critical enhancement
    Private EPS(21, 21, 12) As Double                'exponent, critical enhancement
    Private BTA(21, 21, 12) As Double                'exponent, critical enhancement
    Private GMA(21, 21, 12) As Double                'exponent, critical enhancement

    Private F_IJ(21, 21) As Decimal
    Private B_V(21, 21) As Decimal
    Private G_V(21, 21) As Decimal
    Private B_T(21, 21) As Decimal
    Private G_T(21, 21) As Decimal

    ''' <summary>
    ''' Calc_GERG_08_Z weights entries 1 to 21 by the composition fractions to build cMW, so entries
    ''' 0, 22 and 23 never enter that sum.
    ''' </summary>
    Private BIGM(23) As Decimal

    ''' <summary>
    ''' Both gas constants are Decimal, so the RSTAROVERR ratio, about 1.0000045703, is computed at
    ''' compile time in Decimal rather than in floating point.
    ''' </summary>
    Public Const R_UNIV_GERG_08 As Decimal = 8.314472D
    Public Const R_STAR As Decimal = 8.31451D   ' J/(mol * K)
    Private Const RSTAROVERR As Decimal = (R_STAR / R_UNIV_GERG_08)
    ''' <summary>
    ''' Temperature offset that Set_GERG_08_Ideal_Parm adds and removes when it rescales column 2 of
    ''' N_IK0.
    ''' </summary>
    Private Const T_0 As Decimal = 298.15D
    Private Const P_0 As Decimal = 101.325D

    ''' <summary>
    ''' Returns the compressibility factor, or -1 when the gas property file cannot be read; RHO is
    ''' written back through ByRef and stays 0 on that failure path.
    ''' </summary>
    Public Function Calc_GERG_08_Z(ByRef PF As Single, ByRef TF As Single, ByRef PRP As String, ByRef RHO As Single _
                                   , ByRef CK_OK As Short, ByRef verbose As Short) As Double

        Dim I As Short
        Dim PRPDIR As String = ""

        Dim M As Single
        Dim M_GAS(23) As Single

        Dim TC As Single
        Dim TCKMETHOD As String = ""

        Dim DC As Single
        Dim DCKMETHOD As String = ""

        Dim DMETHOD As Short

        Dim SG As Single
        Dim GC As Single

        Dim MU_GAS As Single

        Dim DIAM As Single
        Dim VELOS As Single

        Dim X_GAS(22) As Decimal

        RHO = 0.0#
        Dim C_m As Double
        Dim cALC_GERG_08_molar_density As Double
        Dim cREDUCING_DENSITY As Double
        Dim cALC_GERG_08_REDUCING_TEMP As Double
        ' Every path below overwrites this starting value, so the function never returns 1 from
        ' here.
        C_m = 1.0#

        ' A zero result from Get_GP marks a read failure, and M_GAS is only used on the other
        ' branch.
        If FNCT_GP.Get_GP(0, PRP, M_GAS, M, PRPDIR, TC, TCKMETHOD, DC, DMETHOD, SG, 1) = 0 Then
            ' verbose is ByRef, so after the message the caller's variable holds -1.
            If verbose Then MsgBox("Error Reading Gas Properties File " & PRP & ".", MsgBoxStyle.Critical, "LantaNia Error...") : verbose = -1
            C_m = -1
            '+++ Gas Property Files have another header but have the same data structure as Composition Files
        Else
            ' The wait state set here is cleared after the If block, so the clearing call also
            ' runs on the error branch, where it was never set.
            Call FNCT_APP.Set_App_Wait(-1)
            ' Scales all 24 entries by 1/100 before conversion, so an entry of 85 becomes 0.85.
            For I = 0 To 23
                M_GAS(I) = M_GAS(I) / 100.0#
            Next I
            ' X_GAS, filled from the scaled M_GAS, supplies the composition for the reducing
            ' functions and the molar mass sum below.
            Call FNCT_AGA8_17D.Set_AGA8_17_PP_To_X_17(M_GAS, X_GAS)

            ' Same value as R_UNIV_GERG_08, held as Double so the Z and density arithmetic stays
            ' in Double.
            Const CONST_R As Double = 8.314472
            ' The division has no offset, so the result is kelvin only when TF is an absolute
            ' (Rankine) temperature; 540 gives 300.
            Dim TK As Double = TF / 1.8
            ' The divisor is psi per kPa, so 14.503774 gives 100 and Pa holds kilopascals, on the
            ' same scale as P_0.
            Dim Pa As Double = PF / 0.14503774389728313

            ' All the table setters run on every call, and all of them come before the reducing
            ' and density calculations below.
            Call Set_N_Single()
            Call Set_C_Single()
            Call Set_D_Single()
            Call Set_T_Single()
            Call Set_Binary_Alpha()
            Call Set_Binary_Greek()
            Call Set_Binary_Reducing_D()
            Call Set_Binary_Reducing_T()
            Call Set_Critical_Values()
            Call Set_M_Values_GERG_08(BIGM)

            ' Both reducing values take only X_GAS, so they depend on composition alone and not on
            ' pressure or temperature.
            cREDUCING_DENSITY = Calc_Reducing_D(X_GAS)
            cALC_GERG_08_REDUCING_TEMP = Calc_Reducing_T(X_GAS)
            ' A reducing temperature of 200 with TK of 300 gives TAU = 0.6667; TAU is stored
            ' before the density solve runs.
            TAU = cALC_GERG_08_REDUCING_TEMP / TK
            cALC_GERG_08_molar_density = Calc_GERG_08_Molar_D(Pa, TK, X_GAS, cALC_GERG_08_REDUCING_TEMP, cREDUCING_DENSITY)
            ' Kept in the module field for after the call; this function does not read DELTA
            ' again.
            DELTA = cALC_GERG_08_molar_density * cREDUCING_DENSITY
            ' Z = P/(ρRT): with Pa 100 and TK 300, R times TK is 2494.34, so a molar density of
            ' 0.040091 gives C_m = 1 and a larger density gives C_m below 1.
            C_m = Pa / (cALC_GERG_08_molar_density * CONST_R * TK)
            Dim cMW As Double = 0
            ' Only components 1 to 21 enter the molar mass, and the Decimal products are
            ' accumulated into a Double.
            For I = 1 To 21
                cMW = cMW + X_GAS(I) * BIGM(I)
            Next
            ' C_m was built from the same Pa, R and TK, so this reduces to cMW times the molar
            ' density from the solver; the next line scales it by the factor Calc_Fact returns for
            ' a density in KGM/M3.
            RHO = cMW * Pa / (C_m * CONST_R * TK)
            RHO = RHO * FNCT_CALCFACT.Calc_Fact("DENSITY", "KGM/M3", 0)

        End If
        Call FNCT_APP.Set_App_Wait(0)
        Return C_m
    End Function

    ''' <summary>
    ''' Every literal is reassigned before the rescaling loop, so calling this again resets the
    ''' table and does not apply the rescale twice.
    ''' </summary>
    Friend Sub Set_GERG_08_Ideal_Parm()

        ' Each component block sets columns 1 to 7 of its row, and column 2 is the only column
        ' changed afterwards.
        N_IK0(1, 1) = 29.83843397D
        N_IK0(1, 2) = -15999.69151D
        N_IK0(1, 3) = 4.00088D
        N_IK0(1, 4) = 0.76315D
        N_IK0(1, 5) = 0.0046D
        N_IK0(1, 6) = 8.74432D
        N_IK0(1, 7) = -4.46921D


        N_IK0(2, 1) = 17.56770785D
        N_IK0(2, 2) = -2801.729072D
        N_IK0(2, 3) = 3.50031D
        N_IK0(2, 4) = 0.13732D
        N_IK0(2, 5) = -0.1466D
        N_IK0(2, 6) = 0.90066D
        N_IK0(2, 7) = 0.0D


        N_IK0(3, 1) = 20.65844696D
        N_IK0(3, 2) = -4902.171516D
        N_IK0(3, 3) = 3.50002D
        N_IK0(3, 4) = 2.04452D
        N_IK0(3, 5) = -1.06044D
        N_IK0(3, 6) = 2.03366D
        N_IK0(3, 7) = 0.01393D


        N_IK0(4, 1) = 36.73005938D
        N_IK0(4, 2) = -23639.65301D
        N_IK0(4, 3) = 4.00263D
        N_IK0(4, 4) = 4.33939D
        N_IK0(4, 5) = 1.23722D
        N_IK0(4, 6) = 13.1974D
        N_IK0(4, 7) = -6.01989D


        N_IK0(5, 1) = 44.70909619D
        N_IK0(5, 2) = -31236.63551D
        N_IK0(5, 3) = 4.02939D
        N_IK0(5, 4) = 6.60569D
        N_IK0(5, 5) = 3.197D
        N_IK0(5, 6) = 19.1921D
        N_IK0(5, 7) = -8.37267D


        N_IK0(6, 1) = 34.30180349D
        N_IK0(6, 2) = -38525.50276D
        N_IK0(6, 3) = 4.06714D
        N_IK0(6, 4) = 8.97575D
        N_IK0(6, 5) = 5.25156D
        N_IK0(6, 6) = 25.1423D
        N_IK0(6, 7) = 16.1388D


        N_IK0(7, 1) = 36.53237783D
        N_IK0(7, 2) = -38957.80933D
        N_IK0(7, 3) = 4.33944D
        N_IK0(7, 4) = 9.44893D
        N_IK0(7, 5) = 6.89406D
        N_IK0(7, 6) = 24.4618D
        N_IK0(7, 7) = 14.7824D


        N_IK0(8, 1) = 43.17218626D
        N_IK0(8, 2) = -51198.30946D
        N_IK0(8, 3) = 4D
        N_IK0(8, 4) = 11.7618D
        N_IK0(8, 5) = 20.1101D
        N_IK0(8, 6) = 33.1688D
        N_IK0(8, 7) = 0.0D


        N_IK0(9, 1) = 42.67837089D
        N_IK0(9, 2) = -45215.83D
        N_IK0(9, 3) = 4D
        N_IK0(9, 4) = 8.95043D
        N_IK0(9, 5) = 21.836D
        N_IK0(9, 6) = 33.4032D
        N_IK0(9, 7) = 0.0D


        N_IK0(10, 1) = 46.99717188D
        N_IK0(10, 2) = -52746.83318D
        N_IK0(10, 3) = 4D
        N_IK0(10, 4) = 11.6977D
        N_IK0(10, 5) = 26.8142D
        N_IK0(10, 6) = 38.6164D
        N_IK0(10, 7) = 0.0D


        N_IK0(11, 1) = 52.07631631D
        N_IK0(11, 2) = -57104.81056D
        N_IK0(11, 3) = 4D
        N_IK0(11, 4) = 13.7266D
        N_IK0(11, 5) = 30.4707D
        N_IK0(11, 6) = 43.5561D
        N_IK0(11, 7) = 0.0D


        N_IK0(12, 1) = 57.25830934D
        N_IK0(12, 2) = -60546.76385D
        N_IK0(12, 3) = 4D
        N_IK0(12, 4) = 15.6865D
        N_IK0(12, 5) = 33.8029D
        N_IK0(12, 6) = 48.1731D
        N_IK0(12, 7) = 0.0D


        N_IK0(13, 1) = 62.09646901D
        N_IK0(13, 2) = -66600.12837D
        N_IK0(13, 3) = 4D
        N_IK0(13, 4) = 18.0241D
        N_IK0(13, 5) = 38.1235D
        N_IK0(13, 6) = 53.3415D
        N_IK0(13, 7) = 0.0D


        N_IK0(14, 1) = 65.93909154D
        N_IK0(14, 2) = -74131.45483D
        N_IK0(14, 3) = 4D
        N_IK0(14, 4) = 21.0069D
        N_IK0(14, 5) = 43.4931D
        N_IK0(14, 6) = 58.3657D
        N_IK0(14, 7) = 0.0D


        N_IK0(15, 1) = 13.07520288D
        N_IK0(15, 2) = -5836.943696D
        N_IK0(15, 3) = 2.47906D
        N_IK0(15, 4) = 0.95806D
        N_IK0(15, 5) = 0.45444D
        N_IK0(15, 6) = 1.56039D
        N_IK0(15, 7) = -1.3756D


        N_IK0(16, 1) = 16.8017173D
        N_IK0(16, 2) = -2318.32269D
        N_IK0(16, 3) = 3.50146D
        N_IK0(16, 4) = 1.07558D
        N_IK0(16, 5) = 1.01334D
        N_IK0(16, 6) = 0.0D
        N_IK0(16, 7) = 0.0D


        N_IK0(17, 1) = 17.45786899D
        N_IK0(17, 2) = -2635.244116D
        N_IK0(17, 3) = 3.50055D
        N_IK0(17, 4) = 1.02865D
        N_IK0(17, 5) = 0.00493D
        N_IK0(17, 6) = 0.0D
        N_IK0(17, 7) = 0.0D


        N_IK0(18, 1) = 21.57882705D
        N_IK0(18, 2) = -7766.733078D
        N_IK0(18, 3) = 4.00392D
        N_IK0(18, 4) = 0.01059D
        N_IK0(18, 5) = 0.98763D
        N_IK0(18, 6) = 3.06904D
        N_IK0(18, 7) = 0.0D


        N_IK0(19, 1) = 21.5830944D
        N_IK0(19, 2) = -6069.035869D
        N_IK0(19, 3) = 4D
        N_IK0(19, 4) = 3.11942D
        N_IK0(19, 5) = 1.00243D
        N_IK0(19, 6) = 0.0D
        N_IK0(19, 7) = 0.0D


        ' Rows 20 and 21 hold identical values, with columns 4 to 7 zero.
        N_IK0(20, 1) = 10.04639507D
        N_IK0(20, 2) = -745.375D
        N_IK0(20, 3) = 2.5D
        N_IK0(20, 4) = 0.0D
        N_IK0(20, 5) = 0.0D
        N_IK0(20, 6) = 0.0D
        N_IK0(20, 7) = 0.0D


        N_IK0(21, 1) = 10.04639507D
        N_IK0(21, 2) = -745.375D
        N_IK0(21, 3) = 2.5D
        N_IK0(21, 4) = 0.0D
        N_IK0(21, 5) = 0.0D
        N_IK0(21, 6) = 0.0D
        N_IK0(21, 7) = 0.0D


        ' Wherever N_IK0 column 6 or 7 is zero, the matching THETA_6 or THETA_7 is zero too, as
        ' rows 2, 8 to 14 and 16 to 21 show.
        THETA_4(1) = 820.659D
        THETA_5(1) = 178.41D
        THETA_6(1) = 1062.82D
        THETA_7(1) = 1090.53D


        THETA_4(2) = 662.738D
        THETA_5(2) = 680.562D
        THETA_6(2) = 1740.06D
        THETA_7(2) = 0.0D


        THETA_4(3) = 919.306D
        THETA_5(3) = 865.07D
        THETA_6(3) = 483.553D
        THETA_7(3) = 341.109D


        THETA_4(4) = 559.314D
        THETA_5(4) = 223.284D
        THETA_6(4) = 1031.38D
        THETA_7(4) = 1071.29D


        THETA_4(5) = 479.856D
        THETA_5(5) = 200.893D
        THETA_6(5) = 955.312D
        THETA_7(5) = 1027.29D


        THETA_4(6) = 438.27D
        THETA_5(6) = 198.018D
        THETA_6(6) = 1905.02D
        THETA_7(6) = 893.765D


        THETA_4(7) = 468.27D
        THETA_5(7) = 183.636D
        THETA_6(7) = 1914.1D
        THETA_7(7) = 903.185D


        THETA_4(8) = 292.503D
        THETA_5(8) = 910.237D
        THETA_6(8) = 1919.37D
        THETA_7(8) = 0.0D


        THETA_4(9) = 178.67D
        THETA_5(9) = 840.538D
        THETA_6(9) = 1774.25D
        THETA_7(9) = 0.0D


        THETA_4(10) = 182.326D
        THETA_5(10) = 859.207D
        THETA_6(10) = 1826.59D
        THETA_7(10) = 0.0D


        THETA_4(11) = 169.789D
        THETA_5(11) = 836.195D
        THETA_6(11) = 1760.46D
        THETA_7(11) = 0.0D


        THETA_4(12) = 158.922D
        THETA_5(12) = 815.064D
        THETA_6(12) = 1693.07D
        THETA_7(12) = 0.0D


        THETA_4(13) = 156.854D
        THETA_5(13) = 814.882D
        THETA_6(13) = 1693.79D
        THETA_7(13) = 0.0D


        THETA_4(14) = 164.947D
        THETA_5(14) = 836.264D
        THETA_6(14) = 1750.24D
        THETA_7(14) = 0.0D


        THETA_4(15) = 228.734D
        THETA_5(15) = 326.843D
        THETA_6(15) = 1651.71D
        THETA_7(15) = 1671.69D


        THETA_4(16) = 2235.71D
        THETA_5(16) = 1116.69D
        THETA_6(16) = 0.0D
        THETA_7(16) = 0.0D


        THETA_4(17) = 1550.45D
        THETA_5(17) = 704.525D
        THETA_6(17) = 0.0D
        THETA_7(17) = 0.0D


        THETA_4(18) = 268.795D
        THETA_5(18) = 1141.41D
        THETA_6(18) = 2507.37D
        THETA_7(18) = 0.0D

        THETA_4(19) = 1833.63D
        THETA_5(19) = 847.181D
        THETA_6(19) = 0.0D
        THETA_7(19) = 0.0D


        THETA_4(20) = 0.0D
        THETA_5(20) = 0.0D
        THETA_6(20) = 0.0D
        THETA_7(20) = 0.0D

        THETA_4(21) = 0.0D
        THETA_5(21) = 0.0D
        THETA_6(21) = 0.0D
        THETA_7(21) = 0.0D


        ' Column 2 is shifted by T_0, scaled by R_STAR / R_UNIV_GERG_08 (the value of RSTAROVERR),
        ' then shifted back; row 20's -745.375 becomes -447.225, then about -447.227044, then
        ' about -745.377044.
        Dim I As Short
        For I = 1 To 21
            N_IK0(I, 2) = N_IK0(I, 2) + T_0
            N_IK0(I, 2) = (R_STAR / R_UNIV_GERG_08) * N_IK0(I, 2)
            N_IK0(I, 2) = N_IK0(I, 2) - T_0
        Next I

    End Sub

End Module
