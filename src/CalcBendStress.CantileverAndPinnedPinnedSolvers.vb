Partial Class CalcBendStress
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each value goes on its own line in a fixed order: the header, ten numeric inputs passed
    ''' through CVal, the combo texts, the two selector codes, the title and the project fields,
    ''' then the notes. A reader has to take the values back in exactly this order. A failed open
    ''' or write closes the file and shows a message.
    ''' </summary>
    Sub Save_Data(ByRef FILE As String)
        ' This routine saves the form data to a file...
        On Error GoTo ERROR_HANDLER
Rep:
        Dim HAND As Short
        HAND = FreeFile()
        ' OpenMode.Output replaces any file that already exists at this path.
        FileOpen(HAND, FILE, OpenMode.Output)
        PrintLine(HAND, VER_NO)
        ' WriteLine writes the numbers in the delimited form that Input reads back. PrintLine
        ' below writes each text as a bare line.
        WriteLine(HAND, CVal(DAT_THICK.Text))
        WriteLine(HAND, CVal(DAT_L.Text))
        WriteLine(HAND, CVal(DAT_LOAD.Text))
        WriteLine(HAND, CVal(DAT_PTLD.Text))
        WriteLine(HAND, CVal(DAT_LOC.Text))
        WriteLine(HAND, CVal(DAT_MOD.Text))
        WriteLine(HAND, CVal(DAT_SMYS.Text))
        WriteLine(HAND, CVal(DAT_BSTRESS.Text))
        WriteLine(HAND, CVal(DAT_PSMYS.Text))
        WriteLine(HAND, CVal(DAT_DEN.Text))
        PrintLine(HAND, DAT_LST_OD.Text)
        PrintLine(HAND, DAT_LST_ENDA.Text)
        PrintLine(HAND, DAT_LST_ENDB.Text)
        PrintLine(HAND, UNIT_LST_DUS.Text)
        PrintLine(HAND, UNIT_LST_LUS.Text)
        PrintLine(HAND, UNIT_LST_WTLUS.Text)
        PrintLine(HAND, UNIT_LST_MUS.Text)
        PrintLine(HAND, UNIT_LST_SUS.Text)
        PrintLine(HAND, UNIT_LST_DENUS.Text)
        PrintLine(HAND, UNIT_LST_MAXUS.Text)
        PrintLine(HAND, LST_CONTENT.Text)
        PrintLine(HAND, CALC_ITEM)
        PrintLine(HAND, CALC_ITEM_2)
        PrintLine(HAND, LOCAL_TITLE)
        PrintLine(HAND, LOCAL_PROJECT)
        PrintLine(HAND, LOCAL_PREPARED)
        PrintLine(HAND, LOCAL_REVIEWED)
        PrintLine(HAND, LOCAL_NOTES)
        FileClose(HAND)
        Exit Sub
ERROR_HANDLER:
        On Error GoTo 0
        FileClose(HAND)
        MsgBox("Error Saving Calculation File " & FILE & ".", MsgBoxStyle.Critical, "LantaNia Error...")
    End Sub
    ''' <summary>
    ''' Reads an older data file by position and then fills in the values that this format does not
    ''' supply.
    ''' </summary>
    Sub Get_GC40(ByRef DATAFILE As String)
        Dim DUMMY As Single
        Dim J, ID As Short
        Dim LINE_IN As String
        LINE_IN = ""
        ' A missing or short file does not stop the load. Failed reads leave the earlier values in
        ' place, and the defaults below are still applied.
        On Error Resume Next
RE_INPUT:
        CALC_OK = 0
        ID = FreeFile()
        FileOpen(ID, DATAFILE, OpenMode.Input)
        ' The first entry is a header. The next fifteen are read and thrown away.
        Input(ID, LINE_IN)
        For J = 0 To 14
            Input(ID, LINE_IN)
        Next J
        ' Seven numbers follow in this fixed order. Each passes through a Single, and Format drops
        ' trailing zeros, keeping up to ten decimals.
        For J = 0 To 6
            Input(ID, DUMMY)
            Select Case J
                Case 0
                    DAT_THICK.Text = Format(DUMMY, "0.##########")
                Case 1
                    DAT_L.Text = Format(DUMMY, "0.##########")
                Case 2
                    DAT_LOAD.Text = Format(DUMMY, "0.##########")
                Case 3
                    DAT_PTLD.Text = Format(DUMMY, "0.##########")
                Case 4
                    DAT_LOC.Text = Format(DUMMY, "0.##########")
                Case 5
                    DAT_PSMYS.Text = Format(DUMMY, "0.##########")
                Case 6
                    DAT_BSTRESS.Text = Format(DUMMY, "0.##########")
            End Select
        Next J
        ' Stored unit names go through Convert_Legacy_Units before Set_List matches them. OD and
        ' the end conditions are used as stored, and SMYS and modulus are copied as text.
        For J = 0 To 9
            Input(ID, LINE_IN)
            Select Case J
                Case 0
                    DAT_LST_OD.Text = LINE_IN
                Case 1
                    LINE_IN = Convert_Legacy_Units(LINE_IN)
                    Call Set_List(UNIT_LST_DUS, LINE_IN)
                Case 2
                    LINE_IN = Convert_Legacy_Units(LINE_IN)
                    Call Set_List(UNIT_LST_LUS, LINE_IN)
                Case 3
                    LINE_IN = Convert_Legacy_Units(LINE_IN)
                    Call Set_List(UNIT_LST_WTLUS, LINE_IN)
                Case 4
                    Call Set_List(DAT_LST_ENDA, LINE_IN)
                Case 5
                    Call Set_List(DAT_LST_ENDB, LINE_IN)
                Case 6
                    LINE_IN = Convert_Legacy_Units(LINE_IN)
                    Call Set_List(UNIT_LST_SUS, LINE_IN)
                Case 7
                    LINE_IN = Convert_Legacy_Units(LINE_IN)
                    Call Set_List(UNIT_LST_MUS, LINE_IN)
                Case 8
                    DAT_SMYS.Text = LINE_IN
                Case 9
                    DAT_MOD.Text = LINE_IN
            End Select
        Next J
        ' J is reused to hold a stored code: 2 to 5 choose the length, load, point load or stress
        ' label to click, and any other value clicks nothing.
        Input(ID, J)
        Select Case J
            Case 2
                Calc_Click(CALC_LBL_L, DAT_L)
            Case 3
                Calc_Click(CALC_LBL_LOAD, DAT_LOAD)
            Case 4
                Calc_Click(CALC_LBL_PTLD, DAT_PTLD)
            Case 5
                Calc_Click(CALC_LBL_BSTRESS, DAT_BSTRESS)
        End Select
        CALC_ITEM_2 = 0
        Input(ID, J)
        ' For the second code, 10 clicks the SMYS label and 11 jumps to the PSMYS click. Any other
        ' value goes straight to the titles.
        Select Case J
            Case 10
                Calc_Click(CALC_LBL_SMYS, DAT_SMYS)
            Case 11
                GoTo PSMYS
        End Select
        GoTo TITLES
PSMYS:
        Calc_Click(CALC_LBL_PSMYS, DAT_PSMYS)
TITLES:
        ' The title is one whole line. Notes_IO then reads from the same open handle, so it has to
        ' run before FileClose.
        LOCAL_TITLE = LineInput(ID)
        LOCAL_NOTES = CalcNotes.Notes_IO(ID)
        FileClose(ID)
        On Error GoTo 0
' These defaults run on every load, including one whose reads failed.
DEFAULTS:
        DAT_DEN.Text = "490.8"
        Call Set_List(UNIT_LST_DENUS, "LBF/CF")
        LOCAL_PROJECT = ""
        LOCAL_PREPARED = ""
        LOCAL_REVIEWED = ""
        LST_CONTENT.SelectedIndex = 0
        ' The OD and diameter unit just loaded set up the thickness box. Clear_Form then blanks
        ' any results left over from before.
        Call Set_Dat_Lst_OD(DAT_LST_OD.Text, UNIT_LST_DUS.Text, DAT_THICK, TT)
        Call Clear_Form()
    End Sub
    ''' <summary>
    ''' Solves a cantilever carrying uniform load W and point load P for the quantity that CALC_VAR
    ''' names ("L", "P", "S" or "W"), then fills in deflection, reactions and end moments. Inputs
    ''' and results share the ByRef parameters, so the solved value lands in the caller's variable.
    ''' The function returns -1 when the other loads already exceed the allowable moment; otherwise
    ''' it returns 0, because the result is never assigned on success.
    ''' </summary>
    Function Calc_Cantilever(ByRef CALC_VAR As String, ByRef SWAP As Short, ByRef D As Single, ByRef T As Single, ByRef L As Single, ByRef W As Single, ByRef P As Single, ByRef A As Single, ByRef E As Single, ByRef S As Single, ByRef M1 As Single, ByRef M2 As Single, ByRef R1 As Single, ByRef R2 As Single, ByRef MMAX As Single, ByRef DMAX As Single) As Short
        'A is minus
        Dim I, B As Single
        Dim Z As Single
        ' B becomes the distance from the point load to the fixed end. Without SWAP, end 2 is
        ' fixed and B = L − A. With SWAP, end 1 is fixed, B takes A and A becomes L − A. Example:
        ' with L = 100 and A = 30, B is 70 without SWAP and 30 with it.
        If SWAP Then
            B = A
            A = L - A
        Else
            B = L - A
        End If
        Select Case CALC_VAR
            Case "L"
                ' Calc_Stress is called here only so that it sets MOI and SM, and its result in Z
                ' is discarded. The allowable fixed-end moment is S·SM.
                Z = Calc_Stress(D, T, M1, MOI, SM)
                MMAX = S * SM
                If SWAP Then
                I = P * B
                Z = MMAX - I
                ' The uniform load gives the moment that remains after the point load: wL²/2 = Z.
                ' Example: S = 20000 and SM = 2 give MMAX = 40000. P·B = 5000 leaves 35000, and W
                ' = 7 gives L = √10000 = 100.
                L = (Z * 2 / W) ^ 0.5
                Else
                    ' Here B = L − A grows with L, so wL²/2 + P·L = MMAX + P·A is solved for L.
                    Z = MMAX + P * A
                    L = 2 * Z / (P + (P * P + 2 * W * Z) ^ 0.5)
                    B = L - A
                End If
            Case "P"
                ' LOAD AT THE FREE END
                If B <= 0 Then
                    Calc_Cantilever = -1
                    Exit Function
                End If
                Z = Calc_Stress(D, T, M1, MOI, SM)
                MMAX = S * SM
                M1 = W * L * L * 0.5
                ' An excess of up to one unit over the allowable moment is still accepted.
                If M1 > MMAX + 1 Then
                    Calc_Cantilever = -1
                    Exit Function
                End If
                P = (MMAX - W * L ^ 2 * 0.5) / B
            Case "S"
                MMAX = P * B + W * L ^ 2 * 0.5
                S = Calc_Stress(D, T, MMAX, MOI, SM)
            Case "W"
                Z = Calc_Stress(D, T, M1, MOI, SM)
                MMAX = S * SM
                M1 = P * B
                If M1 > MMAX + 1 Then
                    Calc_Cantilever = -1
                    Exit Function
                End If
                W = (MMAX - P * B) * 2 / L ^ 2
        End Select
        ' These are the tip deflections wL⁴/(8EI) for the uniform load and P·B²(3L − B)/(6EI) for
        ' a point load at B from the fixed end. Their sum is divided by 12.
        I = (W * L ^ 4) / (8 * E * MOI)
        Z = (P * B ^ 2) / (6 * E * MOI) * (3 * L - B)
        DMAX = I + Z
        DMAX = DMAX / 12
        ' The free end carries no reaction or moment, and the fixed end takes the whole load and
        ' the peak moment.
        R1 = 0
        R2 = P + W * L
        M1 = 0
        M2 = MMAX
        If SWAP Then
            M1 = M2
            M2 = 0
            R1 = R2
            R2 = 0
        End If
    End Function
    ''' <summary>
    ''' Works for a hollow round section with outer diameter OD and wall T, and writes MOI and SM
    ''' back through ByRef. Example: OD = 2 and T = 0.5 give ND = 1, OD⁴ − ND⁴ = 15 and MOI = SM ≈
    ''' 0.7363, so M = 7363 returns about 10000.
    ''' </summary>
    Function Calc_Stress(ByRef OD As Single, ByRef T As Single, ByRef M As Single, ByRef MOI As Single, ByRef SM As Single) As Single
        Dim ND As Single
        ND = OD - 2 * T
        MOI = (3.141592654 * (OD ^ 4 - ND ^ 4) / 64)
        SM = (3.141592654 * (OD ^ 4 - ND ^ 4) / (32 * OD))
        Calc_Stress = M / SM
    End Function
    ''' <summary>
    ''' Sets CHANGED and, unless the form is loading, blanks every result box, resets the location
    ''' colour and CALC_DONE, and changes the button caption to ask for a new calculation.
    ''' </summary>
    Sub Clear_Form()
        CHANGED = 1
        If FORM_LOADING Then Exit Sub
        DAT_RA.Text = ""
        DAT_MA.Text = ""
        DAT_RB.Text = ""
        DAT_MB.Text = ""
        DAT_MAXDEF.Text = ""
        DAT_MAXMOM.Text = ""
        DAT_MAXS.Text = ""
        DAT_PIPEWT.Text = ""
        DAT_CONTWT.Text = ""
        DAT_LOC.ForeColor = Set_VB_Color(&H80000008)
        CALC_DONE = 0
        CMD_CALC.Text = "*** Ca&lculate ***"
    End Sub
    ''' <summary>
    ''' Solves a beam pinned at both ends, with the point load P at A from end 1 and B = L − A. When
    ''' P is 0, L, S and W have closed forms. Otherwise the code samples the moment every IMAX along
    ''' each segment and searches for the limiting value. It returns 1 on success and -1 when there
    ''' is no answer, and every path ends at pp_exit.
    ''' </summary>
    Function Calc_Pinned_Pinned(ByRef CALC_VAR As String, ByRef D As Single, ByRef T As Single, ByRef L As Single, ByRef W As Single, ByRef P As Single, ByRef A As Single, ByRef E As Single, ByRef S As Single, ByRef M1 As Single, ByRef M2 As Single, ByRef R1 As Single, ByRef R2 As Single, ByRef MMAX As Single, ByRef DMAX As Single) As Short
        Dim SWAP, ITER As Short
        Dim B, X, Z, ML, MY, MX As Single
        Dim I, IMAX As Single
        Dim PART_DEF As Single
        Calc_Pinned_Pinned = 1
        B = L - A
        ' IMAX is the sampling step. The X loops start at IMAX, so a segment shorter than one step
        ' is not sampled.
        IMAX = 1
        Call Set_App_Wait(True)
        Select Case CALC_VAR
            Case "L"
                Z = Calc_Stress(D, T, M1, MOI, SM)
                MMAX = S * SM
                If P = 0 Then
                    ' For a uniform load only, MMAX = wL²/8. Example: MMAX = 50000 and W = 10 give
                    ' L = √40000 = 200.
                    L = (8 * MMAX / W) ^ 0.5
                    B = L
                Else
                    ' **** CHANGE 01/22/03 *****
                    If A > 120 Then
                        IMAX = 12
                    Else : IMAX = 1
                    End If
                    ' Each pass starts at A + IMAX and steps L by Z, first 12. While Z exceeds
                    ' D_TOL, Z is cut tenfold and the pass restarts from the same start. L ends as
                    ' the first trial length over the limit at the finest step.
                    I = A
                    Z = 12
nextL:
                    ' M2 carries the peak over every length tried in the pass, not just the
                    ' current one.
                    M2 = 0
                    ITER = 0
                    For L = I + IMAX To 1000000000.0# Step Z
                        B = L - A
                        For X = IMAX To A Step IMAX
                            ' Left of the load, the point-load moment is P·B·x/L with x measured
                            ' from end 1. The second loop measures x from end 2 and uses P·A·x/L.
                            ' wx(L − x)/2 is the same from either end.
                            ML = W * X / 2 * (L - X)
                            MY = P * B * X / L
                            M1 = ML + MY
                            If M1 > M2 Then M2 = M1
                        Next X
                        For X = IMAX To B Step IMAX
                            ML = W * X / 2 * (L - X)
                            MY = P * A * X / L
                            M1 = ML + MY
                            If M1 > M2 Then M2 = M1
                        Next X
                        If M2 > MMAX Then
                            ' ******************** CHANGE ************
                            If Z > D_TOL Then
                                ITER = -1
                            Else : ITER = 1
                            End If
                            ' ****************** KEEP AS IS ***********
                            Exit For
                        End If
                    Next L
                    ' ITER = 0 means the limit was never exceeded before the loop bound, so there
                    ' is no answer.
                    If ITER = -1 Then
                        Z = Z / 10
                        GoTo nextL
                    ElseIf ITER = 0 Then
                        Calc_Pinned_Pinned = -1
                        GoTo pp_exit
                    End If
                End If
            Case "P"
                Z = Calc_Stress(D, T, M1, MOI, SM)
                MMAX = S * SM
                MX = W * L * L / 8
                ' The function fails if the uniform load alone is over the limit, or if A or B is
                ' 0, since A or B is a divisor below.
                If MX > MMAX + 1 Then
                    Calc_Pinned_Pinned = -1
                    GoTo pp_exit
                ElseIf A = 0 Then
                    Calc_Pinned_Pinned = -1
                    GoTo pp_exit
                ElseIf B = 0 Then
                    Calc_Pinned_Pinned = -1
                    GoTo pp_exit
                End If
                ' P falls to the smallest load that brings the moment at any sampled x up to MMAX,
                ' from MMAX = Mw + P·B·x/L. Example: L = 100, A = B = 50, W = 0 and MMAX = 2500
                ' give, at x = 50, P = 2500·100/2500 = 100.
                P = 1000000000.0#
                For X = IMAX To A Step IMAX
                    MX = W * X / 2 * (L - X)
                    PART_DEF = MMAX - MX
                    MY = PART_DEF * L / (B * X)
                    If MY < P Then P = MY
                Next X
                For X = IMAX To B Step IMAX
                    MX = W * X / 2 * (L - X)
                    PART_DEF = MMAX - MX
                    MY = PART_DEF * L / (A * X)
                    If MY < P Then P = MY
                Next X
            Case "S"
                ' The peak is sampled, so the moment under the load is hit exactly only when A
                ' falls on a step.
                If P = 0 Then
                    MMAX = W * L ^ 2 / 8
                Else
                    MMAX = 0
                    For X = IMAX To A Step IMAX
                        MX = W * X / 2 * (L - X)
                        MY = P * B * X / L
                        M1 = MX + MY
                        If M1 > MMAX Then MMAX = M1
                    Next X
                    For X = IMAX To B Step IMAX
                        MX = W * X / 2 * (L - X)
                        MY = P * A * X / L
                        M1 = MX + MY
                        If M1 > MMAX Then MMAX = M1
                    Next X
                End If
                S = Calc_Stress(D, T, MMAX, MOI, SM)
            Case "W"
                Z = Calc_Stress(D, T, M1, MOI, SM)
                MMAX = S * SM
                If P = 0 Then
                    W = MMAX * 8 / L ^ 2
                    GoTo OUTPUTS
                End If
                ' P·A·B/L is the moment under the load from P alone. If that already exceeds MMAX,
                ' no W of 0 or more can work.
                M1 = P * A * B / L
                If M1 > MMAX + 1 Then
                    Calc_Pinned_Pinned = -1
                    GoTo pp_exit
                End If
                ' W climbs from 0 in steps of 1. At the first crossing it restarts from W − Z, the
                ' last value below the limit, with a tenfold smaller step. Steps 1 through 0.00001
                ' make six passes, and at the last one ITER becomes 1 with W just over the limit.
                ITER = 0
                Z = 1
                I = 0
nextw:
                For W = I To 100000000.0# Step Z
                    M2 = 0
                    For X = IMAX To A Step IMAX
                        ML = W * X / 2 * (L - X)
                        MY = P * B * X / L
                        M1 = ML + MY
                        If M1 > M2 Then M2 = M1
                    Next X
                    For X = IMAX To B Step IMAX
                        ML = W * X / 2 * (L - X)
                        MY = P * A * X / L
                        M1 = ML + MY
                        If M1 > M2 Then M2 = M1
                    Next X
                    If M2 > MMAX Then
                        ' ****************** DO NOT CHANGE *******************
                        If Z > 0.00001 Then
                            ITER = -1
                        Else : ITER = 1
                        End If
                        ' ****************** END DO NOT CHANGE *******************
                        Exit For
                    End If
                Next W
                If ITER = -1 Then
                    I = W - Z
                    Z = Z / 10
                    GoTo nextw
                End If
                If ITER = 0 Then
                    Calc_Pinned_Pinned = -1
                    GoTo pp_exit
                End If
        End Select
OUTPUTS:
        ' R1, the end-1 reaction, comes from moments about end 2, and R2 takes the rest. Example:
        ' P = 100, A = 30, L = 100 and W = 2 give R1 = 70 + 100 = 170 and R2 = 300 − 170 = 130.
        R1 = P * B / L + W * L * 0.5
        R2 = P + W * L - R1
        ' Pinned ends carry no moment.
        M1 = 0
        M2 = 0
        DMAX = 0

        ' NEW DMAX CALCULATION

        For X = 0 To A Step IMAX
            ' From end 1 to the load, the uniform-load deflection wx(L³ − 2Lx² + x³)/(24EI) is
            ' added to the point-load deflection: Pbx(L² − b² − x²)/(6EIL) left of the load, or
            ' Pa²b²/(3EIL) under it.
            MX = W * X / (24 * E * MOI) * (L ^ 3 - 2 * L * X ^ 2 + X ^ 3)
            Select Case X
                Case Is < A
                    MY = P * B * X / (6 * E * MOI * L) * (L ^ 2 - B ^ 2 - X ^ 2)
                Case Is = A
                    MY = P * A ^ 2 * B ^ 2 / (3 * E * MOI * L) 'UNIFIED
            End Select
            I = MX + MY
            If I > DMAX Then DMAX = I
        Next X
        ' Swapping A and B lets the same formulas scan the other segment from end 2. Because A is
        ' ByRef, the caller's A is left holding the original B.
        A = B
        B = L - A
        For X = 0 To A Step IMAX
            MX = W * X / (24 * E * MOI) * (L ^ 3 - 2 * L * X ^ 2 + X ^ 3)
            Select Case X
                Case Is < A
                    MY = P * B * X / (6 * E * MOI * L) * (L ^ 2 - B ^ 2 - X ^ 2)
                Case Is = A
                    MY = P * A ^ 2 * B ^ 2 / (3 * E * MOI * L) 'UNIFIED
            End Select
            I = MX + MY
            If I > DMAX Then DMAX = I
        Next X
        ' The largest sampled deflection is divided by 12, as in the cantilever case.
        DMAX = DMAX / 12
        If SWAP Then
            X = R1
            R1 = R2
            R2 = X
            X = M1
            M1 = M2
            M2 = X
        End If
pp_exit:
        ' Every exit passes through this line, so the wait state set on entry is always turned
        ' off.
        Call Set_App_Wait(False)

    End Function
End Class
