Module FNCT_GERG_88

    ''' <summary>
    ''' Gas constant used with the pressure converted by Calc_Fact (held in Z) and the temperature
    ''' TR when the iteration turns pressure into molar density. It is Public, so other modules can
    ''' read it.
    ''' </summary>
    Public Const R_UNIV_GERG = 0.0831451

    ''' <summary>
    ''' Second virial coefficient tables indexed by component slot 1 to 13, with index 0 unused.
    ''' Set_B_Parm fills only the half where the first index is not above the second.
    ''' Calc_GERG_88_Detail zeroes all of them on every exit, so Calc_GERG_B returns 0 unless
    ''' Set_B_Parm has run since the last call.
    ''' </summary>
    Private B0(13, 13), B1(13, 13), B2(13, 13) As Single
    ''' <summary>
    ''' Third virial coefficient tables with the same lifecycle as the B tables: Set_C_Parm fills
    ''' them, Calc_GERG_C reads them, and the end of Calc_GERG_88_Detail clears them.
    ''' </summary>
    Private C0(13, 13, 13), C1(13, 13, 13), C2(13, 13, 13) As Single
    ''' <summary>
    ''' Molar mass per component slot, in the same slot order as X. Set_M_Values sets it and the
    ''' exit path of Calc_GERG_88_Detail clears it.
    ''' </summary>
    Private M(13) As Double

    ''' <summary>
    ''' Returns the compressibility factor on success and writes the mixture density to ROE. On
    ''' failure it returns -1 (a failed gas property read, or no convergence) or a
    ''' code from -100 to -114 from the range checks, and ROE stays 0. CK_OK nonzero turns the range
    ''' checks on. verbose is ByRef and can be set to -1.
    ''' </summary>
    Public Function Calc_GERG_88_Detail(ByRef P As Single, ByRef T As Single, ByRef PRP As String, ByRef ROE As Single, ByRef CK_OK As Short, ByRef verbose As Short) As Double
        Dim GP_F3 As Single, GP_F1 As Single, GP_F2 As Single
        Dim GP_N As Short
        Dim GP_F4 As Single
        Dim Bm As Double
        Dim i As Short
        Dim Z As Double
        Dim G(23) As Single
        Dim JUNK As String = ""
        Dim TR As Single
        Dim MW As Double
        Dim X(13) As Single
        Dim Zi As Double
        Dim C_Flag As Short
        Dim Y As Double, Delta As Double

        Dim C As String = ""
        Dim B As String = ""
        ' ROE is reset first so every failure path leaves it at 0. MW doubles as the return value
        ' and stays 1 until an error code or the converged compressibility replaces it.
        ROE = 0.0
        MW = 1

        ' Get_GP fills G from the gas properties file PRP, and a zero result means the read
        ' failed.
        If Get_GP(0, PRP, G, GP_F1, C, GP_F2, B, GP_F3, GP_N, GP_F4, 1) = 0 Then
            If verbose Then
                MsgBox("Error Reading Gas Properties File " & PRP & ".", MsgBoxStyle.Critical, "LantaNia Error...")
                ' Returning -1 and setting verbose to -1 lets the caller see that the failure was
                ' already reported to the user.
                MW = -1
                verbose = -1
            End If
            MW = -1
            GoTo Clean_Up
        End If

        ' Paired with Set_App_Wait(0) after Clean_Up, which every exit path past this point
        ' reaches.
        Call Set_App_Wait(-1)

        'convert percent to fraction
        For i = 1 To 23
            ' G(0) is left untouched. Slots 1 to 23 hold percentages, so 95 becomes 0.95.
            G(i) = G(i) / 100.0
        Next

        '************************************************************************
        'GERG-88 model works on mole fractions of the components.
        'SEE https://www.gerg.eu/publications/technical-monographs/
        '************************************************************************
        X(1) = G(11)
        X(2) = G(12)
        X(3) = G(4)
        X(4) = G(5)
        X(5) = G(10)
        X(6) = G(16)
        X(7) = G(3)
        X(8) = G(1)
        ' X(8), X(10) and X(13) each sum two or three G entries into one model slot. G entries not
        ' read here play no part in the model.
        X(8) = X(8) + G(2)
        X(9) = G(7)
        X(10) = G(14)
        X(10) = X(10) + G(15)
        X(11) = G(9)
        X(12) = G(8)
        X(13) = G(18)
        X(13) = X(13) + G(19)
        X(13) = X(13) + G(20)
        '************************************************************************

        System.Array.Clear(G, 0, G.Length)

        '************************************************************************
        ' Check in bounds of the model range
        '************************************************************************
        If CK_OK Then
            ' The checks run in a fixed order and stop at the first failure, so a composition that
            ' breaks several limits reports only the earliest code. All composition checks run
            ' before the temperature (-100) and pressure (-101) checks. Example: X(1) = 0.45
            ' returns -102 whatever the other fractions are.
            If X(1) < 0.5 Then
                MW = -102
                GoTo Clean_Up
            End If

            If X(2) > 0.5 Then
                MW = -103
                GoTo Clean_Up
            End If

            ' This limit is on the sum of slots 3 and 4. Slot 4 alone has its own tighter limit,
            ' reported as -105.
            If (X(3) + X(4) > 0.3) Then
                MW = -104
                GoTo Clean_Up
            End If

            If X(4) > 0.2 Then
                MW = -105
                GoTo Clean_Up
            End If

            If X(5) > 0.1 Then
                MW = -106
                GoTo Clean_Up
            End If

            If X(6) > 0.05 Then
                MW = -107
                GoTo Clean_Up
            End If

            If X(7) > 0.03 Then
                MW = -108
                GoTo Clean_Up
            End If

            If X(8) > 0.015 Then
                MW = -109
                GoTo Clean_Up
            End If

            If X(9) > 0.005 Then
                MW = -110
                GoTo Clean_Up
            End If

            If X(10) > 0.005 Then
                MW = -111
                GoTo Clean_Up
            End If

            If X(11) > 0.001 Then
                MW = -112
                GoTo Clean_Up
            End If

            If X(12) > 0.001 Then
                MW = -113
                GoTo Clean_Up
            End If

            If X(13) > 0.001 Then
                MW = -114
                GoTo Clean_Up
            End If
        End If

        ' The virial coefficients and the iteration use TR, the result of Calc_T("R", "K", T),
        ' rather than T.
        TR = Calc_T("R", "K", T)

        If CK_OK Then
            ' Accepts TR - 273 from -8 to 62 inclusive. For example, TR = 300 gives 27 and passes,
            ' while TR = 340 gives 67 and returns -100.
            If ((TR - 273) < -8) Or ((TR - 273) > 62) Then
                MW = -100
                GoTo Clean_Up
            End If
        End If

        ' Z is reused here to hold the pressure divided by the Calc_Fact factor, not a
        ' compressibility. The 0 to 120 check below and the density term in the loop both read
        ' this value.
        Z = P / Calc_Fact("PUS", "BAR", 0)
        If CK_OK Then
            If (Z < 0) Or (Z > 120) Then
                MW = -101
                GoTo Clean_Up
            End If
        End If

        ' The tables must be refilled on every call because the Clean_Up block zeroes them.
        ' Without these calls, Calc_GERG_B and Calc_GERG_C would return 0 and M would be all
        ' zeros.
        Call Set_B_Parm()
        Call Set_C_Parm()
        Call Set_M_Values()

        ' Bm and Zi depend only on composition and TR, so they are computed once, outside the
        ' iteration.
        Bm = Calc_GERG_B(X, TR)

        Zi = Calc_GERG_C(X, TR)

        'ITERATE
        C_Flag = 0
        ' Delta holds the previous compressibility estimate. Starting it at 1 makes the first
        ' density estimate the ideal-gas value.
        Delta = 1.0

        For i = 1 To 100 'Try 100
            ' Fixed-point iteration: compute the molar density from the pressure and the current
            ' compressibility guess, then a new compressibility from the virial series. Example
            ' for pure methane at TR = 300 and Z = 50: Bm = -0.298675 + 0.400275 - 0.143785 ≈
            ' -0.0422 and Y ≈ 50 / 24.94 ≈ 2.005. That gives MW ≈ 1 - 0.085 = 0.915 before the Zi
            ' term, and the next pass uses a larger Y.
            Y = (Z / (Delta * R_UNIV_GERG * TR))
            MW = 1 + (Bm * Y) + (Zi * Y ^ 2)
            'CHECK FOR CONVERGENCE
            If (Math.Abs(MW - Delta) < 0.000001) Then
                C_Flag = 1
                Exit For
            End If
            Delta = MW
        Next

        If (C_Flag = 0) Then
            MW = -1
        Else
            ' ROE_C accumulates the mixture molar mass as the mole-fraction-weighted sum of M over
            ' all 13 slots.
            Dim ROE_C As Single = 0.0
            For i = 1 To 13
                ROE_C = ROE_C + (X(i) * M(i))
            Next i

            ROE = ROE_C * Z / (MW * R_UNIV_GERG * TR)

            ' Density from the mixture molar mass, the caller's unconverted P and T, and the
            ' converged compressibility MW.
            ROE = ROE_C * P / (MW * 10.73164 * T) 'R = 10.73164

            '****************************************************************

        End If

' Every exit path, success or error, passes through here. So whichever check failed, the return
' value is set, the wait state ends and the shared B, C and M tables are zeroed.
Clean_Up:
        Calc_GERG_88_Detail = MW

        Call Set_App_Wait(0)

        'Clean Up
        System.Array.Clear(B0, 0, B0.Length)
        System.Array.Clear(B1, 0, B1.Length)
        System.Array.Clear(B2, 0, B2.Length)
        System.Array.Clear(C0, 0, C0.Length)
        System.Array.Clear(C1, 0, C1.Length)
        System.Array.Clear(C2, 0, C2.Length)
        System.Array.Clear(M, 0, M.Length)

    End Function

    ''' <summary>
    ''' Mixture second virial coefficient: the sum over slot pairs of X(i)·X(J)·(B0 + B1·T + B2·T²).
    ''' Only the J ≥ i half is visited, matching how Set_B_Parm fills the tables, and off-diagonal
    ''' pairs get weight 2 to stand for the mirror term. Example with X(1) = 0.9 and X(2) = 0.1:
    ''' 0.81·B11 + 2·0.09·B12 + 0.01·B22.
    ''' </summary>
    Public Function Calc_GERG_B(ByRef X() As Single, ByRef T As Single) As Double
        Dim i As Short
        Dim J As Short
        Dim Z As Double
        Dim Temp(13, 13) As Double

        'GERG_88 B - binary parameter
        Calc_GERG_B = 0
        For i = 1 To 13
            ' Zero fractions are skipped. A pair whose B0 is 0 adds nothing even if B1 or B2 were
            ' set, so pairs never set in Set_B_Parm, such as slots 1 and 9, drop out of the sum.
            If X(i) <> 0 Then
                For J = i To 13
                    If B0(i, J) <> 0 And X(J) <> 0 Then
                        Z = 1
                        If i <> J Then Z = 2
                        Calc_GERG_B = Calc_GERG_B + (X(i) * X(J) * (B0(i, J) + (B1(i, J) * T) + (B2(i, J) * T ^ 2)) * Z)
                    End If
                Next
            End If
        Next
    End Function
    ''' <summary>
    ''' Zeroes every entry before assigning, so entries not listed stay 0 and Calc_GERG_B skips
    ''' them. Only pairs whose first index is not above the second are populated.
    ''' </summary>
    Public Sub Set_B_Parm()
        Dim i As Short
        Dim J As Short

        For i = 1 To 13
            For J = 1 To 13
                B0(i, J) = 0
                B1(i, J) = 0
                B2(i, J) = 0
            Next
        Next
        'gerg Binary Interaction Parameters GERG_88
        'Parameters B0
        B0(1, 1) = -0.298675
        B0(2, 2) = -0.1446
        B0(3, 3) = -0.86834
        B0(4, 4) = -1.0732
        B0(5, 5) = -0.00110596
        B0(6, 6) = -2.5992
        B0(7, 7) = -0.13082
        B0(8, 8) = -7.08016
        B0(9, 9) = 0.020674
        B0(10, 10) = -11.158

        B0(1, 2) = -0.213606
        B0(1, 3) = -0.35612
        B0(1, 4) = -0.499337
        B0(1, 5) = -0.0328913
        B0(1, 6) = -0.55411
        B0(1, 7) = -0.068729
        B0(1, 8) = -1.38708
        B0(1, 10) = -0.771367
        B0(1, 11) = -0.77514
        B0(1, 12) = -2.09989
        B0(1, 13) = -2.39409

        B0(2, 3) = -0.339693
        B0(2, 4) = -0.263553
        B0(2, 5) = 0.0184506
        B0(2, 6) = -0.431268
        B0(2, 7) = -0.122189
        B0(2, 8) = 0.090722

        B0(3, 4) = -1.12
        B0(3, 5) = -0.0757226
        B0(3, 6) = -1.26372
        B0(3, 8) = -1.88108
        B0(3, 10) = -2.02135

        B0(4, 5) = -0.174834
        B0(4, 6) = -1.4202
        B0(4, 8) = -2.83644
        B0(4, 10) = -3.31426

        B0(6, 8) = -4.35393

        'Parameters B1
        B1(1, 1) = 0.00133425
        B1(2, 2) = 0.00074091
        B1(3, 3) = 0.0040376
        B1(4, 4) = 0.0046481
        B1(5, 5) = 0.0000813385
        B1(6, 6) = 0.011965
        B1(7, 7) = 0.00060254
        B1(8, 8) = 0.03631
        B1(9, 9) = -0.000051306
        B1(10, 10) = 0.053574

        B1(1, 2) = 0.00104585
        B1(1, 3) = 0.00144963
        B1(1, 4) = 0.00205755
        B1(1, 5) = 0.000158947
        B1(1, 6) = 0.00185897
        B1(1, 7) = -0.00000239381
        B1(1, 8) = 0.00689575
        B1(1, 10) = 0.00143827
        B1(1, 11) = 0.0018405
        B1(1, 12) = 0.00979707
        B1(1, 13) = 0.0112199

        B1(2, 3) = 0.00161176
        B1(2, 4) = 0.00106233
        B1(2, 5) = -0.000111895
        B1(2, 6) = 0.00184597
        B1(2, 7) = 0.00052124
        B1(2, 8) = -0.00198016

        B1(3, 4) = 0.00576913
        B1(3, 5) = 0.000356052
        B1(3, 6) = 0.00584661
        B1(3, 8) = 0.00926431
        B1(3, 10) = 0.00954081

        B1(4, 5) = 0.00103728
        B1(4, 6) = 0.0057523
        B1(4, 8) = 0.01368
        B1(4, 10) = 0.0152019

        B1(6, 8) = 0.0213786

        'Parameters B2
        B2(1, 1) = -0.00000159761
        B2(2, 2) = -0.00000091195
        B2(3, 3) = -0.0000051657
        B2(4, 4) = -0.0000056052
        B2(5, 5) = -0.000000098722
        B2(6, 6) = -0.000015291
        B2(7, 7) = -0.0000006443
        B2(8, 8) = -0.0000503829
        B2(9, 9) = 0.0000000724
        B2(10, 10) = -0.000068497

        B2(1, 2) = -0.00000131159
        B2(1, 3) = -0.00000158061
        B2(1, 4) = -0.00000230786
        B2(1, 5) = -0.0000000916521
        B2(1, 6) = -0.00000147793
        B2(1, 7) = 0.000000518195
        B2(1, 8) = -0.00000940171
        B2(1, 10) = 0.00000125744
        B2(1, 11) = -0.0000004
        B2(1, 12) = -0.0000125373
        B2(1, 13) = -0.0000143976

        B2(2, 3) = -0.00000204429
        B2(2, 4) = -0.00000110155
        B2(2, 5) = 0.000000303122
        B2(2, 6) = -0.0000020806
        B2(2, 7) = -0.000000437181
        B2(2, 8) = 0.00000456313

        B2(3, 4) = -0.00000813744
        B2(3, 5) = -0.000000357678
        B2(3, 6) = -0.000007475
        B2(3, 8) = -0.0000124525
        B2(3, 10) = -0.0000121639

        B2(4, 5) = -0.00000150332
        B2(4, 6) = -0.0000064
        B2(4, 8) = -0.0000181244
        B2(4, 10) = -0.0000189007

        B2(6, 8) = -0.0000287483

    End Sub
    ''' <summary>
    ''' Same pattern for the ternary tables: all entries are zeroed, then only the listed triples
    ''' are set. Stored keys are either (i, i, k), where k may be below i as in (2, 2, 1), or three
    ''' distinct slots in increasing order, which is what the weights in Calc_GERG_C assume.
    ''' </summary>
    Public Sub Set_C_Parm()
        Dim i As Short
        Dim J As Short
        Dim k As Short

        For i = 1 To 13
            For J = 1 To 13
                For k = 1 To 13
                    C0(i, J, k) = 0
                    C1(i, J, k) = 0
                    C2(i, J, k) = 0
                Next
            Next
        Next
        'gerg Ternary Interaction Parameters GERG_88

        'Constant factors C0
        C0(1, 1, 1) = 0.0092726
        C0(2, 2, 2) = 0.0078498
        C0(3, 3, 3) = 0.0020513
        C0(4, 4, 4) = -0.0621
        C0(5, 5, 5) = 0.00104711
        C0(6, 6, 6) = -0.27029
        C0(7, 7, 7) = 0.0019087


        C0(1, 1, 2) = 0.00889649
        C0(1, 1, 3) = 0.0117576
        C0(1, 1, 4) = 0.0160923
        C0(1, 1, 5) = 0.000233159
        C0(1, 1, 6) = 0.0089285
        C0(1, 1, 7) = 0.00736748
        C0(1, 1, 8) = 0.227707
        C0(1, 1, 10) = 0.0320344
        C0(1, 1, 11) = 0.0320344
        C0(1, 1, 12) = 0.0320344

        C0(2, 2, 1) = 0.00874115
        C0(2, 2, 3) = 0.00552066
        C0(2, 2, 4) = -0.0136584
        C0(2, 2, 5) = -0.00650954
        C0(2, 2, 6) = 0.0067463
        C0(2, 2, 7) = 0.00615912
        C0(2, 2, 8) = -0.101202

        C0(3, 3, 1) = 0.00877002
        C0(3, 3, 2) = 0.00358783
        C0(3, 3, 4) = 0.154623
        C0(3, 3, 5) = 0.00843475
        C0(3, 3, 6) = -0.0594074

        C0(4, 4, 1) = -0.00827905
        C0(4, 4, 2) = -0.036975
        C0(4, 4, 3) = 0.13324
        C0(4, 4, 5) = 0.008438
        C0(4, 4, 6) = -0.144234

        C0(5, 5, 1) = -0.00308914
        C0(5, 5, 2) = -0.00877711
        C0(5, 5, 3) = 0.00810002
        C0(5, 5, 4) = 0.029487

        C0(6, 6, 1) = -0.0848395
        C0(6, 6, 2) = -0.085967
        C0(6, 6, 3) = -0.14982
        C0(6, 6, 4) = -0.216734

        C0(7, 7, 1) = 0.00436399
        C0(7, 7, 2) = 0.00418924

        C0(1, 2, 3) = 0.00900338
        C0(1, 2, 4) = 0.00449508
        C0(1, 2, 5) = 0.00360589
        C0(1, 2, 6) = -0.0187767

        C0(1, 3, 4) = -0.00176574
        C0(1, 3, 6) = -0.0623055

        C0(1, 4, 5) = -0.00116095
        C0(1, 4, 6) = -0.18948
        C0(1, 4, 8) = -0.18948
        C0(1, 4, 10) = -0.18948

        C0(2, 3, 4) = -0.00000768174
        C0(2, 3, 5) = 0.00269108
        C0(2, 3, 6) = -0.0301719

        C0(2, 4, 5) = -0.000297743
        C0(2, 4, 6) = -0.0506529

        C0(3, 4, 5) = -0.00516317
        C0(3, 4, 6) = -0.0944235


        'Temperature-dependent factors

        'Parameters C1
        C1(1, 1, 1) = -0.0000376132
        C1(2, 2, 2) = -0.00003989500
        C1(3, 3, 3) = 0.000034888
        C1(4, 4, 4) = 0.00050805
        C1(5, 5, 5) = -0.00000364887
        C1(6, 6, 6) = 0.0017104
        C1(7, 7, 7) = 0.0000042004

        C1(1, 1, 2) = -0.0000410784
        C1(1, 1, 3) = -0.0000447615
        C1(1, 1, 4) = -0.0000638586
        C1(1, 1, 5) = 0.0000102923
        C1(1, 1, 6) = 0.0000190637
        C1(1, 1, 7) = -0.0000276578
        C1(1, 1, 8) = -0.00139926
        C1(1, 1, 10) = -0.0000691674
        C1(1, 1, 11) = -0.0000691674
        C1(1, 1, 12) = -0.0000691674

        C1(2, 2, 1) = -0.000044388
        C1(2, 2, 3) = -0.0000168609
        C1(2, 2, 4) = 0.000106972
        C1(2, 2, 5) = 0.0000519104
        C1(2, 2, 6) = -0.00000365557
        C1(2, 2, 7) = -0.0000272612
        C1(2, 2, 8) = 0.000723716

        C1(3, 3, 1) = -0.0000167108
        C1(3, 3, 2) = 0.00000806674
        C1(3, 3, 4) = -0.000965716
        C1(3, 3, 5) = -0.0000355786
        C1(3, 3, 6) = 0.000430798

        C1(4, 4, 1) = 0.000121913
        C1(4, 4, 2) = 0.00028962
        C1(4, 4, 3) = -0.000807996
        C1(4, 4, 5) = -0.0000265166
        C1(4, 4, 6) = 0.00101275

        C1(5, 5, 1) = 0.0000254973
        C1(5, 5, 2) = 0.0000639925
        C1(5, 5, 3) = -0.0000484242
        C1(5, 5, 4) = -0.000197083

        C1(6, 6, 1) = 0.000605618
        C1(6, 6, 2) = 0.000579776
        C1(6, 6, 3) = 0.000994385
        C1(6, 6, 4) = 0.00143604

        C1(7, 7, 1) = -0.0000100358
        C1(7, 7, 2) = -0.0000126365

        C1(1, 2, 3) = -0.0000355487
        C1(1, 2, 4) = 0.000000530233
        C1(1, 2, 5) = -0.0000145437
        C1(1, 2, 6) = 0.000142145

        C1(1, 3, 4) = 0.0000597684
        C1(1, 3, 6) = 0.000459485

        C1(1, 4, 5) = 0.0000263812
        C1(1, 4, 6) = 0.0013904
        C1(1, 4, 8) = 0.0013904
        C1(1, 4, 10) = 0.0013904

        C1(2, 3, 4) = 0.0000385226
        C1(2, 3, 5) = -0.00000596904
        C1(2, 3, 6) = 0.000222387

        C1(2, 4, 5) = 0.0000168641
        C1(2, 4, 6) = 0.0003634

        C1(3, 4, 5) = 0.0000579276
        C1(3, 4, 6) = 0.000671721

        'Parameters C2
        C2(1, 1, 1) = 0.0000000493066
        C2(2, 2, 2) = 0.0000000611870
        C2(3, 3, 3) = -0.0000000837030
        C2(4, 4, 4) = -0.000000885260
        C2(5, 5, 5) = 0.00000000467095
        C2(6, 6, 6) = -0.0000025001
        C2(7, 7, 7) = -0.000000015680

        C2(1, 1, 2) = 0.0000000603723
        C2(1, 1, 3) = 0.0000000505481
        C2(1, 1, 4) = 0.0000000779273
        C2(1, 1, 5) = -0.0000000227208
        C2(1, 1, 6) = -0.0000000979363
        C2(1, 1, 7) = 0.0000000343051
        C2(1, 1, 8) = 0.00000221564

        C2(2, 2, 1) = 0.0000000696584
        C2(2, 2, 3) = 0.0000000157169
        C2(2, 2, 4) = -0.000000179369
        C2(2, 2, 5) = -0.0000000887528
        C2(2, 2, 6) = -0.0000000234530
        C2(2, 2, 7) = 0.0000000391226
        C2(2, 2, 8) = -0.00000121618

        C2(3, 3, 1) = -0.000000000151577
        C2(3, 3, 2) = -0.0000000325798
        C2(3, 3, 4) = 0.00000156362
        C2(3, 3, 5) = 0.0000000450909
        C2(3, 3, 6) = -0.000000691157

        C2(4, 4, 1) = -0.000000239958
        C2(4, 4, 2) = -0.000000494852
        C2(4, 4, 3) = 0.00000129643
        C2(4, 4, 5) = 0.0000000381345
        C2(4, 4, 6) = -0.00000163277

        C2(5, 5, 1) = -0.0000000439625
        C2(5, 5, 2) = -0.000000107591
        C2(5, 5, 3) = 0.0000000745489
        C2(5, 5, 4) = 0.000000334778

        C2(6, 6, 1) = -0.000000954102
        C2(6, 6, 2) = -0.000000877215
        C2(6, 6, 3) = -0.00000152037
        C2(6, 6, 4) = -0.00000221182

        C2(7, 7, 1) = 0.00000000660155
        C2(7, 7, 2) = 0.0000000136268

        C2(1, 2, 3) = 0.0000000467680
        C2(1, 2, 4) = -0.0000000152576
        C2(1, 2, 5) = 0.0000000204722
        C2(1, 2, 6) = -0.000000221855

        C2(1, 3, 4) = -0.000000123785
        C2(1, 3, 6) = -0.000000733765

        C2(1, 4, 5) = -0.0000000512600
        C2(1, 4, 6) = -0.00000238860
        C2(1, 4, 8) = -0.00000238860
        C2(1, 4, 10) = -0.00000238860

        C2(2, 3, 4) = -0.0000000817506
        C2(2, 3, 5) = 0.00000000540142
        C2(2, 3, 6) = -0.000000350693

        C2(2, 4, 5) = -0.0000000330680
        C2(2, 4, 6) = -0.000000577241

        C2(3, 4, 5) = -0.000000105347
        C2(3, 4, 6) = -0.00000108080

    End Sub

    ''' <summary>
    ''' Mixture third virial coefficient: the sum over stored triples of X(i)·X(J)·X(k)·(C0 + C1·T +
    ''' C2·T²)·weight. The weight is 1 for (i,i,i), 3 for (i,i,k) to cover its three orderings, and
    ''' 6 for three distinct slots to cover six orderings. Example with X(1) = 0.9 and X(2) = 0.1:
    ''' the (1,1,2) term is 0.81 · 0.1 · C112 · 3.
    ''' </summary>
    Public Function Calc_GERG_C(ByRef X() As Single, ByRef T As Single) As Double

        Dim i As Short
        Dim J As Short
        Dim k As Short
        Dim Z As Double

        Calc_GERG_C = 0.0
        For i = 1 To 13
            If X(i) <> 0 Then
                For J = 1 To 13
                    If X(J) <> 0 Then
                        For k = 1 To 13
                            ' As in Calc_GERG_B, the C0 entry gates the term, and a zero fraction
                            ' in any of the three slots skips it. The loops cover all J and k, not
                            ' just ordered triples, because stored keys such as (2, 2, 1) fall
                            ' outside an ordered range.
                            If C0(i, J, k) <> 0 And X(k) <> 0 Then
                                If k = i And J = i Then
                                    Z = 1
                                ElseIf J = i Then
                                    Z = 3
                                Else
                                    Z = 6
                                End If
                                Calc_GERG_C = Calc_GERG_C + (X(i) * X(J) * X(k) * (C0(i, J, k) + C1(i, J, k) * T + C2(i, J, k) * T ^ 2) * Z)
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Function

    ''' <summary>
    ''' Molar masses per slot, used to form the mixture molar mass for the density. This must run
    ''' before that step on each call because Calc_GERG_88_Detail clears M on exit.
    ''' </summary>
    Public Sub Set_M_Values()

        'units are kg/kmol
        M(1) = 16.043 'CH4, Methane, CAS No. 74-82-8 
        M(2) = 28.0135 'N2, Nitrogen, CAS No. 7727-37-9
        M(3) = 44.01 'CO2,  Carbon Dioxide, CAS No. 124-38-9
        M(4) = 30.07 'C2H6, Ethane, CAS No. 74-84-0
        M(5) = 2.0159 'H2,  Hydrogen, CAS No. 1333-74-0
        M(6) = 44.097 'C3H8, Propane, CAS No. 74-98-6
        M(7) = 28.01 'CO,  Carbon Monoxide, CAS No. 630-08-0
        M(8) = 58.123 'iC4 R-600a 2-methylpropane, CAS No. 75-28-5 nC4  R-600 n-butane
        M(9) = 4.0026 'He,   Helium, CAS No. 7440-59-7
        M(10) = 72.15 'iC5 R-601a 2-methylbutane, CAS No. 78-78-4 nC5 R-601 n-pentane
        M(11) = 86.177 'C6 hexane, CAS No. 110-54-3 
        M(12) = 100.204 'C7 heptane, CAS No. 142-82-5
        M(13) = 114.231 'C8 octane, CAS No. 111-65-9
    End Sub
End Module
