Partial Class CalcRegRlf2Cut
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' IDX 0 stops TMR_0, zeroes its count and hides TMR_OBJ. IDX 1 zeroes the second count,
    ''' clears every tab's bad flag and restores each tab's stored caption. Any other index does
    ''' nothing.
    ''' </summary>
    Public Sub Reset_Tmr(ByRef IDX As Short)
        Select Case IDX
            Case 0
                TMR_0.Enabled = False
                TMR_CNT(IDX) = 0
                ' TMR_OBJ is late-bound, so any error from setting Visible is ignored,
                ' including when TMR_OBJ is Nothing.
                On Error Resume Next
                TMR_OBJ.Visible = False
                On Error GoTo 0
            Case 1
                TMR_CNT(1) = 0
                Dim I As Short

                For I = 0 To TB_TOP.TabPages.Count - 1
                    TB_TOP_BAD(I) = 0
                    TB_TOP.TabPages.Item(I).Text = TB_TOP_CAP(I)
                Next I

                For I = 0 To TB_BOTTOM1.TabPages.Count - 1
                    TB_1ST_BAD(I) = 0
                    TB_BOTTOM1.TabPages.Item(I).Text = TB_1ST_CAP(I)
                Next I

                For I = 0 To TB_BOTTOM2.TabPages.Count - 1
                    TB_2ND_BAD(I) = 0
                    TB_BOTTOM2.TabPages.Item(I).Text = TB_2ND_CAP(I)
                Next I

        End Select

    End Sub

    ''' <summary>
    ''' Returns 0 on success, -99 when the user declines to continue with no outlet components,
    ''' -1 for non-positive component values and -4 when a pipe step fails. A runtime error
    ''' instead sets CALC_ERR to -9 and leaves the return value as it was.
    ''' </summary>
    Private Function Calc_Normal_Outlet(ByRef P8 As Single, ByRef Z1 As Single, ByRef PATM As Single, ByRef TF As Single, ByRef D_812 As Single, ByRef L_812 As Single, ByRef R_812 As Single, ByRef E_812 As Single, ByRef EQ_812 As Short, ByRef ALLOW_EMPTY As Short) As Short
        On Error GoTo EXIT_ERR

        Dim RVAL As Single
        Dim DOWN_Q As Double
        Dim PFT As String
        Dim ZB As Single
        Dim UNIT_VELUS As Single
        Dim UNIT_STR As String
        Dim Q_STR As String
        Dim VEL_STR As String
        Dim CMP_CNT As Short
        Dim MAXA As Single
        Dim MAXC As Single
        Dim P_DOWN_IN As Single
        Dim P_DOWN_OUT As Single
        Dim DCOMP As Single
        Dim LCOMP As Single
        Dim RCOMP As Single
        Dim MAXV As Single
        Dim UNIT_QUS As Single
        Dim VEL_NORM As Single

        Calc_Normal_Outlet = 0

        UNIT_STR = UNIT_LST_PUS_RLF2.Text
        ' Every pressure written to the screen is divided by RVAL, which turns an internal
        ' value into the selected unit.
        RVAL = Calc_Fact("PUS", UNIT_STR, 0)
        CMP_CNT = COMP_OUTLET.Items.Count
        Call Get_Comp_Values(COMP_OUTLET, EQ_812, DCOMP, LCOMP, RCOMP, 0, 0, 0, 0)
        Q_STR = UNIT_LST_QUS.Text


        UNIT_QUS = Calc_Fact("QUS", Q_STR, 0)
        ' Flow is kept internally as the entered number times UNIT_QUS. For example, 500 with
        ' a factor of 2 gives 1000, and the display at DAT_Q_DOWN divides it back to 500.
        DOWN_Q = CVal(DAT_MINQ_DOWN.Text) * UNIT_QUS

        If CMP_CNT = 0 Then
            ' When ALLOW_EMPTY is nonzero, an empty list goes ahead without asking. The
            ' default button is No, so anything other than an explicit Yes stops the run.
            If ALLOW_EMPTY = 0 Then
                If MsgBox("No Components Are Assigned To The Outlet Piping - Ignore & Continue...", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "LantaNia Error...") <> MsgBoxResult.Yes Then
                    TB_TOP.SelectedIndex = TB_OUT
                    COMP_OUTLET.Focus()
                    Calc_Normal_Outlet = -99
                    GoTo EXIT_CALC
                End If
            End If
        End If

        If CMP_CNT <> 0 Then
            If DCOMP <= 0.0# Or LCOMP <= 0.0# Then
                MsgBox("Unacceptable Outlet Components.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB_TOP.SelectedIndex = TB_OUT
                COMP_OUTLET.Focus()
                Calc_Normal_Outlet = -1
                GoTo EXIT_CALC
            End If
        End If

        ZF = 1.0#
        ZB = 1.0#
        Call Set_App_Wait(-1)
        ' The first step takes the line from P8 and puts its end pressure into P_DOWN_IN.
        ' When components exist, the second step runs from P_DOWN_IN through them and gives
        ' the final outlet pressure P_DOWN_OUT.
        If Calc_Pipe(EQ_812, "P2", D_812, L_812, E_812, R_812, DOWN_Q, P8, P_DOWN_IN, Z1, Z1, pb, tb, TF, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) = 0 Then
            If CMP_CNT <> 0 Then
                If Calc_Pipe(EQ_812, "P2", DCOMP, LCOMP, E_812, RCOMP, DOWN_Q, P_DOWN_IN, P_DOWN_OUT, Z1, Z1, pb, tb, TF, sg, mu, cpcv, PATM, PATM, ZF, 0, 0, 0, 0, 0, Nothing) <> 0 Then
                    MsgBox("Error Calculating Outlet Piping Values.", MsgBoxStyle.Critical, "LantaNia Error...")
                    Calc_Normal_Outlet = -4
                    GoTo EXIT_CALC
                End If
            Else
                ' With no components, the outlet pressure equals the pipe end pressure.
                P_DOWN_OUT = P_DOWN_IN
            End If

            VEL_NORM = Calc_Velocity_Limit(cpcv, TF, sg, 0, 0)
            VEL_STR = UNIT_LST_VELUS.Text
            UNIT_VELUS = Calc_Fact("VELUS", VEL_STR, 0)
            ' The velocity uses absolute pressure, which is why PATM is added to P_DOWN_OUT. A
            ' zero DCOMP skips the call and reports zero.
            If DCOMP <> 0.0# Then
                MAXV = Calc_Velocity(DOWN_Q, DCOMP, pb, P_DOWN_OUT + PATM, TF, tb, ZF, ZB, 0)
            Else
                MAXV = 0.0#
            End If

            UNIT_STR = " " & UNIT_STR
            Q_STR = " " & Q_STR

            Select Case Get_List_Itemdata(LST_MODE)
                Case 0, 1
                    PFT = " (Failed)"
            End Select

            DAT_INP_DOWN.Text = Format(P_DOWN_IN / RVAL, DEC(10).FORMAT_STR) & UNIT_STR

            DAT_OUTP_DOWN.Text = Format(P_DOWN_OUT / RVAL, DEC(10).FORMAT_STR) & UNIT_STR

            Select Case Get_List_Itemdata(LST_MODE)
                Case 0
                    PFT = " (Min)"
            End Select

            DAT_Q_DOWN.Text = Format(DOWN_Q / UNIT_QUS, DEC(6).FORMAT_STR) & Q_STR
            ' The colour comes from comparing the computed velocity with the limit worked out
            ' above.
            DAT_MAXVEL_DOWN.ForeColor = Set_VB_Color(Set_Calc_Color(MAXV, VEL_NORM, 0))
            DAT_MAXVEL_DOWN.Text = Format(MAXV / UNIT_VELUS, DEC(14).FORMAT_STR) & " " & VEL_STR
            MAXA = CVal(DAT_OUTLET.Text)
            ' MAXC is put in display units so it can be compared with MAXA, which is read
            ' straight from the text box in those units.
            MAXC = P_DOWN_IN / RVAL

            DAT_OUT_MAXC.ForeColor = Set_VB_Color(Set_MAOP_Color(MAXA, MAXC, 1, REGCODE))
            DAT_OUT_MAXC.Text = Format(MAXC, DEC(10).FORMAT_STR) & UNIT_STR

            DAT_OUT_MAXA.Text = Format(MAXA, DEC(10).FORMAT_STR) & UNIT_STR
            ' The percentage takes the same colour as the calculated maximum pressure.
            DAT_OUT_MAOP.ForeColor = DAT_OUT_MAXC.ForeColor

            If MAXA > 0.0# Then
                ' For example, MAXC 45 against MAXA 60 shows 75. A zero or negative MAXA shows
                ' filler text instead of dividing.
                DAT_OUT_MAOP.Text = Format(MAXC / MAXA * 100.0F, DEC(35).FORMAT_STR)
            Else
                DAT_OUT_MAOP.Text = "XXXXXXXXXXXXXXXXXXXXXXXXX"
            End If
        Else
            ' Reached only when the first pipe step fails.
            MsgBox("Error Calculating Outlet Piping Values.", MsgBoxStyle.Critical, "LantaNia Error...")
            Calc_Normal_Outlet = -4
        End If

EXIT_CALC:
        On Error GoTo 0
        ' Both the normal exit and the error handler restore the wait state set before the
        ' pipe steps, including on early GoTo exits that never set it.
        Call Set_App_Wait(0)
        Exit Function

EXIT_ERR:
        Call Set_App_Wait(0)
        MsgBox("Calculation Error - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
        CALC_ERR = -9
        Resume EXIT_CALC
    End Function

End Class
