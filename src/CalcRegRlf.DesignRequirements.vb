Partial Friend Class CalcRegRlf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills columns 4 to 6 of GRD_REQS segment by segment: supply, intermediate, outlet and stack.
    ''' Each segment first scans its component list for the steel pipe, and the plastic pipe where
    ''' used, with the largest diameter-to-wall ratio. It then takes the governing pressure as the
    ''' larger of the operating pressure and the MAOP. Pipe rows pass these to Calc_SDesign, while
    ''' flange and body rows divide the pressure by the design factor. The row numbers used here
    ''' must match the layout built by Make_Grid_rr.
    ''' </summary>
    Public Sub Calc_Design(P_UP As Single, P_INT As Single, P_OUT As Single, P_STK As Single, ByRef MAOP_UP As Single, ByRef MAOP_INT As Single, ByRef MAOP_OUT As Single)
        Dim SPEC_FCTR As Single
        Dim DESIGN_STRESS As Single
        Dim STRESS_RATIO As Single
        Dim PRESSURE As Single
        Dim DIAMETER As Single
        Dim PIPE_RATING As Single
        Dim PIPE_MAOP As Single
        Dim REQ_FACTOR As Single
        Dim WALL_THICKNESS As Single
        Dim RATIO As Single
        Dim GOV_SPEC As Single
        Dim CONV_TXT As String
        Dim GUAGE_PRES As Single
        Dim CONV_FAC As Single
        Dim GAS_TYPE As String
        Dim DIAMETER_UNIT As Single

        Dim j As Short
        Dim k As Short
        Dim I As Short
        Dim REQ_PRES As Single
        Dim VAL_TXT As String
        Dim MY_CELL As DataGridViewCell
        Dim TEMP_PRESS As Single
        Dim WORK As Single
        Dim PIPE_IDX As Short
        Dim TEMPVAL As String
        Dim MAX_RATIO As Single
        Dim MAX_DIAMETER As Single
        Dim MAX_WALL_THICKNESS As Single
        Dim BEST_RATIO As Single
        Dim BEST_WALL_THICKNESS As Single
        Dim BEST_DIAMETER As Single

        ' The unit chosen in the combo sets CONV_FAC. Every pressure is divided by it only when
        ' formatted for display, so the arithmetic below stays in the internal unit.
        CONV_TXT = UNIT_LST_PUS1.Text
        CONV_FAC = Calc_Fact("PUS", CONV_TXT, 0)
        MAX_RATIO = 0
        MAX_WALL_THICKNESS = 0
        MAX_DIAMETER = 0
        BEST_RATIO = 0
        BEST_WALL_THICKNESS = 0
        BEST_DIAMETER = 0
        ' Scans the supply components and keeps two thin-wall candidates: the carbon steel pipe
        ' with the largest D/t ratio (MAX_*) and the plastic pipe with the largest D/t ratio
        ' (BEST_*).
        For k = 0 To COMP_SUPPLY.Items.Count - 1
            GAS_TYPE = COMP_SUPPLY.Items(k).ToString
            j = Get_Comp_Pipe_IDX(GAS_TYPE)
            ' A component with no matching pipe entry is skipped and does not count toward either
            ' candidate.
            If j = -1 Then GoTo Next_PIPE
            DIAMETER_UNIT = PIPE(j).DU
            DIAMETER = PIPE(j).OD * DIAMETER_UNIT
            WALL_THICKNESS = PIPE(j).T * DIAMETER_UNIT
            ' Diameter and wall are both scaled by the same DU, so the ratio has no units. For
            ' example, OD 4.5 with wall 0.237 gives a ratio of about 18.99.
            RATIO = DIAMETER / WALL_THICKNESS
            ' GAS_TYPE is reused here to hold the pipe material. Upper-casing it makes the
            ' material match below independent of case.
            GAS_TYPE = UCase(MakeStr(PIPE(j).MTRL))
            Select Case GAS_TYPE
                Case "STEEL - CARBON"
                    If RATIO > MAX_RATIO Then
                        MAX_RATIO = RATIO
                        MAX_DIAMETER = DIAMETER
                        MAX_WALL_THICKNESS = WALL_THICKNESS
                    End If
                    ' Steel jumps past the plastic comparison, so a steel pipe can never become
                    ' the BEST_* candidate.
                    GoTo Next_PIPE
                ' The four plastic grades have an empty branch on purpose. They fall through to
                ' the BEST_* comparison, while any other material is skipped by Case Else.
                Case "PLASTIC - MDPE", "PLASTIC - HDPE", "PLASTIC - PE", "PLASTIC - PA11"
                Case Else
                    GoTo Next_PIPE
            End Select
            If RATIO > BEST_RATIO Then
                BEST_RATIO = RATIO
                BEST_DIAMETER = DIAMETER
                BEST_WALL_THICKNESS = WALL_THICKNESS
            End If
Next_PIPE:
        Next k
        '   SUPPLY PRESSURE
        REQ_PRES = P_UP
        ' The supply requirement uses whichever is higher, the supply operating pressure or the
        ' supply MAOP. For example, P_UP 60 and MAOP_UP 75 give REQ_PRES 75.
        If MAOP_UP > REQ_PRES Then REQ_PRES = MAOP_UP
        For I = 0 To 1
            ' A row marked "N/A" in the Specification column is left untouched. Its earlier
            ' results stay in place.
            If GRD_REQS.Rows(I).Cells(3).Value = "N/A" Then GoTo NEXT_I
            'Operating Pressure Design
            SPEC_FCTR = CVal(GRD_REQS.Rows(I).Cells(2).Value)
            ' A design factor of zero or less is replaced by 1, so the division and the design
            ' call never see a zero or negative factor.
            If SPEC_FCTR <= 0 Then SPEC_FCTR = 1
            ' PRESSURE is zeroed first so that, if it comes back unchanged, the row shows a blank
            ' rating rather than a value left over from an earlier row.
            PRESSURE = 0
            ' Row 0 is the steel pipe row and row 1 the plastic pipe row. Each is sized with its
            ' own thin-wall candidate at the same governing pressure.
            Select Case I
                Case 0
                    If MAX_DIAMETER <> 0 And MAX_WALL_THICKNESS <> 0 Then
                        Calc_SDesign("S", MAX_DIAMETER, MAX_WALL_THICKNESS, PRESSURE, REQ_PRES, SPEC_FCTR)
                    Else
                        ' With no steel pipe among the supply components, the message replaces the
                        ' rating. The jump leaves the rated and ratio cells as they were.
                        GRD_REQS.Rows(I).Cells(4).Value = "No Steel Pipe"
                        GoTo NEXT_I
                    End If
                Case 1
                    If BEST_DIAMETER <> 0 And BEST_WALL_THICKNESS <> 0 Then
                        Calc_SDesign("S", BEST_DIAMETER, BEST_WALL_THICKNESS, PRESSURE, REQ_PRES, SPEC_FCTR)
                    Else
                        GRD_REQS.Rows(I).Cells(4).Value = "No Plastic Pipe"
                        GoTo NEXT_I
                    End If
            End Select

            If PRESSURE <> 0 Then
                ' DEC(33) supplies the format for pressures and DEC(35) the format for
                ' percentages. For example, with CONV_FAC 2 an internal 150 is shown as 75
                ' followed by the unit text.
                TEMPVAL = Format(PRESSURE / CONV_FAC, DEC(33).FORMAT_STR) & " " & CONV_TXT
            Else
                TEMPVAL = ""
            End If
            GRD_REQS.Rows(I).Cells(4).Value = TEMPVAL
            ' The rated strength for the row comes from PRTG at the same index, so PRTG must have
            ' an entry for every row used here.
            TEMP_PRESS = PRTG(I)
            If TEMP_PRESS > 0 Then
                TEMPVAL = Format(TEMP_PRESS / CONV_FAC, DEC(33).FORMAT_STR) & " " & CONV_TXT
            Else
                TEMPVAL = ""
            End If
            GRD_REQS.Rows(I).Cells(5).Value = TEMPVAL
            If TEMP_PRESS > 0 Then
                ' Required over rated, as a percentage. For example, 150 required against 300
                ' rated shows 50 %, and values over 100 % mean the rating falls short.
                TEMPVAL = Format(PRESSURE / TEMP_PRESS * 100, DEC(35).FORMAT_STR) & " %"
            Else
                TEMPVAL = ""
            End If
            GRD_REQS.Rows(I).Cells(6).Value = TEMPVAL
NEXT_I:
        Next I

        'Regulator Pressure Design
        For I = 2 To 3
            If GRD_REQS.Rows(I).Cells(3).Value = "N/A" Then GoTo Next_I2
            SPEC_FCTR = CVal(GRD_REQS.Rows(I).Cells(2).Value)
            If SPEC_FCTR <= 0 Then SPEC_FCTR = 1
            ' Flange and body rows (2 steel, 3 iron) need no pipe geometry. The minimum rating is
            ' the governing pressure divided by the design factor. For example, 75 with a factor
            ' of 0.5 gives 150.
            PRESSURE = REQ_PRES / SPEC_FCTR
            'convert to gauge/inches
            TEMPVAL = Format(PRESSURE / CONV_FAC, DEC(33).FORMAT_STR) & " " & CONV_TXT
            GRD_REQS.Rows(I).Cells(4).Value = TEMPVAL
            TEMP_PRESS = PRTG(I)
            If TEMP_PRESS > 0 Then
                TEMPVAL = Format(TEMP_PRESS / CONV_FAC, DEC(33).FORMAT_STR) & " " & CONV_TXT
            Else
                TEMPVAL = ""
            End If
            GRD_REQS.Rows(I).Cells(5).Value = TEMPVAL
            If TEMP_PRESS > 0 Then
                TEMPVAL = Format(PRESSURE / TEMP_PRESS * 100, DEC(35).FORMAT_STR) & " %"
            Else
                TEMPVAL = ""
            End If
            GRD_REQS.Rows(I).Cells(6).Value = TEMPVAL
Next_I2:
        Next I


        ' Row 14, instrument piping, is rated against the supply pressure. It has to run here,
        ' before REQ_PRES is reassigned for the intermediate segment.
        I = 14
        If GRD_REQS.Rows(I).Cells(3).Value = "N/A" Then GoTo Next_I14
        SPEC_FCTR = CVal(GRD_REQS.Rows(I).Cells(2).Value)
        If SPEC_FCTR <= 0 Then SPEC_FCTR = 1
        PRESSURE = REQ_PRES / SPEC_FCTR
        'convert to gauge/inches
        TEMPVAL = Format(PRESSURE / CONV_FAC, DEC(33).FORMAT_STR) & " " & CONV_TXT
        GRD_REQS.Rows(I).Cells(4).Value = TEMPVAL
        TEMP_PRESS = PRTG(I)
        If TEMP_PRESS > 0 Then
            TEMPVAL = Format(TEMP_PRESS / CONV_FAC, DEC(33).FORMAT_STR) & " " & CONV_TXT
        Else
            TEMPVAL = ""
        End If
        GRD_REQS.Rows(I).Cells(5).Value = TEMPVAL
        If TEMP_PRESS > 0 Then
            TEMPVAL = Format(PRESSURE / TEMP_PRESS * 100, DEC(35).FORMAT_STR) & " %"
        Else
            TEMPVAL = ""
        End If
        GRD_REQS.Rows(I).Cells(6).Value = TEMPVAL
Next_I14:

        MAX_RATIO = 0
        MAX_WALL_THICKNESS = 0
        MAX_DIAMETER = 0
        ' The intermediate segment considers only carbon steel pipe. Plastic and other materials
        ' fall to Case Else and are ignored.
        For k = 0 To COMP_INT.Items.Count - 1
            GAS_TYPE = COMP_INT.Items(k).ToString
            j = Get_Comp_Pipe_IDX(GAS_TYPE)
            If j = -1 Then GoTo Next_PIPE2
            DIAMETER_UNIT = PIPE(j).DU
            DIAMETER = PIPE(j).OD * DIAMETER_UNIT
            WALL_THICKNESS = PIPE(j).T * DIAMETER_UNIT
            RATIO = DIAMETER / WALL_THICKNESS
            GAS_TYPE = UCase(MakeStr(PIPE(j).MTRL))
            Select Case GAS_TYPE
                Case "STEEL - CARBON"
                    If RATIO > MAX_RATIO Then
                        MAX_RATIO = RATIO
                        MAX_DIAMETER = DIAMETER
                        MAX_WALL_THICKNESS = WALL_THICKNESS
                    End If
                Case Else
                    GoTo Next_PIPE2
            End Select
Next_PIPE2:
        Next k
        REQ_PRES = P_INT
        ' Intermediate requirement: the larger of P_INT and MAOP_INT.
        If MAOP_INT > REQ_PRES Then REQ_PRES = MAOP_INT

        I = 4
        '"Intermediate Pressure still Operating Pressure design
        If GRD_REQS.Rows(I).Cells(3).Value = "N/A" Then GoTo Next_I4
        SPEC_FCTR = CVal(GRD_REQS.Rows(I).Cells(2).Value)
        If SPEC_FCTR <= 0 Then SPEC_FCTR = 1
        ' Row 4 is sized like the supply steel pipe row, but it always formats PRESSURE without a
        ' zero check.
        If MAX_DIAMETER <> 0 And MAX_WALL_THICKNESS <> 0 Then
            Calc_SDesign("S", MAX_DIAMETER, MAX_WALL_THICKNESS, PRESSURE, REQ_PRES, SPEC_FCTR)
            TEMPVAL = Format(PRESSURE / CONV_FAC, DEC(33).FORMAT_STR) & " " & CONV_TXT
        Else
            GRD_REQS.Rows(I).Cells(4).Value = "No Steel Pipe"
            GoTo Next_I4
        End If
        GRD_REQS.Rows(I).Cells(4).Value = TEMPVAL
        TEMP_PRESS = PRTG(I)
        If TEMP_PRESS > 0 Then
            TEMPVAL = Format(TEMP_PRESS / CONV_FAC, DEC(33).FORMAT_STR) & " " & CONV_TXT
        Else
            TEMPVAL = ""
        End If
        GRD_REQS.Rows(I).Cells(5).Value = TEMPVAL
        If TEMP_PRESS > 0 Then
            TEMPVAL = Format(PRESSURE / TEMP_PRESS * 100, DEC(35).FORMAT_STR) & " %"
        Else
            TEMPVAL = ""
        End If
        GRD_REQS.Rows(I).Cells(6).Value = TEMPVAL
Next_I4:

        '"Regulator Intermediate Pressure"
        For I = 5 To 6
            If GRD_REQS.Rows(I).Cells(3).Value = "N/A" Then GoTo Next_I5_6
            SPEC_FCTR = CVal(GRD_REQS.Rows(I).Cells(2).Value)
            If SPEC_FCTR <= 0 Then SPEC_FCTR = 1
            ' Intermediate flange and body rows (5 steel, 6 iron) use the same
            ' pressure-over-factor rule as rows 2 and 3.
            PRESSURE = REQ_PRES / SPEC_FCTR
            'convert to gauge/inches
            TEMPVAL = Format(PRESSURE / CONV_FAC, DEC(33).FORMAT_STR) & " " & CONV_TXT
            GRD_REQS.Rows(I).Cells(4).Value = TEMPVAL
            TEMP_PRESS = PRTG(I)
            If TEMP_PRESS > 0 Then
                TEMPVAL = Format(TEMP_PRESS / CONV_FAC, DEC(33).FORMAT_STR) & " " & CONV_TXT
            Else
                TEMPVAL = ""
            End If
            GRD_REQS.Rows(I).Cells(5).Value = TEMPVAL
            If TEMP_PRESS > 0 Then
                TEMPVAL = Format(PRESSURE / TEMP_PRESS * 100, DEC(35).FORMAT_STR) & " %"
            Else
                TEMPVAL = ""
            End If
            GRD_REQS.Rows(I).Cells(6).Value = TEMPVAL
Next_I5_6:
        Next I

        ' All candidates are cleared before the outlet scan, so supply or intermediate pipes
        ' cannot leak into the outlet results.
        MAX_RATIO = 0
        MAX_WALL_THICKNESS = 0
        MAX_DIAMETER = 0
        BEST_RATIO = 0
        BEST_WALL_THICKNESS = 0
        BEST_DIAMETER = 0
        ' Outlet scan, with the same rules as the supply scan: carbon steel goes to MAX_*, the
        ' four plastic grades to BEST_*, and anything else is skipped.
        For k = 0 To COMP_OUT.Items.Count - 1
            GAS_TYPE = COMP_OUT.Items(k).ToString
            j = Get_Comp_Pipe_IDX(GAS_TYPE)
            If j = -1 Then GoTo Next_PIPE_out
            DIAMETER_UNIT = PIPE(j).DU
            DIAMETER = PIPE(j).OD * DIAMETER_UNIT
            WALL_THICKNESS = PIPE(j).T * DIAMETER_UNIT
            RATIO = DIAMETER / WALL_THICKNESS
            GAS_TYPE = UCase(MakeStr(PIPE(j).MTRL))
            Select Case GAS_TYPE
                Case "STEEL - CARBON"
                    If RATIO > MAX_RATIO Then
                        MAX_RATIO = RATIO
                        MAX_DIAMETER = DIAMETER
                        MAX_WALL_THICKNESS = WALL_THICKNESS
                    End If
                    GoTo Next_PIPE_out
                Case "PLASTIC - MDPE", "PLASTIC - HDPE", "PLASTIC - PE", "PLASTIC - PA11"
                Case Else
                    GoTo Next_PIPE_out
            End Select
            If RATIO > BEST_RATIO Then
                BEST_RATIO = RATIO
                BEST_DIAMETER = DIAMETER
                BEST_WALL_THICKNESS = WALL_THICKNESS
            End If
Next_PIPE_out:
        Next k

        For k = 0 To COMP_OUT.Items.Count - 1
            GAS_TYPE = COMP_OUT.Items(k).ToString
            j = Get_Comp_Pipe_IDX(GAS_TYPE)
            If j = -1 Then GoTo Next_PIPE_out2
            DIAMETER_UNIT = PIPE(j).DU
            DIAMETER = PIPE(j).OD * DIAMETER_UNIT
            WALL_THICKNESS = PIPE(j).T * DIAMETER_UNIT
            RATIO = DIAMETER / WALL_THICKNESS
            GAS_TYPE = UCase(MakeStr(PIPE(j).MTRL))
            Select Case GAS_TYPE
                Case "STEEL - CARBON"
                    If RATIO > MAX_RATIO Then
                        MAX_RATIO = RATIO
                        MAX_DIAMETER = DIAMETER
                        MAX_WALL_THICKNESS = WALL_THICKNESS
                    End If
                    GoTo Next_PIPE_out2
                Case "PLASTIC - MDPE", "PLASTIC - HDPE", "PLASTIC - PE", "PLASTIC - PA11"
                Case Else
                    GoTo Next_PIPE_out2
            End Select
            If RATIO > BEST_RATIO Then
                BEST_RATIO = RATIO
                BEST_DIAMETER = DIAMETER
                BEST_WALL_THICKNESS = WALL_THICKNESS
            End If
Next_PIPE_out2:
        Next k

        'Outlet Pressure Design
        REQ_PRES = P_OUT
        If P_OUT > REQ_PRES Then REQ_PRES = P_OUT
        ' Outlet requirement: the larger of the outlet operating pressure and MAOP_OUT.
        If MAOP_OUT > REQ_PRES Then REQ_PRES = MAOP_OUT
        For I = 7 To 8
            If GRD_REQS.Rows(I).Cells(3).Value = "N/A" Then GoTo Next_I7_8
            SPEC_FCTR = CVal(GRD_REQS.Rows(I).Cells(2).Value)
            'Operating Pressure Design
            If SPEC_FCTR <= 0 Then SPEC_FCTR = 1
            PRESSURE = 0
            ' Rows 7 (steel) and 8 (plastic) mirror rows 0 and 1, using the outlet candidates.
            Select Case I
                Case 7
                    If MAX_DIAMETER <> 0 And MAX_WALL_THICKNESS <> 0 Then
                        Calc_SDesign("S", MAX_DIAMETER, MAX_WALL_THICKNESS, PRESSURE, REQ_PRES, SPEC_FCTR)
                    Else
                        GRD_REQS.Rows(I).Cells(4).Value = "No Steel Pipe"
                        GoTo Next_I7_8
                    End If
                Case 8
                    If BEST_DIAMETER <> 0 And BEST_WALL_THICKNESS <> 0 Then
                        Calc_SDesign("S", BEST_DIAMETER, BEST_WALL_THICKNESS, PRESSURE, REQ_PRES, SPEC_FCTR)
                    Else
                        ' This message differs from the supply row's "No Plastic Pipe". Anything
                        ' that reads the cell text must allow for both forms.
                        GRD_REQS.Rows(I).Cells(4).Value = "No Plastic Pipe Assigned"
                        GoTo Next_I7_8
                    End If
            End Select
            If PRESSURE <> 0 Then
                TEMPVAL = Format(PRESSURE / CONV_FAC, DEC(33).FORMAT_STR) & " " & CONV_TXT
            Else
                TEMPVAL = ""
            End If
            GRD_REQS.Rows(I).Cells(4).Value = TEMPVAL
            TEMP_PRESS = PRTG(I)
            If TEMP_PRESS > 0 Then
                TEMPVAL = Format(TEMP_PRESS / CONV_FAC, DEC(33).FORMAT_STR) & " " & CONV_TXT
            Else
                TEMPVAL = ""
            End If
            GRD_REQS.Rows(I).Cells(5).Value = TEMPVAL
            If TEMP_PRESS > 0 Then
                TEMPVAL = Format(PRESSURE / TEMP_PRESS * 100, DEC(35).FORMAT_STR) & " %"
            Else
                TEMPVAL = ""
            End If
            GRD_REQS.Rows(I).Cells(6).Value = TEMPVAL
Next_I7_8:
        Next I

        ' Outlet flange and body rows (9 steel, 10 iron) use governing pressure over design
        ' factor, with the rating from PRTG(9) and PRTG(10).
        For I = 9 To 10
            If GRD_REQS.Rows(I).Cells(3).Value = "N/A" Then GoTo Next_I9_10
            SPEC_FCTR = CVal(GRD_REQS.Rows(I).Cells(2).Value)
            If SPEC_FCTR <= 0 Then SPEC_FCTR = 1
            PRESSURE = REQ_PRES / SPEC_FCTR
            'convert to gauge/inches
            TEMPVAL = Format(PRESSURE / CONV_FAC, DEC(33).FORMAT_STR) & " " & CONV_TXT
            GRD_REQS.Rows(I).Cells(4).Value = TEMPVAL
            TEMP_PRESS = PRTG(I)
            If TEMP_PRESS > 0 Then
                TEMPVAL = Format(TEMP_PRESS / CONV_FAC, DEC(33).FORMAT_STR) & " " & CONV_TXT
            Else
                TEMPVAL = ""
            End If
            GRD_REQS.Rows(I).Cells(5).Value = TEMPVAL
            If TEMP_PRESS > 0 Then
                TEMPVAL = Format(PRESSURE / TEMP_PRESS * 100, DEC(35).FORMAT_STR) & " %"
            Else
                TEMPVAL = ""
            End If
            GRD_REQS.Rows(I).Cells(6).Value = TEMPVAL
Next_I9_10:
        Next I

        'STACK max pipe requirement
        MAX_RATIO = 0
        MAX_WALL_THICKNESS = 0
        MAX_DIAMETER = 0
        ' Only carbon steel from the stack components is considered. The candidate is cleared so
        ' no earlier pipe carries over into the stack result.
        For k = 0 To COMP_STACK.Items.Count - 1
            GAS_TYPE = COMP_STACK.Items(k).ToString
            j = Get_Comp_Pipe_IDX(GAS_TYPE)
            If j = -1 Then GoTo Next_PIPE_S
            DIAMETER_UNIT = PIPE(j).DU
            DIAMETER = PIPE(j).OD * DIAMETER_UNIT
            WALL_THICKNESS = PIPE(j).T * DIAMETER_UNIT
            RATIO = DIAMETER / WALL_THICKNESS
            GAS_TYPE = UCase(MakeStr(PIPE(j).MTRL))
            Select Case GAS_TYPE
                Case "STEEL - CARBON"
                    If RATIO > MAX_RATIO Then
                        MAX_RATIO = RATIO
                        MAX_DIAMETER = DIAMETER
                        MAX_WALL_THICKNESS = WALL_THICKNESS
                    End If
                Case Else
                    GoTo Next_PIPE_S
            End Select
Next_PIPE_S:
        Next k

        '"Stack Pressure
        REQ_PRES = P_STK
        ' The stack requirement is P_STK alone, with no MAOP comparison, so the value that goes
        ' into row 11's pipe design is the stack pressure as given.
        I = 11
        '"Stack Pressure No use for regulator
        If GRD_REQS.Rows(I).Cells(3).Value = "N/A" Then GoTo Next_I11
        SPEC_FCTR = CVal(GRD_REQS.Rows(I).Cells(2).Value)
        If SPEC_FCTR <= 0 Then SPEC_FCTR = 1
        ' Row 11, the stack steel pipe, is sized like the other steel pipe rows, using the stack
        ' candidate.
        If MAX_DIAMETER <> 0 And MAX_WALL_THICKNESS <> 0 Then
            Calc_SDesign("S", MAX_DIAMETER, MAX_WALL_THICKNESS, PRESSURE, REQ_PRES, SPEC_FCTR)
            TEMPVAL = Format(PRESSURE / CONV_FAC, DEC(33).FORMAT_STR) & " " & CONV_TXT
        Else
            GRD_REQS.Rows(I).Cells(4).Value = "No Steel Pipe"
            GoTo Next_I11
        End If
        GRD_REQS.Rows(I).Cells(4).Value = TEMPVAL
        'convert to gauge/inches
        TEMP_PRESS = PRTG(I)
        If TEMP_PRESS > 0 Then
            TEMPVAL = Format(TEMP_PRESS / CONV_FAC, DEC(33).FORMAT_STR) & " " & CONV_TXT
        Else
            TEMPVAL = ""
        End If
        GRD_REQS.Rows(I).Cells(5).Value = TEMPVAL
        If TEMP_PRESS > 0 Then
            TEMPVAL = Format(PRESSURE / TEMP_PRESS * 100, DEC(35).FORMAT_STR) & " %"
        Else
            TEMPVAL = ""
        End If
        GRD_REQS.Rows(I).Cells(6).Value = TEMPVAL
Next_I11:

        ' Stack flange and body rows (12 steel, 13 iron) are required at P_STK over their design
        ' factor.
        For I = 12 To 13
            If GRD_REQS.Rows(I).Cells(3).Value = "N/A" Then GoTo Next_I13
            SPEC_FCTR = CVal(GRD_REQS.Rows(I).Cells(2).Value)
            If SPEC_FCTR <= 0 Then SPEC_FCTR = 1
            PRESSURE = REQ_PRES / SPEC_FCTR
            'convert to gauge/inches
            TEMPVAL = Format(PRESSURE / CONV_FAC, DEC(33).FORMAT_STR) & " " & CONV_TXT
            GRD_REQS.Rows(I).Cells(4).Value = TEMPVAL
            TEMP_PRESS = PRTG(I)
            If TEMP_PRESS > 0 Then
                TEMPVAL = Format(TEMP_PRESS / CONV_FAC, DEC(33).FORMAT_STR) & " " & CONV_TXT
            Else
                TEMPVAL = ""
            End If
            GRD_REQS.Rows(I).Cells(5).Value = TEMPVAL
            If TEMP_PRESS > 0 Then
                TEMPVAL = Format(PRESSURE / TEMP_PRESS * 100, DEC(35).FORMAT_STR) & " %"
            Else
                TEMPVAL = ""
            End If
            GRD_REQS.Rows(I).Cells(6).Value = TEMPVAL
Next_I13:
        Next I

    End Sub
    ''' <summary>
    ''' Lays an editor control over a grid cell and loads the cell's value into it. The cell's row
    ''' and column are recorded in EDIT_ROW and EDIT_COL so the value can be written back once
    ''' editing ends. STYLE 0 loads a list control through Set_List, STYLE 1 copies the value as
    ''' text, and any other STYLE only shows and focuses the control.
    ''' </summary>
    Public Sub Place_Edit(ByVal GRD As DataGridView _
            , ByRef GRD_CELL As DataGridViewCell _
            , ByRef EDIT_DAT As Control _
            , ByRef STYLE As Short)

        Dim MY_RECT As Rectangle
        EDIT_ROW = GRD_CELL.RowIndex
        EDIT_COL = GRD_CELL.ColumnIndex
        ' With cutOverflow True the rectangle is clipped to the visible part of the cell. Its
        ' coordinates are relative to the grid.
        MY_RECT = GRD.GetCellDisplayRectangle(EDIT_COL, EDIT_ROW, True)
        With EDIT_DAT
            ' Errors while moving or sizing the editor are ignored, so it is still loaded, shown
            ' and focused even if positioning fails.
            On Error Resume Next
            ' Adding the grid's own position turns grid coordinates into those of the grid's
            ' container. The editor therefore lines up only when it shares that container with the
            ' grid.
            .Left = MY_RECT.Location.X + GRD.Left
            .Top = MY_RECT.Location.Y + GRD.Top
            .Width = MY_RECT.Width
            On Error GoTo 0
            Select Case STYLE
                Case 0
                    Call Set_List(EDIT_DAT, GRD_CELL.Value)
                Case 1
                    ' CStr turns the cell value into the text shown for editing.
                    .Text = CStr(GRD_CELL.Value)
            End Select
            .Visible = True
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds both grids from scratch. GRD_LIMITS gets 3 limit rows, and GRD_REQS gets 15
    ''' requirement rows whose order is exactly the row numbering that Calc_Design writes to.
    ''' Changing the row order here means changing every index there.
    ''' </summary>
    Public Sub Make_Grid_rr()
        Dim I As Integer
        With GRD_LIMITS
            .ColumnCount = 6
            .RowCount = 3
            ' Fill mode spreads the six limit columns across the grid width. GRD_REQS does not set
            ' it, so its columns keep their auto-resized widths.
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .RowHeadersVisible = False
            .Columns(0).HeaderText = "Item                                "
            ' Frozen and read-only label columns keep the row names in view and stop them from
            ' being edited.
            .Columns(0).Frozen = True
            .Columns(0).ReadOnly = True
            .AutoResizeColumn(0)
            .Rows(0).Cells(0).Value = "Maximum Station Capacity:"
            .Rows(1).Cells(0).Value = "Inlet Pressure:"
            .Rows(2).Cells(0).Value = "Outlet Pressure:"
            .Columns(1).HeaderText = "Minimum"
            .AutoResizeColumn(1)
            .Columns(2).HeaderText = "Maximum"
            .AutoResizeColumn(2)
            .Columns(3).HeaderText = "Calculated"
            .AutoResizeColumn(3)
            .Columns(4).HeaderText = "Units"
            .AutoResizeColumn(4)
            .Columns(5).HeaderText = "% of Maximum"
            .AutoResizeColumn(5)
            ' Columns 3 to 5 are highlighted as the output columns of the limits table.
            .Columns(3).DefaultCellStyle.BackColor = Color.Yellow
            .Columns(4).DefaultCellStyle.BackColor = Color.Yellow
            .Columns(5).DefaultCellStyle.BackColor = Color.Yellow
            For I = 0 To .Columns.Count - 1
                ' Programmatic sort mode turns off click-to-sort on the headers. This keeps rows
                ' at the fixed positions the code addresses by index.
                GRD_LIMITS.Columns(I).SortMode = DataGridViewColumnSortMode.Programmatic
            Next I
        End With

        With GRD_REQS
            .ColumnCount = 7
            .RowCount = 15
            .RowHeadersVisible = False
            .Columns(0).HeaderText = "Segment         "
            .Columns(0).Frozen = True
            .Columns(0).ReadOnly = True
            .AutoResizeColumn(0)
            .Rows(0).Cells(0).Value = "Supply-Inlet:"
            .Rows(1).Cells(0).Value = "Supply-Inlet:"
            .Rows(2).Cells(0).Value = "Supply-Inlet:"
            .Rows(3).Cells(0).Value = "Supply-Inlet:"
            .Rows(4).Cells(0).Value = "Intermediate:"
            .Rows(5).Cells(0).Value = "Intermediate:"
            .Rows(6).Cells(0).Value = "Intermediate:"
            .Rows(7).Cells(0).Value = "Outlet:"
            .Rows(8).Cells(0).Value = "Outlet:"
            .Rows(9).Cells(0).Value = "Outlet:"
            .Rows(10).Cells(0).Value = "Outlet:"
            .Rows(11).Cells(0).Value = "Stack:"
            .Rows(12).Cells(0).Value = "Stack:"
            .Rows(13).Cells(0).Value = "Stack:"
            ' Row 14 gets only a segment label. Its Item cell is left empty.
            .Rows(14).Cells(0).Value = "Instrument Piping:"
            .Columns(1).HeaderText = "Item                    "
            .Columns(1).Frozen = True
            .Columns(1).ReadOnly = True
            .AutoResizeColumn(1)
            .Rows(0).Cells(1).Value = "Pipe, Steel"
            .Rows(1).Cells(1).Value = "Pipe, Plastic"
            .Rows(2).Cells(1).Value = "Flange-Body, Steel"
            .Rows(3).Cells(1).Value = "Flange-Body, Iron"
            .Rows(4).Cells(1).Value = "Pipe, Steel"
            .Rows(5).Cells(1).Value = "Flange-Body, Steel"
            .Rows(6).Cells(1).Value = "Flange-Body, Iron"
            .Rows(7).Cells(1).Value = "Pipe, Steel"
            .Rows(8).Cells(1).Value = "Pipe, Plastic"
            .Rows(9).Cells(1).Value = "Flange-Body, Steel"
            .Rows(10).Cells(1).Value = "Flange-Body, Iron"
            .Rows(11).Cells(1).Value = "Pipe, Steel"
            .Rows(12).Cells(1).Value = "Flange-Body, Steel"
            .Rows(13).Cells(1).Value = "Flange-Body, Iron"
            ' Column 2 holds the design factor and column 3 the specification. Calc_Design reads
            ' both, skipping a row whose specification is "N/A".
            .Columns(2).HeaderText = "Design Factor"
            .AutoResizeColumn(2)
            .Columns(3).HeaderText = "Specification"
            .AutoResizeColumn(3)
            ' The selected unit text is appended straight to the header with no separator. It
            ' reflects the unit chosen at build time.
            .Columns(4).HeaderText = "Min Required Rating" & UNIT_LST_PUS1.Text
            .AutoResizeColumn(4)
            .Columns(5).HeaderText = "Strength-Pressure Rating"
            .AutoResizeColumn(5)
            .Columns(6).HeaderText = "Required/Rated Ratio"
            .AutoResizeColumn(6)
            ' Columns 4 to 6 are the ones Calc_Design fills: required rating, rated strength and
            ' their ratio.
            .Columns(4).DefaultCellStyle.BackColor = Color.Yellow
            .Columns(5).DefaultCellStyle.BackColor = Color.Yellow
            .Columns(6).DefaultCellStyle.BackColor = Color.Yellow
            For I = 0 To .Columns.Count - 1
                ' Header sorting is turned off here too, since sorting would reorder the rows that
                ' Calc_Design addresses by number.
                GRD_REQS.Columns(I).SortMode = DataGridViewColumnSortMode.Programmatic
            Next I
        End With

        ' Marks the form as changed after the grids have been rebuilt.
        CHANGE_MADE = 1

    End Sub

End Class
