Option Strict On
Option Explicit On
Partial Module FNCT_GERG_08

#Region "GERG-08 Property Calculations"
    'THIS FUNCTION WILL CALCULATE THE SPEED OF SOUND EQUATION OF STATE GERG-08 (10/01/17)
    Public Function Calc_GERG_08_Speed_Of_Sound(ByRef PF As Single, ByRef TF As Single, ByRef ZF As Single, ByRef PATM As Single, ByRef GP As FNCT_PROP.BASE_PROP, ByRef DETAIL As String, ByRef CK_OK As Short, ByRef verbose As Short) As Double
        ' Returns the speed of sound in the user's velocity unit, or -1 when the gas property file
        ' cannot be read. DETAIL is replaced, not appended to, with the intermediate results.
        Dim i As Short 'Index
        Const R_UNIV As Double = 8.314472 'Universal Gas Constant - J/mol-K
        Dim KAPPA As Double
        Dim T As Double 'Temperature - K
        Dim P As Double 'Pressure - kPa
        Dim Z As Double 'Compresibility Factor
        Dim VS As Double 'Speed Of Sound - m/s
        Dim CV As Double 'Heat Capacity - J/mol-K
        Dim CP As Double 'Heat Capacity - J/mol-K
        Dim DM As Double 'Molar Density - moles/dm^3
        Dim DR As Double 'Reducing Function For D
        Dim TR As Double 'Reducing Function For T
        Dim ALPHA1 As Double 'Alpha-1 Value
        Dim CTMP As String
        Dim CMT As String
        Dim CALC_MSG As String
        Dim CTMP2 As String
        Dim VS_FACT As Double
        Dim GC(23) As Single 'Mol Percent Gas Composition As Entered
        Dim XG_17(21) As Decimal 'Mol Fracttion Values
        Dim SG As Single 'Specific Gravity
        Dim RO As Single 'Gas Density
        Dim VIS As Single 'Absolute Viscosity
        Dim TOP_ROW As Short
        Dim BOT_ROW As Single
        Dim ALL_ROWS As Short
        Dim MW_G As Double
        Const CALC_ITEM As Short = 1 'Flag for Speed Of Sound

        CTMP = ""
        CMT = ""
        CALC_MSG = ""
        CTMP2 = "0.00000000"

        '---------------------------------------------------------------------------------------------------
        'Read Gas Composition File
        If FNCT_GP.Get_GP(0, GP.PRP, GC, SG, CMT, RO, CTMP, VIS, TOP_ROW, BOT_ROW, CALC_ITEM) = 0 Then
            ' verbose is ByRef, so setting it to -1 after the message tells the caller the error
            ' has already been shown.
            If verbose <> 0 Then
                MsgBox("Error Reading Gas Properties File " & GP.PRP & ".", MsgBoxStyle.Critical, "LantaNia Error...")
                verbose = -1
            End If
            ' -1 is the failure marker. The unit conversion at the end skips negative results, so
            ' the marker reaches the caller unchanged.
            Calc_GERG_08_Speed_Of_Sound = -1.0#
        Else
            Calc_GERG_08_Speed_Of_Sound = 0.0#

            'Initialize
            MW_G = 0.0#
            ALL_ROWS = -1
            ' Set_App_Wait is called with -1 here and with 0 after the End If, so the closing call
            ' runs on both the success and the failure path.
            Call Set_App_Wait(ALL_ROWS)

            ' Converts mole percent to mole fraction for entries 0 to 23, so an entry of 85.0
            ' becomes 0.85.
            For i = 0 To 23
                GC(i) = CSng(GC(i) / 100.0#)
            Next i

            Call Set_AGA8_17_PP_To_X_17(GC, XG_17)
            ' Dividing by 1.8 gives kelvin, so TF must be absolute (Rankine). PF in psi is divided
            ' by psi-per-kPa to give kPa, so 1000 psi becomes about 6894.76 kPa.
            T = TF / 1.8
            P = PF / 0.14503774389728313

            'Set Global Constants
            Call Set_N_Single()
            Call Set_C_Single()
            Call Set_D_Single()
            Call Set_T_Single()
            Call Set_Binary_Alpha()
            Call Set_Binary_Greek()
            Call Set_Binary_Reducing_D()
            Call Set_Binary_Reducing_T()
            Call Set_Critical_Values()
            Call Set_GERG_08_Ideal_Parm()

            Call Set_M_Values_GERG_08(BIGM)

            'Calculate MW
            For i = 1 To 21
                ' Molar mass in g/mol (kg/kmol), summed from mole fraction times component mass.
                ' Each Decimal product is converted to Double term by term.
                MW_G = MW_G + CDbl(XG_17(i) * BIGM(i))
            Next i

            'Calculate Reducing Function
            DR = Calc_Reducing_D(XG_17)
            ' DR and TR must exist before TAU = TR/T and DELTA = DM*DR are formed, and the density
            ' solve takes both. Z = P/(DM*R*T) is dimensionless because mol/dm^3 equals kmol/m^3
            ' and kPa equals kJ/m^3.
            TR = Calc_Reducing_T(XG_17)

            'Calculate Dimensionless Temperature
            TAU = TR / T

            'Calculate Molar Density - Moles/dm^3
            DM = Calc_GERG_08_Molar_D(P, T, XG_17, TR, DR)
            'Calculate Dimensionless Molar Density
            DELTA = DM * DR
            'Calculate Compressibility Factor
            Z = P / (DM * R_UNIV * T)

            'Calculate Cv Ideal
            CV = Calc_GERG_08_Cv(T, XG_17)

            'Calculate Cp Ideal
            CP = Calc_GERG_08_Cp(T, XG_17)

            'Calculate Alpha-1 Constant
            ALPHA1 = Calc_Alpha1(DELTA, TAU, XG_17)
            'Calculate Speed Of Sound - M/Sec
            VS = (1000.0# * R_UNIV * T * ALPHA1 * CP / (MW_G * CV)) ^ 0.5

            'CALC KAPPA
            KAPPA = VS ^ 2.0# * MW_G / (Z * R_UNIV * 1000.0# * T)

            'BUILD RESULT DETAIL
            DETAIL = "  Molar Density = " & Format(DM, CTMP2) & " moles/dm^3" & LINEFEED
            ' The speed of sound above uses w^2 = 1000*R*T*ALPHA1*Cp/(M*Cv); the 1000 turns J/g
            ' into m^2/s^2. KAPPA = w^2*M/(1000*Z*R*T) undoes the same factor.
            DETAIL = DETAIL & "  Molar Mass = " & Format(MW_G, CTMP2) & " kg/kg-mol" & LINEFEED
            DETAIL = DETAIL & "  Compressibility Factor = " & Format(Z, CTMP2) & LINEFEED
            DETAIL = DETAIL & LINEFEED
            ' Dividing by MW_G turns J/(mol*K) into J/(g*K), which is numerically kJ/(kg*K).
            DETAIL = DETAIL & "  Cp (Real Gas) = " & Format(CP / MW_G, CTMP2) & " kJ/kg-K" & LINEFEED
            DETAIL = DETAIL & "  Cv (Real Gas) = " & Format(CV / MW_G, CTMP2) & " kJ/kg-K" & LINEFEED
            DETAIL = DETAIL & LINEFEED
            ' From the two formulas above, Kappa equals ALPHA1*(Cp/Cv)/Z. With ALPHA1 = 1 and Z =
            ' 1 it would equal the ratio printed here.
            DETAIL = DETAIL & "  Specific Heat Ratio (Cp/Cv) = " & Format(CP / CV, "0.000000") & LINEFEED
            DETAIL = DETAIL & "  Isentropic Exponent (Kappa) = " & Format(KAPPA, CTMP2) & LINEFEED
        End If

        'Clear Memory In GC() and XG_17() Arrays
        Try
            ' GC and XG_17 are locals, so dropping them affects only this call. The Catch swallows
            ' any exception.
            GC = Nothing
            XG_17 = Nothing
        Catch e As Exception
        End Try

        'CONVERT TO UNITS
        ALL_ROWS = 0
        Call Set_App_Wait(ALL_ROWS)

        ' VS_FACT converts metres per second to the unit chosen for "VELUS". It is applied only to
        ' non-negative results, so the -1 marker is kept.
        VS_FACT = Calc_Fact("VELUS", "METRES/SEC", 0.0!)
        If Calc_GERG_08_Speed_Of_Sound >= 0.0# Then
            Calc_GERG_08_Speed_Of_Sound = VS * VS_FACT
        End If

    End Function

    'THIS SUBROUTINE DO ALL THERMODYNAMIC PROPOERTIES EXCEPT SPEED OF SOUND USING THE GERG-08 EQUATION OF STATE (10/01/17)
    Public Function Calc_GERG_08_Therm(ByRef ITEM As Short, ByRef PF As Single, ByRef TF As Single, ByRef ZF As Single, ByRef ZB As Single, ByRef ROE As Single, ByRef PATM As Single, ByRef pp() As Single, ByRef HR As Single, ByRef SR As Single, ByRef CV As Single, ByRef CP As Single, ByRef JT As Single, ByRef DETAIL1 As String, ByRef DETAIL2 As String) As Short
        ' Returns ITEM on success, or -4 or -5 when Cv or Cp comes back negative. Results return
        ' through the ByRef arguments, and properties not selected by ITEM are left as they were.
        Dim i As Short
        Const R_UNIV As Double = 8.314472 'J/mol-K
        Dim M As Double
        Dim TTMP As Double
        Dim ALL_ROWS As Short
        Dim P As Double
        Dim MOL_DEN As Double
        Dim M_V As Double
        Dim DR As Double
        Dim TR As Double
        Dim XG_17(22) As Decimal


        Calc_GERG_08_Therm = 0


        Dim ZA As Double            'Compresibility Factor

        M_V = 0.0#

        Dim CTMP As String
        CTMP = ""
        Dim CTMP2 As String
        CTMP2 = "0.000000"

        'Initialize
        Dim N_FLAG As Short
        Dim REV_FLAG As Short
        Dim CV_FLAG As Short
        Dim CP_FLAG As Short
        Dim JT_FLAG As Short
        ' ITEM sets the flags below: 1 is enthalpy, 2 entropy, 3 Cv, 4 Cp, 5 Joule-Thomson, and 99
        ' all five. Any other ITEM computes none of them, yet still fills DETAIL1 and returns
        ' ITEM.
        N_FLAG = 0
        REV_FLAG = 0
        CV_FLAG = 0
        CP_FLAG = 0
        JT_FLAG = 0

        ROE = 0.0#
        ZA = 0.0#
        ALL_ROWS = -1
        Call Set_App_Wait(ALL_ROWS)

        ' pp is ByRef, so the caller's array is divided by 100 in place. At CONTINUE_OUT the
        ' caller's variable is also set to Nothing.
        For i = 1 To 23
            pp(i) = CSng(pp(i) / 100.0#)
        Next i

        'Calulate Mol Fraction For Components Defined In XG_17
        Call Set_AGA8_17_PP_To_X_17(pp, XG_17)

        ' Uses the same conversions as the speed of sound routine: Rankine divided by 1.8 gives
        ' kelvin, and psi is converted to kPa.
        TTMP = TF / 1.8
        P = PF / 0.14503774389728313

        'Set Global Constants
        Call Set_N_Single()
        Call Set_C_Single()
        Call Set_D_Single()
        Call Set_T_Single()
        Call Set_Binary_Alpha()
        Call Set_Binary_Greek()
        Call Set_Binary_Reducing_D()
        Call Set_Binary_Reducing_T()
        Call Set_Critical_Values()
        Call Set_GERG_08_Ideal_Parm()

        Call Set_M_Values_GERG_08(BIGM)

        M = 0.0#
        For i = 1 To 21
            M = M + CDbl(XG_17(i) * BIGM(i))
        Next i

        'Calculate Reducing Function
        DR = Calc_Reducing_D(XG_17)
        ' DR and TR feed TAU, the density solve, DELTA and ZA in exactly that order, matching the
        ' speed of sound routine.
        TR = Calc_Reducing_T(XG_17)

        'Calculate Dimensionless Temperature
        TAU = TR / TTMP

        'Calculate Molar Density - Moles/dm^3
        MOL_DEN = Calc_GERG_08_Molar_D(P, TTMP, XG_17, TR, DR)
        'Calculate Dimensionless Molar Density
        DELTA = MOL_DEN * DR
        'Calculate Compressibility Factor
        ZA = P / (MOL_DEN * R_UNIV * TTMP)

        ' g/mol times mol/dm^3 gives g/dm^3, which equals kg/m^3. For example, 18 g/mol at 5
        ' mol/dm^3 gives 90 kg/m^3.
        ROE = CSng(M * MOL_DEN)
        D_0 = 0.04087399840230441

        Select Case ITEM
            Case 1
                N_FLAG = 1
            Case 2
                REV_FLAG = 1
            Case 3
                CV_FLAG = 1
            Case 4
                CP_FLAG = 1
            Case 5
                JT_FLAG = 1
            Case 99
                N_FLAG = 1
                REV_FLAG = 1
                CV_FLAG = 1
                CP_FLAG = 1
                JT_FLAG = 1
        End Select

        'ENTHALPY
        If N_FLAG <> 0 Then
            M_V = Calc_GERG_08_Enthalpy(TTMP, XG_17, DELTA, TAU, MOL_DEN)
            ' The molar result is divided by M and multiplied by 1000 to put it on a mass basis.
            ' SR below is handled the same way.
            HR = CSng(M_V / M * 1000.0#)
        End If

        'ENTROPY
        If REV_FLAG <> 0 Then
            M_V = Calc_GERG_08_Entropy(TTMP, XG_17, DELTA, TAU, MOL_DEN)
            SR = CSng(M_V / M * 1000.0#)
        End If

        'Cv Ideal (J/mol-K)
        If CV_FLAG <> 0 Then
            M_V = Calc_GERG_08_Cv(TTMP, XG_17)
            ' A negative Cv returns -4 through CONTINUE_OUT, skipping Cp, JT and all DETAIL
            ' output. HR and SR, if already computed, stay set.
            If M_V < 0.0# Then
                Calc_GERG_08_Therm = -4
                GoTo CONTINUE_OUT
            End If
            ' No factor of 1000 is needed here, because J/(mol*K) divided by g/mol is already
            ' kJ/(kg*K).
            CV = CSng(M_V / M)
        End If

        'Cp Ideal (J/mol-K)
        If CP_FLAG <> 0 Then
            M_V = Calc_GERG_08_Cp(TTMP, XG_17)
            If M_V < 0.0# Then
                Calc_GERG_08_Therm = -5
                GoTo CONTINUE_OUT
            End If
            CP = CSng(M_V / M)
        End If

        If JT_FLAG <> 0 Then
            ' Uses the same DELTA, TAU and MOL_DEN as every other property of this call. The value
            ' is in K/MPa.
            JT = CSng(Calc_GERG_08_Joule_Thomson(TTMP, XG_17, DELTA, TAU, MOL_DEN))
        End If

        'Output Functions
        DETAIL1 = DETAIL1 & "Molar Density = " & Format(MOL_DEN, "") & " moles/dm^3" & LINEFEED
        ' DETAIL1 and DETAIL2 are appended to, never reset here, so the caller must clear them
        ' between calls. Format with an empty pattern gives the general number form.
        DETAIL1 = DETAIL1 & "Molecular Weight = " & Format(M, "") & " g/mol" & LINEFEED
        DETAIL1 = DETAIL1 & "Density At Conditions = " & Format(ROE, "") & " kgm/m3" & LINEFEED
        DETAIL1 = DETAIL1 & "Compressibility Factor = " & Format(ZA, "")

        If ITEM = 99 Then
            DETAIL2 = DETAIL2 & "Joule-Thomson Coefficient = " & Format(JT, "0.000") & " K/MPa" & LINEFEED
            ' Multiplying by 1.8 converts the degree size and by 0.006894757 converts MPa to psi.
            ' For example, 5 K/MPa becomes about 0.0621 F/psi.
            DETAIL2 = DETAIL2 & "Joule-Thomson Coefficient = " & Format(JT * 1.8 * 0.006894757, "0.000") & " F/Psi" & LINEFEED
            DETAIL2 = DETAIL2 & LINEFEED
        End If

        ' Success returns ITEM itself, so only the negative codes signal failure.
        Calc_GERG_08_Therm = ITEM

CONTINUE_OUT:
        'Clear Memory In pp() and XG_17() Arrays
        Try
            ' Because pp is ByRef, this line clears the caller's reference on both the normal path
            ' and the error path.
            pp = Nothing
            XG_17 = Nothing
        Catch e As Exception

        End Try

        ALL_ROWS = 0
        Call Set_App_Wait(ALL_ROWS)

    End Function

#End Region

    ''' <summary>
    ''' Releases every module-level table. They are usable again only after the Set_ routines at the
    ''' start of either public function have run.
    ''' </summary>
    Private Sub Clear_Global_Arrays_GERG_08()
        D_C = Nothing
        T_C = Nothing
        N_IK0 = Nothing
        THETA_4 = Nothing
        THETA_5 = Nothing
        THETA_6 = Nothing
        THETA_7 = Nothing
        N_IK = Nothing
        C_IK = Nothing
        D_IK = Nothing
        T_IK = Nothing
        D_IJK = Nothing
        T_IJK = Nothing
        N_IJK = Nothing
        ETA = Nothing
        EPS = Nothing
        BTA = Nothing
        GMA = Nothing
        F_IJ = Nothing
        B_V = Nothing
        G_V = Nothing
        B_T = Nothing
        G_T = Nothing
        BIGM = Nothing
    End Sub

End Module
