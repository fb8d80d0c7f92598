Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class CalcService
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Returns 0 on success or a negative code. The codes are -1 to -5 for the section whose
    ''' Calc_Pipe call failed, -11 to -14 for a non-positive pressure, -15 when the maximum flow
    ''' cannot be found, -16 when the flow search gives up, and -17 when SL_IN is not above SL_OUT.
    ''' A section whose diameter is zero is skipped, and the pressure passes through it unchanged.
    ''' </summary>
    Function Calc_Service(ByRef CALC_VAR As String, ByRef P1 As Single, ByRef P2 As Single, ByRef Q As Double, ByRef TF As Single, ByRef D1 As Single, ByRef L1 As Single, ByRef R1 As Single, ByRef E1 As Single, ByRef D2 As Single, ByRef L2 As Single, ByRef R2 As Single, ByRef E2 As Single, ByRef D3 As Single, ByRef L3 As Single, ByRef R3 As Single, ByRef E3 As Single, ByRef D4 As Single, ByRef L4 As Single, ByRef R4 As Single, ByRef E4 As Single, ByRef D5 As Single, ByRef L5 As Single, ByRef R5 As Single, ByRef E5 As Single, ByRef Z1 As Single, ByRef P1A As Single, ByRef Z2 As Single, ByRef P2A As Single, ByRef EQ As Short, ByRef P_EFV_I As Single, ByRef P_EFV_O As Single, ByRef P_SL_I As Single, ByRef P_SL_O As Single, ByRef pb As Single, ByRef tb As Single, ByRef sg As Single, ByRef mu As Single, ByRef cpcv As Single) As Short
        Dim EFV_IN As Single
        Dim EFV_OUT As Single
        Dim SL_IN As Single
        Dim SL_OUT As Single
        Dim QMAX As Double
        Dim SL_END As Single
        Dim QTRY As Double
        Dim QLOW As Double
        Dim QSTEP As Double
        Dim ITER As Short
        Dim PTST As Short
        ' An unrecognised CALC_VAR matches no Case and returns 0, with all four exported pressures
        ' left at zero.
        Calc_Service = 0
        Select Case CALC_VAR
            ' Marches forward from P1 to SL_IN, marches backward from P2 to SL_OUT, and then hands
            ' section 3 the mode D or L so it is solved between those two fixed pressures.
            Case "D", "L"
                If D1 = 0 Then
                    EFV_IN = P1
                Else
                    If Calc_Pipe(EQ, "P2", D1, L1, E1, R1, Q, P1, EFV_IN, Z1, Z1, pb, tb, TF, sg, mu, cpcv, P1A, P1A, ZF, 0, 0, 0, 0, 0, Nothing) Then
                        Calc_Service = -1
                        Exit Select
                    End If
                End If
                ' Each forward step stops as soon as a pressure is no longer positive, so the next
                ' section never starts from a zero or negative inlet.
                If EFV_IN <= 0 Then
                    Calc_Service = CalcERRs.InsufTapPDwn
                    Exit Select
                End If
                If D2 = 0 Then
                    EFV_OUT = EFV_IN
                Else
                    If Calc_Pipe(EQ, "P2", D2, L2, E2, R2, Q, EFV_IN, EFV_OUT, Z1, Z1, pb, tb, TF, sg, mu, cpcv, P1A, P1A, ZF, 0, 0, 0, 0, 0, Nothing) Then
                        Calc_Service = -2
                        Exit Select
                    End If
                End If
                If EFV_OUT <= 0 Then
                    Calc_Service = CalcERRs.InsufEfvPDwn
                    Exit Select
                End If
                If D4 = 0 Then
                    SL_IN = EFV_OUT
                Else
                    ' Section 4 spans elevation Z1 to Z2, as section 3 does. Sections 1 and 2 use
                    ' Z1 at both ends, and section 5 uses Z2 at both ends.
                    If Calc_Pipe(EQ, "P2", D4, L4, E4, R4, Q, EFV_OUT, SL_IN, Z1, Z2, pb, tb, TF, sg, mu, cpcv, P1A, P2A, ZF, 0, 0, 0, 0, 0, Nothing) Then
                        Calc_Service = -4
                        Exit Select
                    End If
                End If
                If SL_IN <= 0 Then
                    Calc_Service = -13
                    Exit Select
                End If
                If D5 = 0 Then
                    ' Section 5 is computed backward in P1 mode from the known P2, which gives the
                    ' SL_OUT that section 3 must deliver.
                    SL_OUT = P2
                Else
                    If Calc_Pipe(EQ, "P1", D5, L5, E5, R5, Q, SL_OUT, P2, Z2, Z2, pb, tb, TF, sg, mu, cpcv, P2A, P2A, ZF, 0, 0, 0, 0, 0, Nothing) Then
                        Calc_Service = -5
                        Exit Select
                    End If
                End If
                If Calc_Pipe(EQ, CALC_VAR, D3, L3, E3, R3, Q, SL_IN, SL_OUT, Z1, Z2, pb, tb, TF, sg, mu, cpcv, P1A, P2A, ZF, 0, 0, 0, 0, 0, Nothing) Then
                    Calc_Service = -3
                    Exit Select
                End If
                ' The solved section 3 is rejected unless its inlet pressure is strictly above its
                ' outlet pressure.
                If SL_IN <= SL_OUT Then
                    Calc_Service = CalcERRs.LoadOverCapacity
                    Exit Select
                End If

            ' Walks upstream from P2 through sections 5, 3, 4, 2 and 1, each in P1 mode. No
            ' positivity checks are made on this path.
            Case "P1"
                If D5 = 0 Then
                    SL_OUT = P2
                Else
                    If Calc_Pipe(EQ, "P1", D5, L5, E5, R5, Q, SL_OUT, P2, Z2, Z2, pb, tb, TF, sg, mu, cpcv, P2A, P2A, ZF, 0, 0, 0, 0, 0, Nothing) Then
                        Calc_Service = -5
                        Exit Select
                    End If
                End If
                If Calc_Pipe(EQ, "P1", D3, L3, E3, R3, Q, SL_IN, SL_OUT, Z1, Z2, pb, tb, TF, sg, mu, cpcv, P1A, P2A, ZF, 0, 0, 0, 0, 0, Nothing) Then
                    Calc_Service = -3
                    Exit Select
                End If
                If D4 = 0 Then
                    EFV_OUT = SL_IN
                Else
                    If Calc_Pipe(EQ, "P1", D4, L4, E4, R4, Q, EFV_OUT, SL_IN, Z1, Z2, pb, tb, TF, sg, mu, cpcv, P1A, P2A, ZF, 0, 0, 0, 0, 0, Nothing) Then
                        Calc_Service = -4
                        Exit Select
                    End If
                End If
                If D2 = 0 Then
                    EFV_IN = EFV_OUT
                Else
                    If Calc_Pipe(EQ, "P1", D2, L2, E2, R2, Q, EFV_IN, EFV_OUT, Z1, Z1, pb, tb, TF, sg, mu, cpcv, P1A, P1A, ZF, 0, 0, 0, 0, 0, Nothing) Then
                        Calc_Service = -2
                        Exit Select
                    End If
                End If
                If D1 = 0 Then
                    P1 = EFV_IN
                Else
                    If Calc_Pipe(EQ, "P1", D1, L1, E1, R1, Q, P1, EFV_IN, Z1, Z1, pb, tb, TF, sg, mu, cpcv, P1A, P1A, ZF, 0, 0, 0, 0, 0, Nothing) Then
                        Calc_Service = -1
                        Exit Select
                    End If
                End If
            ' Walks downstream from P1 with a positivity check after each section. Here a
            ' non-positive SL_IN gives -14 and a non-positive SL_OUT gives -13.
            Case "P2"
                If D1 = 0 Then
                    EFV_IN = P1
                Else
                    If Calc_Pipe(EQ, "P2", D1, L1, E1, R1, Q, P1, EFV_IN, Z1, Z1, pb, tb, TF, sg, mu, cpcv, P1A, P1A, ZF, 0, 0, 0, 0, 0, Nothing) Then
                        Calc_Service = -1
                        Exit Select
                    End If
                End If
                If EFV_IN <= 0 Then
                    Calc_Service = CalcERRs.InsufTapPDwn
                    Exit Select
                End If

                If D2 = 0 Then
                    EFV_OUT = EFV_IN
                Else
                    If Calc_Pipe(EQ, "P2", D2, L2, E2, R2, Q, EFV_IN, EFV_OUT, Z1, Z1, pb, tb, TF, sg, mu, cpcv, P1A, P1A, ZF, 0, 0, 0, 0, 0, Nothing) Then
                        Calc_Service = -2
                        Exit Select
                    End If
                End If
                If EFV_OUT <= 0 Then
                    Calc_Service = CalcERRs.InsufEfvPDwn
                    Exit Select
                End If

                If D4 = 0 Then
                    SL_IN = EFV_OUT
                Else
                    If Calc_Pipe(EQ, "P2", D4, L4, E4, R4, Q, EFV_OUT, SL_IN, Z1, Z2, pb, tb, TF, sg, mu, cpcv, P1A, P2A, ZF, 0, 0, 0, 0, 0, Nothing) Then
                        Calc_Service = -4
                        Exit Select
                    End If
                End If
                If SL_IN <= 0 Then
                    Calc_Service = CalcERRs.InsufCompPDwn
                    Exit Select
                End If

                If Calc_Pipe(EQ, "P2", D3, L3, E3, R3, Q, SL_IN, SL_OUT, Z1, Z2, pb, tb, TF, sg, mu, cpcv, P1A, P2A, ZF, 0, 0, 0, 0, 0, Nothing) Then
                    Calc_Service = -3
                    Exit Select
                End If
                If SL_OUT <= 0 Then
                    Calc_Service = CalcERRs.InsufPipePDwn
                    Exit Select
                End If

                If D5 = 0 Then
                    P2 = SL_OUT
                Else
                    If Calc_Pipe(EQ, "P2", D5, L5, E5, R5, Q, SL_OUT, P2, Z2, Z2, pb, tb, TF, sg, mu, cpcv, P2A, P2A, ZF, 0, 0, 0, 0, 0, Nothing) Then
                        Calc_Service = -5
                        Exit Select
                    End If
                End If

            Case "Q"
                ' Gives the flow that section 3 alone carries across the full P1 to P2 drop. This
                ' is the upper end of the first search range.
                If Calc_Pipe(EQ, "Q", D3, L3, E3, R3, QMAX, P1, P2, Z1, Z2, pb, tb, TF, sg, mu, cpcv, P1A, P2A, ZF, 0, 0, 0, 0, 0, Nothing) Then
                    Calc_Service = CalcERRs.NoLdCalc
                    Exit Select
                End If
                ITER = 0
                QLOW = 0
                ' Preset, so that running the step size below Q_TOL without a match reports -16. A
                ' match overwrites it with 0.
                Calc_Service = CalcERRs.ErrorLdCalc
                Do
                    ITER = ITER + 1
                    ' Each pass splits the current range into ten steps. For example, with QMAX
                    ' 100 and QLOW 0, QSTEP is 10 and the trials are 0, 10, 20 and so on up to
                    ' 100.
                    QSTEP = (QMAX - QLOW) * 0.1
                    PTST = 0
                    Do
                        ' PTST runs from 0 to 10, giving eleven trials that include both ends of
                        ' the range.
                        QTRY = QLOW + PTST * QSTEP
                        If D1 = 0 Then
                            EFV_IN = P1
                        Else
                            If Calc_Pipe(EQ, "P2", D1, L1, E1, R1, QTRY, P1, EFV_IN, Z1, Z1, pb, tb, TF, sg, mu, cpcv, P1A, P1A, ZF, 0, 0, 0, 0, 0, Nothing) Then
                                Calc_Service = -1
                                Exit Select
                            End If
                        End If

                        If D2 = 0 Then
                            EFV_OUT = EFV_IN
                        Else
                            If Calc_Pipe(EQ, "P2", D2, L2, E2, R2, QTRY, EFV_IN, EFV_OUT, Z1, Z1, pb, tb, TF, sg, mu, cpcv, P1A, P1A, ZF, 0, 0, 0, 0, 0, Nothing) Then
                                Calc_Service = -2
                                Exit Select
                            End If
                        End If

                        If D4 = 0 Then
                            SL_IN = EFV_OUT
                        Else
                            If Calc_Pipe(EQ, "P2", D4, L4, E4, R4, QTRY, EFV_OUT, SL_IN, Z1, Z2, pb, tb, TF, sg, mu, cpcv, P1A, P2A, ZF, 0, 0, 0, 0, 0, Nothing) Then
                                Calc_Service = -4
                                Exit Select
                            End If
                        End If

                        If Calc_Pipe(EQ, "P2", D3, L3, E3, R3, QTRY, SL_IN, SL_OUT, Z1, Z2, pb, tb, TF, sg, mu, cpcv, P1A, P2A, ZF, 0, 0, 0, 0, 0, Nothing) Then
                            Calc_Service = -3
                            Exit Select
                        End If

                        If D5 = 0 Then
                            SL_END = SL_OUT
                        Else
                            If Calc_Pipe(EQ, "P2", D5, L5, E5, R5, QTRY, SL_OUT, SL_END, Z2, Z2, pb, tb, TF, sg, mu, cpcv, P2A, P2A, ZF, 0, 0, 0, 0, 0, Nothing) Then
                                Calc_Service = -5
                                Exit Select
                            End If
                        End If
                        ' A far-end pressure within P_TOL of the target accepts this trial flow as
                        ' Q.
                        If Math.Abs(SL_END - P2) <= FNCT_GLOBAL.P_TOL Then
                            Q = QTRY
                            Calc_Service = 0
                            Exit Do
                        End If
                        ' A far-end pressure below P2 means this flow is too high, so stepping
                        ' stops at the first overshoot.
                        If SL_END < P2 Then Exit Do
                        PTST = PTST + 1
                    Loop While PTST <= 10
                    If Calc_Service = 0 Then Exit Do
                    ' Once the step falls below Q_TOL, the search ends with -16 still set.
                    If QSTEP < FNCT_GLOBAL.Q_TOL Then Exit Do
                    ' Narrows the range to the step before the overshoot. If 40 overshoots, the
                    ' next range is 30 to 40 with QSTEP 1. If no trial overshoots, PTST ends at 11
                    ' with QTRY equal to QMAX, and the range becomes the last step.
                    QLOW = QTRY - QSTEP
                    If QLOW < 0 Then
                        QLOW = 0
                    ElseIf PTST = 0 Then
                        QLOW = 0
                    End If
                    QMAX = QTRY
                Loop

        End Select
        ' Intermediate pressures are returned even after a failure. Locals that were never reached
        ' are still zero, and in Q mode these are the values from the last trial.
        P_EFV_I = EFV_IN
        P_EFV_O = EFV_OUT
        P_SL_I = SL_IN
        P_SL_O = SL_OUT

    End Function
    ''' <summary>
    ''' PA_METHOD 0 disables both elevation groups. The value 11 switches them to atmospheric
    ''' pressure, and any other value switches them to elevation.
    ''' </summary>
    Sub Set_Patm(ByRef PA_METHOD As Short)
        Dim PUS_L As String
        Dim PCALC As Short
        ' Captured before Make_List_Units rebuilds the list, so the previous selection can be
        ' restored afterwards.
        PUS_L = UNIT_LST_ZUS.Text
        PCALC = False
        ' PCALC becomes True when the label already reads atmospheric pressure, that is, when the
        ' list already holds absolute pressure units.
        If VB.Left(LBL_ELEVS.Text, 1) = "A" Then PCALC = True

        If PA_METHOD = 0 Then
            LBL_ELEVS.Enabled = False
            DAT_ZS.Enabled = False
            UNIT_LST_ZUS.Enabled = False
        ElseIf PA_METHOD = 11 Then
            LBL_ELEVS.Text = "Atmospheric Pressure:"
            LBL_ELEVS.Enabled = True
            DAT_ZS.Enabled = True
            UNIT_LST_ZUS.Enabled = True
            Make_List_Units(UNIT_LST_ZUS, "PUS_ABS", 1)
            If PCALC Then
                Set_List(UNIT_LST_ZUS, PUS_L)
            Else
                ' Otherwise picks the absolute unit that corresponds to the pressure unit selected
                ' in UNIT_LST_PUS.
                Set_List(UNIT_LST_ZUS, Set_Pus_Abs(UNIT_LST_PUS.Text))
            End If
        Else
            LBL_ELEVS.Text = "Elevation:"
            LBL_ELEVS.Enabled = True
            DAT_ZS.Enabled = True
            UNIT_LST_ZUS.Enabled = True
            Make_List_Units(UNIT_LST_ZUS, "ZUS", 1)
            Set_List(UNIT_LST_ZUS, PUS_L)
        End If
        ' The destination side mirrors the source side, but UNITS_Z is a label, so no unit list is
        ' rebuilt for it.
        If PA_METHOD = 0 Then
            LBL_ELEVD.Enabled = False
            DAT_ZD.Enabled = False
            UNITS_Z.Enabled = False
        ElseIf PA_METHOD = 11 Then
            LBL_ELEVD.Text = "Atmospheric Pressure:"
            LBL_ELEVD.Enabled = True
            DAT_ZD.Enabled = True
            UNITS_Z.Enabled = True
        Else
            LBL_ELEVD.Text = "Elevation:"
            LBL_ELEVD.Enabled = True
            DAT_ZD.Enabled = True
            UNITS_Z.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Any nonzero CALC_OK reruns the calculation through the Calculate button's click handler.
    ''' Zero clears the form instead.
    ''' </summary>
    Public Sub CK_Calc()
        If CALC_OK Then
            CMD_CALC_Click(CMD_CALC, New System.EventArgs())
        Else
            Clear_Form()
        End If
    End Sub

End Class
