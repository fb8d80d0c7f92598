Module FNCT_EFV

    ' FUNCTION:     Calc_EFV_Reset_LN
    ' DESCRIPTION:  Calculate EFV reset time comput by Orifice Flow
    ' PARAMETERS:   BYPASS - Size of bypass (Orifice Flow)
    '               PI     - Initial upstream pressure (psig)
    '               TF      - Tubing temperature (R)
    '               V      - Volume of pipe (ft3)
    '               PATM   - Atmospheric pressure (psia)
    '               PB     - Pressure base (psia)
    '               TB     - Temperature base (R)
    '               SG     - specific gravity
    '               CPCV   - heat capacity ratio of gas
    ' RETURNS:      EFV reset time

    Public Function Calc_EFV_Reset_LN(ByRef BYPASS As Double, _
                                      ByRef PI As Single, _
                                      ByRef TF As Single, _
                                      ByRef V As Single, _
                                      ByRef PATM As Single, _
                                      ByRef PB As Single, _
                                      ByRef TB As Single, _
                                      ByRef SG As Single, _
                                      ByRef CPCV As Single) As Single

        ' Turns the bypass into an orifice diameter, then derives the reset time in closed form
        ' from pipe volume over orifice area and the log of the absolute pressure ratio. Any
        ' failed step leaves the result at 0.
        Dim D As Single
        Dim AREA As Single
        Dim G As Single
        Dim Y2 As Single
        Dim QM2 As Single
        Dim CHOKE As Single

        Calc_EFV_Reset_LN = 0
        CHOKE = 1.0#

        If BYPASS = 0.0# Then
            Exit Function
        End If

        ' Eq_Bean in "D" mode fills D from BYPASS, with PI + PATM upstream venting to PATM. A
        ' negative return aborts with 0.
        If (Eq_Bean("D", BYPASS, D, PI + PATM, PATM, TB, PB, _
                    TF, SG, CPCV, CHOKE) < 0) Then
            Exit Function
        End If

        ' A zero D would make AREA zero and divide by zero below.
        If (D = 0) Then
            Exit Function
        End If

        ' For example, D = 0.1 gives an AREA of about 0.007854.
        AREA = Math.PI * D ^ 2 / 4
        G = 49759.625
        QM2 = G / (SG * 28.96256#)
        ' For CPCV = 1.3 the inner power is 0.8696 ^ 7.667 ≈ 0.3425. A CPCV of exactly 1 divides
        ' the exponent by zero.
        Y2 = ((CPCV * QM2 * ((2 / (CPCV + 1)) ^ ((CPCV + 1) / (CPCV - 1)))) ^ -0.5)

        ' PI = 0 gives Log(1) = 0, so the time is 0. With PI equal to PATM the log term is about
        ' 0.693. A higher TF shortens the time through 1/√TF.
        Calc_EFV_Reset_LN = (144 * Y2 / TF ^ 0.5 * V / AREA * (Math.Log((PI + PATM) / PATM)))

    End Function

    ' FUNCTION:     Get_EFV_Val
    ' DESCRIPTION:  Look up a value from an EFV table file
    ' PARAMETERS:   FILENAME - Name of EFV table file
    '               ITEM   = Data item to return from table
    '                           "QMIN", "QMAX", "BYPASS", or "RESET"
    '               P      - Pressure for lookup (psig)
    '               PB     - Base pressure (psia)
    '               TB     - Base temperature (R)
    ' RETURNS:      Requested value or negative error code

    Public Function Get_EFV_Val(ByRef FILENAME As String, ByRef ITEM As String, ByVal P As Single, _
                                ByRef PB As Single, ByRef TB As Single) As Single

        ' Rereads the whole table on every call. It finds the first row at or above P, takes the
        ' requested column there or between that row and the previous one, then rescales the
        ' value. An empty FILENAME returns -1, and an unrecognized ITEM returns 0.
        Dim S As String
        Dim PSU As String
        Dim AREA As String
        Dim TSU As String
        Dim PS As String
        Dim PB_U As Single
        Dim TB_U As Single
        Dim Q_U As Single
        Dim CNT As Short
        Dim HANDLE As Short
        Dim NEG_SEARCH As Short
        Dim TABLE() As EFV_TABLE_DATA

        S = ""
        PSU = ""
        AREA = ""
        TSU = ""
        PS = ""

        If FILENAME = "" Then
            Get_EFV_Val = -1
            Exit Function
        End If

        ' FreeFile supplies an unused file number. The path is PROP_PATH, then FILENAME, then
        ' ".efv".
        HANDLE = FreeFile()

        FileOpen(HANDLE, PROP_PATH & FILENAME & ".efv", OpenMode.Input)
        Try

        ' The header order is fixed. One field comes first, and the rest of its line is discarded
        ' into S. Then come the units, the table's base pressure and temperature, the divisor Q_U
        ' and the row count.
        Input(HANDLE, S)
        S = LineInput(HANDLE)
        Input(HANDLE, PSU)
        Input(HANDLE, AREA)
        Input(HANDLE, TSU)
        Input(HANDLE, PS)
        Input(HANDLE, PB_U)
        Input(HANDLE, TB_U)
        Input(HANDLE, Q_U)
        Input(HANDLE, CNT)

        ' Indices run from 0 to CNT. Rows fill 1 to CNT and slot 0 stays empty, so a CNT of 0
        ' makes every lookup 0.
        ReDim TABLE(CNT)

        For I As Short = 1 To CNT
            With TABLE(I)
                ' Each row has P, Q_MIN, Q_MAX, RESET_Q and a reset time read as text and
                ' converted by CVal.
                Input(HANDLE, .P)
                Input(HANDLE, .Q_MIN)
                Input(HANDLE, .Q_MAX)
                Input(HANDLE, .RESET_Q)
                Input(HANDLE, S)
                .RESET_T = CVal(S)
            End With
        Next
        ' Rows must ascend in P. With rows at 10, 20 and 30, a P of 15 or 20 gives 2 (rows 1 and
        ' 2), 5 gives 1, and 35 gives 0.
        NEG_SEARCH = 0
        For I As Short = 1 To CNT
            If TABLE(I).P >= P Then
                NEG_SEARCH = I
                Exit For
            End If
        Next

        ' In every branch, 0 (P above the table) returns 0, and 1 returns the first row unchanged
        ' with no extrapolation. Any other index passes P and the bracketing rows to
        ' Calc_Interpolate.
        Select Case ITEM
            Case "QMIN"

                Select Case NEG_SEARCH
                    Case 0
                        Get_EFV_Val = 0.0
                    Case 1
                        Get_EFV_Val = TABLE(NEG_SEARCH).Q_MIN
                    Case Else
                        Get_EFV_Val = Calc_Interpolate(P, TABLE(NEG_SEARCH - 1).P, _
                            TABLE(NEG_SEARCH).P, TABLE(NEG_SEARCH - 1).Q_MIN, _
                            TABLE(NEG_SEARCH).Q_MIN)
                End Select
            Case "QMAX"

                Select Case NEG_SEARCH
                    Case 0
                        Get_EFV_Val = 0.0
                    Case 1
                        Get_EFV_Val = TABLE(NEG_SEARCH).Q_MAX
                    Case Else
                        Get_EFV_Val = Calc_Interpolate(P, TABLE(NEG_SEARCH - 1).P, _
                            TABLE(NEG_SEARCH).P, TABLE(NEG_SEARCH - 1).Q_MAX, _
                            TABLE(NEG_SEARCH).Q_MAX)
                End Select
            ' BYPASS is taken from the RESET_Q column.
            Case "BYPASS"

                Select Case NEG_SEARCH
                    Case 0
                        Get_EFV_Val = 0.0
                    Case 1
                        Get_EFV_Val = TABLE(NEG_SEARCH).RESET_Q
                    Case Else
                        Get_EFV_Val = Calc_Interpolate(P, TABLE(NEG_SEARCH - 1).P, _
                            TABLE(NEG_SEARCH).P, TABLE(NEG_SEARCH - 1).RESET_Q, _
                            TABLE(NEG_SEARCH).RESET_Q)
                End Select
            Case "RESET"

                Select Case NEG_SEARCH
                    Case 0
                        Get_EFV_Val = 0.0
                    Case 1
                        Get_EFV_Val = TABLE(NEG_SEARCH).RESET_T
                    Case Else
                        Get_EFV_Val = Calc_Interpolate(P, TABLE(NEG_SEARCH - 1).P, _
                            TABLE(NEG_SEARCH).P, TABLE(NEG_SEARCH - 1).RESET_T, _
                            TABLE(NEG_SEARCH).RESET_T)
                End Select

        End Select

        ' Flows move from the table's base conditions to the caller's. PB_U is multiplied by the
        ' Calc_Fact factor for PSU and TB_U goes to Rankine, then the value is scaled by PB_U/PB ×
        ' TB/TB_U. A table at 14.73 read on a 14.65 base at equal temperature gives about 1.0055.
        Select Case ITEM
            Case "QMIN", "QMAX", "BYPASS"
                PB_U = CSng(PB_U * Calc_Fact("PUS", PSU, 0))
                TB_U = Calc_T(TSU, "R", TB_U)
                Get_EFV_Val = Get_EFV_Val * PB_U / PB * TB / TB_U
            Case "RESET"
                ' A zero Q_U yields 0 instead of dividing by zero.
                If Q_U <> 0.0# Then
                    Get_EFV_Val = Get_EFV_Val / Q_U
                Else
                    Get_EFV_Val = 0.0#
                End If
        End Select

        Finally
            FileClose(HANDLE)
        End Try

    End Function


    ' FUNCTION:     Calc_EFV_Reset
    ' DESCRIPTION:  Calculate EFV reset time
    ' PARAMETERS:   BYPASS - Orifice Diameter (inches)
    '               PS     - Primary receiver pressure (Psi)
    '               TF      - Tubing temperature (R)
    '               V      - Volume of pipe (ft3)
    '               PATM   - Atmospheric pressure (psia)
    '               PB     - Pressure base (psia)
    '               TB     - Temperature base (R)
    '               SG     - specific gravity
    '               CPCV   - heat capacity ratio of gas
    ' RETURNS:      EFV reset time

    Public Function Calc_EFV_Reset(ByRef BYPASS As Double, _
                         ByRef PS As Single, _
                         ByRef TF As Single, _
                         ByRef V As Single, _
                         ByRef PATM As Single, _
                         ByRef PB As Single, _
                         ByRef TB As Single, _
                         ByRef SG As Single, _
                         ByRef CPCV As Single) As Single

        ' Marches DELTA forward step by step. Each step adds orifice flow to VOL and raises the
        ' downstream pressure in proportion, until VOL reaches BASE_VOL or the downstream pressure
        ' passes PS. That DELTA is returned, and every failure returns 0 because RET never reaches
        ' the caller.
        Dim D As Single
        Dim RET As Single
        Dim CHOKE As Single
        Dim ALPHA As Double

        Calc_EFV_Reset = 0.0
        RET = 0.0
        CHOKE = 1.0#

        If BYPASS = 0.0# Then
            Exit Function
        End If

        If (Eq_Bean("D", BYPASS, D, PS + PATM, PATM, TB, PB, _
                    TF, SG, CPCV, CHOKE) < 0) Then
            Exit Function
        End If

        If D = 0.0# Then
            Exit Function
        End If

        Dim PRES As Single
        Dim PRES1 As Single
        Dim PRES_A As Single
        Dim BETA As Single
        Dim VOL As Double
        Dim VOL1 As Double
        Dim NEG_SEARCH As Short = 0
        Dim DELTA As Double
        Dim DELTA_START As Double = 0.0#
        Dim VOL_MAX As Double
        Dim VOL_MF As Double
        Dim VOL_INC As Double
        Dim V_I As Single
        Dim BASE_VOL As Double

        ' PRES stays at PS throughout, while PRES1, the downstream gauge pressure, starts at
        ' atmospheric.
        PRES = PS
        PRES1 = 0.0#
        BETA = 1.0#
        V_I = V

        VOL = V_I
        ' A zero volume returns 0.
        If VOL = 0 Then
            RET = -3.0#
            Exit Function
        End If

        ' This is the target volume that ends the march.
        BASE_VOL = Calc_Vol_Vol(V, PS + PATM, TF, BETA, PB, TB)

        ' The first pass scans DELTA from 0 to 10000 in steps of 1. VOL_MAX stays 10000 and sets
        ' the size of each later block.
        VOL_MF = 10000.0#
        VOL_MAX = VOL_MF
        VOL_INC = 1.0#

        Do
            For DELTA = DELTA_START To VOL_MF Step VOL_INC

                ' Eq_Bean in "Q" mode fills ALPHA from D and the absolute pressures on both sides.
                ' A failure sets RET to -1.
                If (Eq_Bean("Q", ALPHA, D, PRES + PATM, PRES1 + PATM, _
                            TB, PB, TF, SG, CPCV, CHOKE) < 0) Then
                    RET = -1.0
                    Exit For
                End If

                VOL1 = VOL + ALPHA * VOL_INC / 3600

                If VOL1 >= BASE_VOL Then
                    RET = 1.0
                    Exit For
                Else
                    ' Absolute pressure scales with the volume ratio. With PATM 14.7, PRES1 0, VOL
                    ' 1 and VOL1 1.1, PRES1 becomes 16.17 - 14.7 = 1.47.
                    PRES_A = PRES1 + PATM
                    PRES1 = PRES_A * VOL1 / VOL - PATM
                    BETA = 1.0#
                    VOL = VOL1

                    If (PRES1 > PS) Then
                        RET = 1.0
                        Exit For
                    End If
                End If
            Next

            Select Case RET
                Case 1.0
                    ' A stop under 60 on the first pass is refined once. The run restarts from
                    ' DELTA_START with a 0.1 step up to DELTA + 10 and a fresh PRES1 and VOL, so a
                    ' stop at 7 reruns 0 to 17. Any other stop returns DELTA.
                    If DELTA < 60.0 And VOL_MF = VOL_MAX Then
                        VOL_MF = DELTA + 10.0#
                        VOL_INC = 0.1#
                        PRES1 = 0.0#
                        VOL = V_I
                    Else
                        Calc_EFV_Reset = CSng(DELTA)
                        Exit Do
                    End If
                ' When no stop is reached, the next 10000-wide block continues with the same VOL
                ' and PRES1. After 10 extensions RET becomes -2 and 0 is returned.
                Case 0.0
                    If NEG_SEARCH >= 10 Then
                        RET = -2
                        Exit Do
                    End If
                    NEG_SEARCH = NEG_SEARCH + 1
                    DELTA_START = VOL_MF
                    VOL_MF = VOL_MF + VOL_MAX
                ' A RET of -1 ends the loop with the result still 0.
                Case Else
                    Exit Do

            End Select

        Loop

    End Function

    ' FUNCTION:     Calc_EFV_Max
    ' DESCRIPTION:  Calculate maximum lengths of pipe runs
    ' PARAMETERS:   P1     - Initial upstream pressure (psig)
    '               Q      - Flow rate in MSCF/D
    '               TF     - Tubing Temperature (R)
    '               D1     - Tubing Internal Inside Diameter (inches)
    '               L1     - Segment 1 Length (ft)
    '               R1     - Segment 1 Roughness (inches)
    '               E1     - Segment 1 Efficiency
    '               D2     - Segment 2 Internal Inside Diameter (inches)
    '               L2     - Segment 2 Length (ft)
    '               R2     - Segment 2 Roughness (inches)
    '               E2     - Segment 2 Efficiency
    '               D3     - Segment 3 Internal Inside Diameter (inches)
    '               L3     - Segment 3 Length (ft)
    '               R3     - Segment 3 Roughness (inches)
    '               E3     - Segment 3 Efficiency
    '               D4     - Segment 4 Internal Inside Diameter (inches)
    '               L4     - Segment 4 Length (ft)
    '               R4     - Segment 4 Roughness (inches)
    '               E4     - Segment 4 Efficiency
    '               PB     - Base pressure (psia)
    '               TB     - Base temperature (R)
    '               SG     - specific gravity
    '               MU     - viscosity (CP)
    '               CPCV   - heat capacity ratio of gas
    '               ZF     - gas compressibility factor (-1 to re-calculate)
    '               Z1     - Inlet elevation
    '               P1A    - Atmospheric pressure at the inlet (psia)
    '               Z2     - Outlet elevation
    '               P2A    - Atmospheric pressure at the outlet (psia)
    '               VEL    - Maximum Velocity Base (ft/sec)
    '               EQ     - 1 = Full Equation, 2 = AGA 7
    '               MULTI_OK  - 1 to all for line sizes other than tubing size
    '               SIZE_GROUP - Line Size
    ' RETURNS:      0 if OK or error code
    '               -1 for exceeding vel
    '               -2 = problems with pipe cacl

    Public Function Calc_EFV_Max(ByRef P1 As Single, _
                        ByRef Q As Double, _
                        ByRef TF As Single, _
                        ByRef D1 As Single, _
                        ByRef L1 As Single, _
                        ByRef R1 As Single, _
                        ByRef E1 As Single, _
                        ByRef D2 As Single, _
                        ByRef L2 As Single, _
                        ByRef R2 As Single, _
                        ByRef E2 As Single, _
                        ByRef D3 As Single, _
                        ByRef L3 As Single, _
                        ByRef R3 As Single, _
                        ByRef E3 As Single, _
                        ByRef D4 As Single, _
                        ByRef L4 As Single, _
                        ByRef R4 As Single, _
                        ByRef E4 As Single, _
                        ByRef PB As Single, _
                        ByRef TB As Single, _
                        ByRef SG As Single, _
                        ByRef MU As Single, _
                        ByRef CPCV As Single, _
                        ByRef ZF As Single, _
                        ByRef Z1 As Single, _
                        ByRef P1A As Single, _
                        ByRef Z2 As Single, _
                        ByRef P2A As Single, _
                        ByRef VEL As Single, _
                        ByRef EQ As Short, _
                        ByRef MULTI_OK As Short, _
                        ByRef SIZE_GROUP As Short, _
                        ByRef P_EFV_I As Single, _
                        ByRef P_EFV_O As Single) As Short


        ' Chains outlet pressures through segments 1, 2 and 4 in that order, then solves segment
        ' 3's length from P4. Returns 0 on success. Returns -1 if segment 1 fails or L3 is not
        ' positive, and -2, -4 or -3 if segment 2, 4 or 3 fails. Returns -11, -12 or -14 if the
        ' pressure after segment 1, 2 or 4 is not positive.
        Dim P2 As Single
        Dim P3 As Single
        Dim P4 As Single

        Calc_EFV_Max = 0

        ' A zero D1 or D4 passes the pressure through unchanged, but segment 2 is always
        ' calculated. Segments 1 and 2 use Z1 and P1A at both ends.
        If D1 <> 0.0# Then
            If (Calc_Pipe(EQ, "P2", D1, L1, E1, R1, Q, P1, P2, Z1, Z1, PB, TB, TF, SG, _
                 MU, CPCV, P1A, P1A, ZF, 0, 0, 0, 0, 0, Nothing) <> 0) Then
                Calc_EFV_Max = -1
                Exit Function
            End If
        Else
            P2 = P1
        End If

        If P2 <= 0 Then
            Calc_EFV_Max = -11
            Exit Function
        End If

        If (Calc_Pipe(EQ, "P2", D2, L2, E2, R2, Q, P2, P3, Z1, Z1, PB, TB, TF, SG, _
             MU, CPCV, P1A, P1A, ZF, 0, 0, 0, 0, 0, Nothing) <> 0) Then
            Calc_EFV_Max = -2
            Exit Function
        End If

        If P3 <= 0 Then
            Calc_EFV_Max = -12
            Exit Function
        End If

        If D4 <> 0.0# Then
            If (Calc_Pipe(EQ, "P2", D4, L4, E4, R4, Q, P3, P4, Z1, Z2, PB, TB, TF, SG, _
                 MU, CPCV, P1A, P2A, ZF, 0, 0, 0, 0, 0, Nothing) <> 0) Then
                Calc_EFV_Max = -4
                Exit Function
            End If
        Else
            P4 = P3
        End If

        If P4 <= 0 Then
            Calc_EFV_Max = -14
            Exit Function
        End If


        ' Segments 4 and 3 pair Z1 with Z2 and P1A with P2A. A 0 is passed as the outlet pressure,
        ' and L3 is read afterward as the solved length.
        If (Calc_Pipe(EQ, "L", D3, L3, E3, R3, Q, P4, 0, Z1, Z2, PB, TB, TF, SG, _
                 MU, CPCV, P1A, P2A, ZF, 0, 0, 0, 0, 0, Nothing) <> 0) Then
            Calc_EFV_Max = -3
        ElseIf L3 <= 0 Then
            Calc_EFV_Max = -1
        End If

    End Function

End Module
