Imports System.Math

Module FNCT_FLOWSAFE
    'Body Size & Flow Mode Constants
    Const Other_Size As Short = 0
    Const One_One_Half_By_Two As Short = 1
    Const Three_By_Four As Short = 2
    Const size1_str As String = "1-1/2X2"
    Const size2_str As String = "3X4"
    Const Subsonic_Flow_Mode As Short = 1
    Const Sonic_Flow_Mode As Short = 2
    Const Over_Capacity_Flow_Mode As Short = 3

    ' Title: calc_f70pr
    ' Purpose: Calculates the group of pressure regulator variables for a Fisher Model 70PR regulator.
    '
    ' NOTES: A) A FUNCTION NAME WAS CREATED BY FISHER FOR THIS MODEL,
    '           AND SO WAS SET THE KD VALUE IN A SEPARATE FUNCTION
    '        B) 70PR CONDITIONS WERE NOT ACCOUNTED FOR EXCEPT THOSE SPECIFICALLY DESCRIBED IN THE DLC SS.
    '        C) THIS ROUTINE IS BASED ON THE DYNACALC CALCULATIONS TO MAINTAIN CONSISTANCY WITH FISHER PROGRAMS, 
    '           AND ACCOUNTS ONLY FOR SIZE DEPENDENT RESPONSES PREVIOUSLY AND SUSEQUENTLY OMMITTED
    ' ASSUMPTIONS: 70PR CONDITIONS WERE NOT ACCOUNTED FOR EXCEPT THOSE SPECIFICALLY DESCRIBED IN THE DLC SS

    Public Function Calc_RV_F70PR(ByRef calc_var As String, ByRef index As Short, ByRef A As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef tf As Single, ByRef sg As Single,
                              ByRef cpcv As Single, ByRef z As Single, ByRef pb As Single, ByRef tb As Single,
                              ByRef flow_mode As Short, ByRef PATM As Single, ByRef verbose As Short, ByRef ignored As Short, ByRef set_p As Single) As Object

        Dim IT_CNT As Short
        Dim calc_f2 As Single
        Dim calc_kd As Single
        Dim calc_f4 As Single
        Dim calc_kp As Single
        Dim calc_crit_pr As Single
        Dim calc_tb As Single
        Dim PM As Single
        Dim PM_MAX As Double
        Dim zp2 As Single
        Dim p2_test As Single
        Dim size_str As String
        Dim size_flag As Short
        Dim calc_result As Short = 0

        IT_CNT = 0
        calc_kp = RLF(index).P2
        If calc_kp = 0 Then
            calc_kp = 1
        End If
        size_str = MakeStr(RLF(index).TYPE)

        If InStr(1, UCase(size_str), size1_str) Then
            size_flag = One_One_Half_By_Two
        ElseIf InStr(1, UCase(size_str), size2_str) Then
            size_flag = Three_By_Four
        Else
            size_flag = Other_Size
        End If

        calc_kd = Set_KD(set_p, size_flag, verbose, ignored)
        If calc_kd = -2367 Then
            calc_result = -2367
            Q = 0
            GoTo set_out
        End If

        calc_f4 = 520 * Sqrt(cpcv * (2 / (cpcv + 1)) ^ ((cpcv + 1) / (cpcv - 1)))
        calc_crit_pr = (2 / (cpcv + 1)) ^ (cpcv / (cpcv - 1))
        calc_tb = (tb / 520) * (14.7 / pb) / Sqrt(tf * z * sg * 28.96256F)

        ' Default flow mode is subsonic
        flow_mode = Subsonic_Flow_Mode

        Select Case calc_var
            Case "CG"
                'calculate cg
                If P2 > P1 * calc_crit_pr Then
                    p2_test = P2 / P1
                    calc_f2 = Set_F2(p2_test, cpcv)
                    A = Q / (278700 * calc_tb * calc_f2 * calc_kd * calc_kp * Sqrt(P1 * P1 - P1 * P2))
                Else ' Maximum flow condition
                    A = Q / (379.2 * calc_tb * calc_f4 * calc_kd * calc_kp * P1)
                    flow_mode = Sonic_Flow_Mode
                End If
            Case "Q"
                ' Calculate Q
                If P2 > P1 * calc_crit_pr Then
                    p2_test = P2 / P1
                    calc_f2 = Set_F2(p2_test, cpcv)
                    Q = 278700 * calc_tb * A * calc_kd * calc_kp * calc_f2 * Sqrt(P1 * P1 - P1 * P2)
                Else ' Maximum flow condition
                    Q = 379.2 * calc_tb * A * calc_f4 * calc_kd * calc_kp * P1
                    flow_mode = Sonic_Flow_Mode
                End If
            Case "P1"
                'calculate p1 - iterate near assumed critical pressure
                zp2 = P2 * 1.5
                Do
                    p2_test = P2 / zp2
                    If p2_test = 1 Then
                        p2_test = 0.9999999
                    End If
                    calc_f2 = Set_F2(p2_test, cpcv)
                    PM = P1 * P2 + (Q / (A * 278700 * calc_tb * calc_f2 * calc_kd * calc_kp)) ^ 2
                    If PM > 0 Then
                        P1 = Sqrt(PM)
                    End If
                    If Abs(P1 - zp2) > P_TOL And IT_CNT < MAX_ITS Then
                        zp2 = P1
                        IT_CNT = IT_CNT + 1
                    Else
                        Exit Do
                    End If
                Loop

                If P1 - P2 < 0 Then
                    P1 = P2
                    GoTo set_out
                ElseIf IT_CNT < 100 Then
                    If P2 > P1 * calc_crit_pr Then
                        GoTo set_out
                    End If
                End If

                ' Maximum flow condition
                P1 = Q / (379.2 * calc_tb * calc_f4 * calc_kd * calc_kp * A)
                flow_mode = Sonic_Flow_Mode
            Case "P2"
                ' Calculate p2
                ' Test for critical flow first
                PM_MAX = 379.2 * calc_tb * calc_f4 * calc_kd * calc_kp * A * P1
                If Q > PM_MAX Then
                    P2 = 0
                    flow_mode = Over_Capacity_Flow_Mode
                    GoTo set_out
                End If
                zp2 = P1 * calc_crit_pr
                Do ' iterate for value
                    p2_test = zp2 / P1
                    If p2_test = 1 Then p2_test = 0.9999999
                    calc_f2 = Set_F2(p2_test, cpcv)
                    P2 = P1 - (Q / (278700 * calc_tb * A * calc_f2 * calc_kd * calc_kp)) ^ 2 / P1
                    If P2 < 0 Then
                        GoTo isneg
                    ElseIf Abs(P2 - zp2) > P_TOL And IT_CNT < MAX_ITS Then
                        If P2 = P1 Then
                            P2 = P1 * 0.9999999
                        End If
                        zp2 = P2
                        IT_CNT = IT_CNT + 1
                    Else
                        Exit Do
                    End If
                Loop
                If IT_CNT < 100 Then
                    If P2 > P1 * calc_crit_pr Then
                        GoTo set_out
                    End If
                End If
isneg:
                ' Maximum flow condition
                P2 = P1 * calc_crit_pr
                flow_mode = Sonic_Flow_Mode
        End Select

set_out:
        Return calc_result
    End Function

    Private Function Set_F2(R As Single, cpcv As Single) As Single
        'Constant in the calculation of flow
        'F2=[(k/(k-1))*r^(2/k)*(1-r^((k-1)/k))/(1-r)]^1/2
        'Inputs - r gas pressure ratio P2/P1
        '       - cpcv specific ratio

        Dim zf1 As Single
        Dim zf2 As Single

        zf1 = 0
        zf2 = (cpcv / (cpcv - 1)) * R ^ (2 / cpcv) * (1 - R ^ ((cpcv - 1) / cpcv)) / (1 - R)
        If zf2 > 0 Then
            zf1 = Sqrt(zf2)
        End If
        Set_F2 = zf1
    End Function


    Private Function Set_KD(set_p As Single, body_size_flag As Short, ByRef verbose As Short, ByRef ignored As Short) As Single 'Constant for the configuration of the regulator

        Dim zkd As Single

        ignored = 0

        Select Case set_p
            Case Is < 0.3609196 ' Below this pressure is not defined in DLC user manual
                zkd = 0.723
                If verbose > 0 Then
                    verbose = -1
                    If MsgBox("The Set Pressure Value Is Outside The Limits Of The Calculation Method - Ignore & Continue...",
                          vbYesNo Or vbExclamation Or vbDefaultButton2,
                          "LantaNia Warning...") <> vbYes Then
                        zkd = -2367
                    Else
                        ignored = 1
                    End If
                End If
            Case Is <= 5
                zkd = 0.723
            Case Is <= 15
                zkd = 0.0097 * set_p + 0.6775
            Case Is <= 30
                Select Case body_size_flag
                    Case One_One_Half_By_Two
                        zkd = 0.0025 * set_p + 0.785
                    Case Three_By_Four
                        zkd = 0.0019 * set_p + 0.795
                    Case Else
                        zkd = 0.0059 * set_p + 0.733
                End Select
            Case Is <= 285
                Select Case body_size_flag
                    Case One_One_Half_By_Two
                        zkd = 0.86
                    Case Three_By_Four
                        zkd = 0.851
                    Case Else
                        zkd = 0.91
                End Select
            Case Is > 285
                zkd = 0.91
                If verbose > 0 Then
                    verbose = -1
                    If MsgBox("The Set Pressure Value Is Outside The Limits Of The Calculation Method - Ignore & Continue...",
                          vbYesNo Or vbExclamation Or vbDefaultButton2,
                          "LantaNia Warning...") <> vbYes Then
                        zkd = -2367
                    Else
                        ignored = 1
                    End If
                End If
        End Select
        Set_KD = zkd
    End Function

End Module
