Partial Friend Class CalcMonitor
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------------------------
    '   Purpose:    performs the monitor and appurtenances design and sets the results in 
    '               GRD_REQS
    '   Inputs:     P_UP    - pressure the upstream station inlet piping (non-MAOP)
    '               P_INT   - pressure the inlet piping
    '               P_DN    - pressure the downstream station inlet piping (non-MAOP)
    '               P_OUT   - pressure the outlet piping
    '               MAOP_UP - MAOP of upstream station inlet piping
    '               MAOP_INT- MAOP of the inlet piping
    '               MAOP_DN - MAOP of the downstream station inlet piping
    '               MAOP_OUT- MAOP of the outlet piping
    '               PRTG()  - MAOP of each row
    '   Outputs:    GRD_REQS - design pressure, MAOP and utilization of each row
    '   Calls:      FNCT_CALCFACT.Calc_Fact
    '               FNCT_HOOP.Calc_SDesign
    '-------------------------------------------------------------------------------------------------
    Public Sub Calc_Design(ByRef P_UP As Single, ByVal P_INT As Single, ByVal P_DN As Single, _
                           ByVal P_OUT As Single, ByRef MAOP_UP As Single, ByRef MAOP_INT As Single, _
                           ByRef MAOP_DN As Single, ByRef MAOP_OUT As Single)

        Dim PL           As Single
        Dim PR           As Single
        Dim TLOW         As Single
        Dim T            As Single
        Dim D            As Single
        Dim TSTR         As String
        Dim P            As Single
        Dim MAP          As Single
        Dim MAOP         As Single
        Dim ROW          As Short
        Dim I            As Short
        Dim DESIGNF      As Single
        Dim CalcFact     As Single
        Dim UnitStr      As String
        Dim DU           As Single
        Dim IDX          As Short
        Dim STLT As Single
        Dim plasticlowt As Single
        Dim plasticd As Single
        Dim plasticT As Single

        '   Get factor used for converting to barg for calculation
        UnitStr = UNIT_LST_PUS1.Text
        ' Every displayed pressure is an internal value divided by this factor; for example, P =
        ' 10 with CalcFact = 2 shows as 5 followed by the unit text.
        CalcFact = Calc_Fact("PUS", UnitStr, 0.0F)

        ' STLT, PL and PR accumulate the steel pipe with the largest diameter-to-wall ratio. They
        ' start at zero so that a run with no steel leaves PL and PR at zero, which later writes
        ' "No Steel Pipe".
        STLT = 0
        PL = 0
        PR = 0

        'The monitor steel piping is the smallest thickness-to-diameter steel pipe downstream of the monitor location
        plasticlowt = 0
        ' Same accumulation for plastic; plasticd and plasticT stay zero when no plastic pipe is
        ' listed, which gives "No Plastic Pipe" in row 1.
        plasticd = 0
        plasticT = 0

        ' Calc first upstream smallest thickness-to-diameter ratio (TLOW)
        For I = 0 To COMP_SUPPLY.Items.Count - 1
            TSTR = COMP_SUPPLY.Items(I).ToString

            ' A return of -1 means the entry is not a pipe, so it is skipped.
            IDX = Get_Comp_Pipe_IDX(TSTR)
            If IDX = -1 Then Continue For

            ' OD and T are both scaled by the pipe's DU factor, so pipes recorded in different
            ' units are compared and passed on in the same units.
            DU = PIPE(IDX).DU
            D = PIPE(IDX).OD * DU
            T = PIPE(IDX).T * DU
            ' This is diameter over wall thickness, so a larger value means a thinner wall
            ' relative to size. For example, 168.3/4.8 ≈ 35.1 beats 114.3/6.0 ≈ 19.1, so the first
            ' of these pipes governs.
            TLOW = D / T
            Select Case UCase(MakeStr(PIPE(IDX).MTRL))
                Case "STEEL - CARBON"
                    ' The strict comparison keeps the first pipe found when two share the same
                    ' ratio.
                    If TLOW > STLT Then
                        STLT = TLOW
                        PL = D
                        PR = T
                    End If
                ' All four plastic grades share one accumulator, so the thinnest-walled plastic of
                ' any grade governs row 1.
                Case "PLASTIC - MDPE", "PLASTIC - HDPE", "PLASTIC - PE", "PLASTIC - PA11"
                    If TLOW > plasticlowt Then
                        plasticlowt = TLOW
                        plasticd = D
                        plasticT = T
                    End If
                Case Else
                    Continue For
            End Select
        Next I
        '   Determine design pressure and parallel load line pressure
        '   P_OUT is a parameter to the subroutine, although it appears no
        '   assignment is made
        MAP = P_UP

        '   Every pipeline element must be MAOP or higher than P_UP.
        If MAOP_UP > MAP Then MAP = MAOP_UP

        '   Upstream elements
        For ROW = 0 To 1
            ' Rows whose cell 3 reads "N/A" are left untouched and keep whatever their cells
            ' already show.
            If GRD_REQS.Rows(ROW).Cells(3).Value <> "N/A" Then
                DESIGNF = CVal(GRD_REQS.Rows(ROW).Cells(2).Value)
                ' A missing, zero or negative factor becomes 1. This keeps the later division by
                ' DESIGNF finite and leaves the pressure unscaled.
                If DESIGNF <= 0.0F Then DESIGNF = 1.0F
                ' Reset so that a pressure from the previous row cannot carry into this one; if P
                ' is still zero after Calc_SDesign, cell 4 is written blank below.
                P = 0
                Select Case ROW
                    Case 0   '   Steel pipe
                        ' Steel and plastic rows both pass "S" as the first argument and differ
                        ' only in the governing diameter and thickness. MAP and DESIGNF are the
                        ' other inputs, and P is read afterwards as the result.
                        If (PL <> 0.0F) And (PR <> 0.0F) Then
                            Calc_SDesign("S", PL, PR, P, MAP, DESIGNF)
                        Else
                            GRD_REQS.Rows(ROW).Cells(4).Value = "No Steel Pipe"
                            Continue For
                        End If
                    Case 1  '   Plastic pipe
                        If (plasticd <> 0.0F) And (plasticT <> 0.0F) Then
                            Calc_SDesign("S", plasticd, plasticT, P, MAP, DESIGNF)
                        Else
                            GRD_REQS.Rows(ROW).Cells(4).Value = "No Plastic Pipe"
                            Continue For
                        End If
                End Select

                'We need to figure out if any of these lines have zero pressure.
                If (P <> 0.0F) Then
                    ' The conversion by CalcFact applies only to the displayed text; P itself
                    ' stays in internal units for the utilization below.
                    TSTR = Format(P / CalcFact, DEC(33).FORMAT_STR) + " " + UnitStr
                Else
                    TSTR = ""
                End If

                GRD_REQS.Rows(ROW).Cells(4).Value = TSTR
                ' Utilization divides internal P by internal MAOP, so CalcFact cancels and the
                ' percentage does not depend on the chosen unit.
                MAOP = PRTG(ROW)
                If MAOP > 0.0F Then
                    TSTR = Format(MAOP / CalcFact, DEC(33).FORMAT_STR) + " " + UnitStr
                Else
                    TSTR = ""
                End If

                GRD_REQS.Rows(ROW).Cells(5).Value = TSTR

                If MAOP > 0.0F Then
                    ' For example, P = 140 and MAOP = 200 gives 70 %. A zero or negative MAOP
                    ' leaves both the MAOP and utilization cells blank instead of dividing by it.
                    TSTR = Format(100.0F * (P / MAOP), DEC(35).FORMAT_STR) + " %"
                Else
                    TSTR = ""
                End If

                GRD_REQS.Rows(ROW).Cells(6).Value = TSTR
            End If
        Next ROW

        ' Rows 2 and 3 use no pipe geometry; their design pressure is MAP divided by the row's
        ' factor, so MAP = 70 with factor 0.5 gives P = 140.
        For ROW = 2 To 3
            If GRD_REQS.Rows(ROW).Cells(3).Value <> "N/A" Then
                DESIGNF = CVal(GRD_REQS.Rows(ROW).Cells(2).Value)
                If DESIGNF <= 0.0F Then DESIGNF = 1.0F
                P = MAP / DESIGNF
                TSTR = Format(P / CalcFact, DEC(33).FORMAT_STR) + " " + UnitStr
                GRD_REQS.Rows(ROW).Cells(4).Value = TSTR
                MAOP = PRTG(ROW)
                If MAOP > 0.0F Then
                    TSTR = Format(MAOP / CalcFact, DEC(33).FORMAT_STR) + " " + UnitStr
                Else
                    TSTR = ""
                End If
                GRD_REQS.Rows(ROW).Cells(5).Value = TSTR
                If MAOP > 0.0F Then
                    TSTR = Format(100.0F * (P / MAOP), DEC(35).FORMAT_STR) + " %"
                Else
                    TSTR = ""
                End If
                GRD_REQS.Rows(ROW).Cells(6).Value = TSTR
            End If
        Next ROW

        '----------------------- Internal Piping ----------------------- 
        STLT = 0.0F
        PL = 0
        PR = 0
        For I = 0 To COMP_INT.Items.Count - 1 'get the lowest t to r ratio
            TSTR = COMP_INT.Items(I).ToString

            IDX = Get_Comp_Pipe_IDX(TSTR)
            If IDX = -1 Then Continue For

            DU = PIPE(IDX).DU
            D = PIPE(IDX).OD * DU
            T = PIPE(IDX).T * DU
            ' Only carbon steel passes this Select; every other material skips the ratio
            ' comparison.
            TLOW = D / T
            Select Case UCase(MakeStr(PIPE(IDX).MTRL))
                Case "STEEL - CARBON"
                Case Else
                    Continue For
            End Select
            ' The same strict maximum as in the supply scan, so the first of equal ratios is kept.
            If TLOW > STLT Then
                STLT = TLOW
                PL = D
                PR = T
            End If

        Next I

        '   Get P for internal piping elements.
        ROW = 4
        ' Row 4 uses the upstream MAP, because MAP is not reassigned until the outlet section.
        If GRD_REQS.Rows(ROW).Cells(3).Value <> "N/A" Then
            DESIGNF = CVal(GRD_REQS.Rows(ROW).Cells(2).Value)
            If DESIGNF <= 0.0F Then DESIGNF = 1.0F
            If (PL <> 0.0F) And (PR <> 0.0F) Then
                Calc_SDesign("S", PL, PR, P, MAP, DESIGNF)
                TSTR = Format(P / CalcFact, DEC(33).FORMAT_STR) + " " + UnitStr
            Else
                GRD_REQS.Rows(ROW).Cells(4).Value = "No Steel Pipe"
                ' Jumping to SKIP0 bypasses only the rest of row 4, so when the internal run yields
                ' no steel pipe rows 5, 6 and 11 are still updated before the outlet section. When
                ' row 4 is "N/A", the jump is never reached and rows 5 and 6 are still computed.
                GoTo SKIP0
            End If

            GRD_REQS.Rows(ROW).Cells(4).Value = TSTR
            MAOP = PRTG(ROW)
            If MAOP > 0.0F Then
                TSTR = Format(MAOP / CalcFact, DEC(33).FORMAT_STR) + " " + UnitStr
            Else
                TSTR = ""
            End If
            GRD_REQS.Rows(ROW).Cells(5).Value = TSTR

            If MAOP > 0.0F Then
                TSTR = Format(100.0F * (P / MAOP), DEC(35).FORMAT_STR) + " %"
            Else
                TSTR = ""
            End If

            GRD_REQS.Rows(ROW).Cells(6).Value = TSTR
        End If

SKIP0:
        ' These are factor rows for the internal section, computed like rows 2 and 3 from the
        ' upstream MAP.
        For ROW = 5 To 6
            If GRD_REQS.Rows(ROW).Cells(3).Value <> "N/A" Then
                DESIGNF = CVal(GRD_REQS.Rows(ROW).Cells(2).Value)
                If DESIGNF <= 0.0F Then DESIGNF = 1.0F
                P = MAP / DESIGNF
                TSTR = Format(P / CalcFact, DEC(33).FORMAT_STR) + " " + UnitStr
                GRD_REQS.Rows(ROW).Cells(4).Value = TSTR
                MAOP = PRTG(ROW)
                If MAOP > 0.0F Then
                    TSTR = Format(MAOP / CalcFact, DEC(33).FORMAT_STR) + " " + UnitStr
                Else
                    TSTR = ""
                End If
                GRD_REQS.Rows(ROW).Cells(5).Value = TSTR
                If MAOP > 0.0F Then
                    TSTR = Format(100.0F * (P / MAOP), DEC(35).FORMAT_STR) + " %"
                Else
                    TSTR = ""
                End If
                GRD_REQS.Rows(ROW).Cells(6).Value = TSTR
            End If
        Next ROW

SKIP1:
        ' Row 11 is out of sequence but is computed here, before MAP is replaced by the downstream
        ' value. It is therefore judged against the upstream MAP, like rows 2, 3, 5 and 6.
        ROW = 11
        If GRD_REQS.Rows(ROW).Cells(3).Value <> "N/A" Then
            DESIGNF = CVal(GRD_REQS.Rows(ROW).Cells(2).Value)
            If DESIGNF <= 0.0F Then DESIGNF = 1.0F
            P = MAP / DESIGNF
            TSTR = Format(P / CalcFact, DEC(33).FORMAT_STR) + " " + UnitStr
            GRD_REQS.Rows(ROW).Cells(4).Value = TSTR
            MAOP = PRTG(ROW)
            If MAOP > 0.0F Then
                TSTR = Format(MAOP / CalcFact, DEC(33).FORMAT_STR) + " " + UnitStr
            Else
                TSTR = ""
            End If
            GRD_REQS.Rows(ROW).Cells(5).Value = TSTR
            If MAOP > 0.0F Then
                TSTR = Format(100.0F * (P / MAOP), DEC(35).FORMAT_STR) + " %"
            Else
                TSTR = ""
            End If
            GRD_REQS.Rows(ROW).Cells(6).Value = TSTR
        End If

        '-----------------------OUTLET Load Line ----------------------- 
        '  Calc first upstream TLOW
        STLT = 0
        ' Both accumulators are cleared so that supply and internal pipes cannot govern the outlet
        ' rows.
        PL = 0
        PR = 0
        plasticlowt = 0
        plasticd = 0
        plasticT = 0
        'The monitor steel piping is the the smallest thickness-to-diameter steel pipe downstream of the monitor location
        For I = 0 To COMP_OUT.Items.Count - 1 'get the lowest t to r ratio
            TSTR = COMP_OUT.Items(I).ToString

            IDX = Get_Comp_Pipe_IDX(TSTR)
            If IDX = -1 Then Continue For

            DU = PIPE(IDX).DU
            D = PIPE(IDX).OD * DU
            T = PIPE(IDX).T * DU
            'Checks for plastics and skips acquiring minimum t/r as if plastic were steel
            TLOW = D / T
            Dim Mtrlstr = UCase(MakeStr(PIPE(IDX).MTRL))
            Select Case Mtrlstr
                Case "STEEL - CARBON"
                    If TLOW > STLT Then
                        STLT = TLOW
                        PL = D
                        PR = T
                    End If
                Case "PLASTIC - MDPE", "PLASTIC - HDPE", "PLASTIC - PE", "PLASTIC - PA11"
                    If TLOW > plasticlowt Then
                        plasticlowt = TLOW
                        plasticd = D
                        plasticT = T
                    End If
                Case Else
                    Continue For
            End Select
        Next I

        '---- We don't want to compare this against inlet piping or compressors----
        For I = 0 To COMP_DOWN.Items.Count - 1 'get the lowest t to r ratio
            TSTR = COMP_DOWN.Items(I).ToString

            IDX = Get_Comp_Pipe_IDX(TSTR)
            If IDX = -1 Then Continue For

            DU = PIPE(IDX).DU
            D = PIPE(IDX).OD * DU
            T = PIPE(IDX).T * DU
            'Checks for plastics and skips acquiring minimum t/r as if plastic were steel
            TLOW = D / T
            Dim mtrlst As String = UCase(MakeStr(PIPE(IDX).MTRL))
            Select Case mtrlst
                Case "STEEL - CARBON"
                    If TLOW > STLT Then
                        STLT = TLOW
                        PL = D
                        PR = T
                    End If
                Case "PLASTIC - MDPE", "PLASTIC - HDPE", "PLASTIC - PE", "PLASTIC - PA11"
                    If TLOW > plasticlowt Then
                        plasticlowt = TLOW
                        plasticd = D
                        plasticT = T
                    End If
                Case Else
                    Continue For
            End Select
        Next I
        '-----------------------------------------------------------------------------

        '   Determine design pressure and parallel load line pressure
        MAP = P_DN

        '   Every pipeline element must be MAOP or higher than P_DN.
        If MAOP_DN > MAP Then MAP = MAOP_DN
        ' MAP becomes the largest of P_DN, MAOP_DN, P_OUT and MAOP_OUT; for example, 4, 6, 5 and 7
        ' give MAP = 7.
        If P_OUT > MAP Then MAP = P_OUT
        If MAOP_OUT > MAP Then MAP = MAOP_OUT

        '       Get P for all applicable downstream elements
        '   Outlet Load Line, Full and Regulator Load Line
        For ROW = 7 To 8
            ' Rows 7 and 8 repeat the logic of rows 0 and 1 for the outlet and downstream pipes,
            ' using the downstream MAP.
            If GRD_REQS.Rows(ROW).Cells(3).Value <> "N/A" Then
                DESIGNF = CVal(GRD_REQS.Rows(ROW).Cells(2).Value)
                If DESIGNF <= 0.0F Then DESIGNF = 1.0F
                P = 0
                Select Case ROW
                    Case 7   '   Steel pipe
                        If (PL <> 0.0F) And (PR <> 0.0F) Then
                            Calc_SDesign("S", PL, PR, P, MAP, DESIGNF)
                        Else
                            GRD_REQS.Rows(ROW).Cells(4).Value = "No Steel Pipe"
                            Continue For
                        End If
                        'Checks for plastics and skips acquiring minimum t/r as if plastic were steel (fine if never zero or unpopulated)
                    Case 8  '   Plastic pipe
                        If (plasticd <> 0.0F) And (plasticT <> 0.0F) Then
                            ' Plastic also goes through Calc_SDesign with the "S" argument and the
                            ' downstream MAP.
                            Calc_SDesign("S", plasticd, plasticT, P, MAP, DESIGNF)
                        Else
                            GRD_REQS.Rows(ROW).Cells(4).Value = "No Plastic Pipe"
                            Continue For
                        End If
                End Select

                'We need to figure out if any of these lines have zero pressure.
                If (P <> 0.0F) Then
                    TSTR = Format(P / CalcFact, DEC(33).FORMAT_STR) + " " + UnitStr
                Else
                    TSTR = ""
                End If

                GRD_REQS.Rows(ROW).Cells(4).Value = TSTR
                MAOP = PRTG(ROW)
                If MAOP > 0.0F Then
                    TSTR = Format(MAOP / CalcFact, DEC(33).FORMAT_STR) + " " + UnitStr
                Else
                    TSTR = ""
                End If

                GRD_REQS.Rows(ROW).Cells(5).Value = TSTR

                If MAOP > 0.0F Then
                    TSTR = Format(100.0F * (P / MAOP), DEC(35).FORMAT_STR) + " %"
                Else
                    TSTR = ""
                End If

                GRD_REQS.Rows(ROW).Cells(6).Value = TSTR
            End If
        Next

        ' The downstream factor rows scale the downstream MAP by each row's factor. Unlike rows 7
        ' and 8, they always write a pressure, even when it is zero.
        For ROW = 9 To 10
            If GRD_REQS.Rows(ROW).Cells(3).Value <> "N/A" Then
                DESIGNF = CVal(GRD_REQS.Rows(ROW).Cells(2).Value)
                If DESIGNF <= 0.0F Then DESIGNF = 1.0F
                ' For example, MAP = 7 with factor 0.72 gives P ≈ 9.72 before the division by
                ' CalcFact for display.
                P = MAP / DESIGNF
                TSTR = Format(P / CalcFact, DEC(33).FORMAT_STR) + " " + UnitStr
                GRD_REQS.Rows(ROW).Cells(4).Value = TSTR
                MAOP = PRTG(ROW)
                If MAOP > 0.0F Then
                    TSTR = Format(MAOP / CalcFact, DEC(33).FORMAT_STR) + " " + UnitStr
                Else
                    TSTR = ""
                End If
                GRD_REQS.Rows(ROW).Cells(5).Value = TSTR
                If MAOP > 0.0F Then
                    TSTR = Format(100.0F * (P / MAOP), DEC(35).FORMAT_STR) + " %"
                Else
                    TSTR = ""
                End If
                GRD_REQS.Rows(ROW).Cells(6).Value = TSTR
            End If
        Next ROW

    End Sub
End Class
