Partial Class CalcLowering
    Inherits System.Windows.Forms.Form

#Region "Methods"

    Private Sub Calculate()

        ' Old results are cleared before any input is checked, so an early exit for bad input
        ' leaves the chart and the station grid empty instead of showing a previous run.
        Call Clear_Chart()
        Call Hide_Chart()

        GRD_LOPROFILE.Rows.Clear()

        Dim i As Integer
        Dim J As Integer

        ' API-1117 VARIABLES
        Dim CALC_TERMINATED As Integer
        Dim DESCRIPTOR As String = ""
        ' HORIZ is 1 when the pipe is treated as horizontal and 0 when a surveyed profile is
        ' fitted. It is passed to Calc_API_1117 and also gates the station-range check.
        Dim HORIZ As Short

        ' PIPE DIMENSIONS
        Dim ID As Single
        Dim OD As Single
        Dim thk As Single
        Dim Rough As Single = 0

        ' VALUES RETURNED FROM THE API-1117 CALC
        Dim Theetaf As Single
        Dim DeltaZ As Single
        Dim L_Lower As Single
        Dim LpipeMin As Single
        Dim L_MinBend As Single
        Dim SuppSpac_Limit As Single
        Dim Sig_Press As Single
        Dim Sig_Exist As Single
        Dim Sig_Temp As Single
        Dim SigAvail As Single
        Dim Sig_Bend As Single
        Dim Sig_Elong As Single
        Dim W_Load As Single
        Dim DeltaX_Left As Single
        Dim DeltaX_Right As Single
        Dim Flexibility As Single
        Dim Radius As Single
        Dim SigSys As Single

        ' EXISTING PIPE PROFILE
        Dim L_Sta As Single
        ' Elev0, Sta0 and B_Offset stay zero for a horizontal pipe, since only the profile
        ' branch sets them.
        Dim Elev0 As Single
        Dim Sta0 As Single
        Dim B_Offset As Single
        Dim L_Profile As Single
        Dim CosAng As Single
        Dim S1 As Single
        Dim S2 As Single
        Dim Z1 As Single
        Dim Z2 As Single

        ' BEST FIT STRAIGHT LINE ERROR
        Dim DeltaY As Single
        Dim DeltaY_Min As Single
        Dim CNT_MIN As Long
        Dim DeltaY_Max As Single
        Dim CNT_MAX As Long

        ' FOR LEAST SQUARE METHOD
        Dim SumX As Single = 0
        Dim SumY As Single = 0
        Dim SumXSq As Double = 0
        Dim SumXY As Double = 0

        ' LOAD SCALING FACTOR
        Dim SF_WT As Single

        Dim DG_INDEX As Short = 0
        Dim CNT As Short = 0

        ' DEPTH/ELEVATION NOTATION
        Dim DepElev As String

        ' EXISTING PROFILE TEXT FROM DATA GRID
        Dim StaStr() As String
        Dim ElevStr() As String

        ' EXISTING PROFILE STATIONS BEFORE PROJECTION
        Dim ExSOrig(0) As Single

        ' BEST FIT LINE ELEVATIONS TO GRAPH EXISTING PIPE PROFILE
        Dim GraphEx(GRD_EXPROFILE.Rows.Count - 1) As Single

        ' SUPPORT PLACEMENT MARKERS
        Dim AppPB(0) As Byte

        ' EXISTING PROFILE STATIONS AND ELEVATIONS
        Dim ExS(0) As Single
        Dim ExZ(0) As Single


        ' SCALING FACTOR BETWEEN USER CHOSEN UNITS AND PIPE DATA UNITS--------------------------------------
        '
        ' WALL THICKNESS AND OUTSIDE DIAMETER
        Dim SF_LUS As Single = Calc_Fact("DUS", UNIT_LST_DUS.Text, 0)

        ' PIPE DIMENSIONS FROM PIPE TABLE, OTHERWISE FROM USER ENTRY
        Dim DAT_LST_OD1 As String = DAT_LST_OD.Text
        ' Find_D is tried first with the selected diameter text. Only when it returns False
        ' are the typed diameter and thickness used, and the inside diameter is then derived:
        ' 8.625 and 0.25 give 8.625 - 0.5 = 8.125.
        If Not Find_D(DAT_LST_OD1, OD, thk, ID, Rough, 0, 0) Then
            OD = CVal(DAT_LST_OD1) * SF_LUS
            thk = CVal(DAT_THICK.Text) * SF_LUS
            ID = OD - 2 * thk
        End If

        ' PRESSURE
        Dim SF_PUS As Single = Calc_Fact("PUS", UNIT_LST_PUS.Text, 0)

        ' LOAD GLOBAL APPLICATION CONSTANTS
        Dim Top As Single = CVal(DAT_P.Text) * SF_PUS
        ' Both temperatures go through Calc_T with the same "R" target, so any difference
        ' taken between them is in one scale.
        Dim TInt As Single = Calc_T(UNIT_LST_TUS.Text, "R", CVal(DAT_TI.Text))
        Dim TAvail As Single = Calc_T(UNITS_TO.Text, "R", CVal(DAT_TO.Text))
        Dim DFact As Single = CVal(DAT_DFACT.Text)
        ' SMYS and elastic modulus use the "PUS" factor of their own unit lists, not SF_PUS,
        ' so they can be entered in units other than the pressure's.
        Dim SigYp As Single = CVal(DAT_SMYS.Text) * Calc_Fact("PUS", UNIT_LST_SMYS.Text, 0)
        Dim emod As Single = CVal(DAT_EMOD.Text) * Calc_Fact("PUS", UNIT_LST_MODUS.Text, 0)
        Dim XX As Single = CVal(DAT_XCOEFF.Text) * Calc_Fact("XUS", UNIT_LST_XUS.Text, 0)
        Dim Poisson As Single = CVal(DAT_POISSON.Text)

        ' ELEVATION AND STATIONING
        Dim SF_Z As Single = Calc_Fact("LUS", UNIT_LST_ZUS.Text, 0)
        Dim SF_STA As Single = Calc_Fact("LUS", UNIT_LST_STAUS.Text, 0)
        Dim Z As Single = CVal(DAT_ZPIPE.Text) * SF_Z
        '--------------------------------------------------------------------------------------------

        ' READ THE EXISTING PIPE PROFILE UNLESS THE PIPE IS HORIZONTAL
        If CK_HORIZONTAL.Checked = True Then
            HORIZ = 1
        Else
            With GRD_EXPROFILE
                ReDim StaStr(.Rows.Count)
                ReDim ElevStr(.Rows.Count)

                For Each ROW As DataGridViewRow In .Rows
                    ' Rows with a blank station are skipped, and CNT counts only kept rows, so
                    ' StaStr and ElevStr are filled from index 0 with no gaps. Both are sized
                    ' one larger than the row count, so they cannot overflow.
                    If Not String.IsNullOrWhiteSpace(Convert.ToString(ROW.Cells(0).Value)) Then
                        StaStr(CNT) = Station_Format(ROW.Cells(0).Value, 1)
                        ElevStr(CNT) = CStr(ROW.Cells(1).Value)
                        CNT = CNT + 1
                    End If
                Next

                ' AT LEAST TWO POINTS ARE NEEDED FOR THE EXISTING PROFILE
                If CNT < 2 Then
                    MsgBox("Calculation Error - At Least Two Points Of The Existing Pipe Profile Must Be Given.", MsgBoxStyle.Critical, "LantaNia Error...")
                    TB.SelectedIndex = 2
                    .Focus()

                    Exit Sub
                End If

                ' From here the profile arrays hold exactly the CNT points that were read, in
                ' grid order until the sort below.
                ReDim ExS(CNT - 1)
                ReDim ExZ(CNT - 1)
                ReDim ExSOrig(CNT - 1)

                ' CONVERT EXISTING STATION AND ELEV DATA TO CONSISTENT UNITS
                For i = 0 To UBound(ExS)
                    ExS(i) = CVal(StaStr(i)) * SF_STA
                    ExZ(i) = CVal(ElevStr(i)) * SF_Z
                Next

                ' SORT THE EXISTING PROFILE BY STATION
                For i = 0 To UBound(ExS) - 1
                    ' An exchange sort on station moves each elevation together with its
                    ' station. It swaps only on a strictly smaller station, so duplicate
                    ' stations keep their order. The sort matters because L_Profile, the
                    ' station-range check and the projection all take ExS(0) as the start and
                    ' the last entry as the end.
                    S1 = ExS(i)
                    Z1 = ExZ(i)
                    For J = i + 1 To UBound(ExS)
                        S2 = ExS(J)
                        Z2 = ExZ(J)
                        If S2 < S1 Then
                            ExS(i) = S2
                            ExZ(i) = Z2
                            ExS(J) = S1
                            ExZ(J) = Z1
                            S1 = S2
                            Z1 = Z2
                        End If
                    Next
                Next

                ' FOR BEST FIT CALC--------------------------------------------------------------
                ' PROJECT STATIONS AND SUM FOR LEAST SQUARES
                For i = 0 To UBound(ExS)
                    ' ExSOrig keeps the sorted, unprojected stations before ExS is overwritten
                    ' with horizontal distances.
                    ExSOrig(i) = ExS(i)
                    If i = 0 Then
                        Sta0 = ExS(0)
                    End If
                    ' The station value is treated as a length along the slope. Multiplying it
                    ' by the cosine of asin(rise/station) turns it into a horizontal distance:
                    ' station 100 with a rise of 6 from the first point gives 100 ×
                    ' cos(asin(0.06)) ≈ 99.82. The first point has zero rise, so its cosine is
                    ' 1 and ExS(0) is unchanged.
                    CosAng = Math.Cos(Math.Asin((ExZ(i) - ExZ(0)) / ExS(i)))
                    If ExS(i) <> 0 Then
                        ExS(i) = ExS(i) * CosAng
                    End If
                    ' Sums are taken after dividing the scale factors back out, so the fitted
                    ' slope and intercept are in the user's station and elevation units. The
                    ' squared and product sums are Double to keep precision.
                    SumX = SumX + ExS(i) / SF_STA
                    SumY = SumY + ExZ(i) / SF_Z
                    SumXSq = SumXSq + (ExS(i) / SF_STA) ^ 2
                    SumXY = SumXY + ExS(i) / SF_STA * (ExZ(i) / SF_Z)
                Next
            End With

            ' FINAL CALCULATION OF LEAST SQUARES NUMBERS
            Dim B1 As Single = ((ExS.Length * SumXY) - (SumX * SumY)) / ((ExS.Length * SumXSq) - (SumX ^ 2))
            Dim B0 As Single = ((SumXSq * SumY) - (SumX * SumXY)) / ((ExS.Length * SumXSq) - (SumX ^ 2))

            ' OFFSET OF THE BEST FIT LINE FROM THE FIRST EXISTING ELEVATION
            B_Offset = B0 - ExZ(0) / SF_Z

            ' DEVIATION OF THE EXISTING PROFILE FROM THE BEST FIT STRAIGHT LINE
            For i = 0 To UBound(ExS)
                ' GraphEx keeps the fitted elevation at each point for the chart. DeltaY is
                ' fit minus measured, so a point lying above the line gives a negative value.
                GraphEx(i) = B1 * (ExS(i) / SF_STA) + B0
                DeltaY = GraphEx(i) - ExZ(i) / SF_Z

                ' SEPARATE NEGATIVE AND POSITIVE DEVIATIONS
                If DeltaY < 0 Then
                    ' Negative and non-negative deviations are summed apart so the grid can
                    ' show one average below the line and one above it. A deviation of exactly
                    ' zero counts on the positive side.
                    DeltaY_Min = DeltaY_Min + DeltaY
                    CNT_MIN = CNT_MIN + 1
                Else
                    DeltaY_Max = DeltaY_Max + DeltaY
                    CNT_MAX = CNT_MAX + 1
                End If
            Next

            ' CALC THE AVERAGE MIN AND MAX ERROR
            If CNT_MIN <> 0 Then
                ' If no point falls on a side, that side's average is set to zero instead of
                ' dividing by a zero count.
                DeltaY_Min = DeltaY_Min / CNT_MIN
            Else
                DeltaY_Min = 0
            End If
            If CNT_MAX <> 0 Then
                DeltaY_Max = DeltaY_Max / CNT_MAX
            Else
                DeltaY_Max = 0
            End If

            ' From here B0 holds the first measured elevation in user units, and Elev0 holds
            ' the same point in calculation units. The elevation option and Calc_API_1117 use
            ' Elev0 as the reference height.
            B0 = ExZ(0) / SF_Z
            Elev0 = ExZ(0)

            ' HORIZONTAL LENGTH OF THE EXISTING PROFILE
            L_Profile = ExS(UBound(ExS)) - ExS(0)

            ' SLOPE ANGLE OF THE BEST FIT LINE
            Theetaf = Math.Atan(B1)

            If CK_STA.Checked = True Then

                ' CONVERT STATION FROM CUSTOMER UNITS CHOICE TO GLOBAL UNITS
                L_Sta = CVal(Station_Format(DAT_STATION.Text, 1)) * SF_STA

            Else

                ' LOWERING STATION IS MIDWAY ACROSS THE EXISTING PROFILE
                L_Sta = ExS(0) + L_Profile / 2 * Math.Cos(Theetaf)

            End If

            HORIZ = 0
        End If

        ' CHECK IF MEASUREMENT IS DEPTH OR ELEV
        If OPT_DEPTH.Checked = True Then
            ' With depth chosen, the entered value is the lowering amount itself.
            L_Lower = Z
        ElseIf OPT_ELEV.Checked = True Then
            ' The horizontal distance from the first point times tan(Theetaf) gives the rise
            ' of the fitted line at the lowering station. Adding Elev0 and subtracting the
            ' entered elevation gives the vertical drop, and dividing by cos(Theetaf) turns it
            ' into a drop measured square to the slope. With distance 100, Theetaf 0.0997,
            ' Elev0 50 and entry 45: 100×0.1 + 50 - 45 = 15, and 15/0.995 ≈ 15.07.
            L_Lower = ((L_Sta - ExS(0)) / Math.Cos(Theetaf) * Math.Sin(Theetaf) + Elev0 - Z) / Math.Cos(Theetaf)
        Else
            ' With neither option selected, L_Lower has no defined meaning, so the run stops
            ' here.
            MsgBox("Calculation Error - Select Whether Entered Value Is 'Depth' Or 'Elevation'.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB.SelectedIndex = 1

            Exit Sub
        End If

        Dim RHO_MTRL As Single
        Dim Interval As Single
        Dim H_OBSTRTN As Single
        Dim RHO_TRNCH_WTR As Single
        Dim DEnd_Stress As Single

        ' The obstruction length is scaled with the station factor because it is a distance
        ' along the line. The trench length later adds it back in station units.
        H_OBSTRTN = CVal(DAT_PIPE_OBST.Text) * SF_STA

        ' Interval stays in the user's station units. It is scaled only where it is passed to
        ' Calc_API_1117, and Plot_Profile receives it unscaled.
        Interval = CVal(DAT_INTERVAL.Text)

        ' CONVERT DENSITY FOR CONSISTENT UNITS------------------------------
        RHO_MTRL = CVal(DAT_RHOMTRL.Text) * Calc_Fact("DENSITY_WT", UNIT_LST_RHOUS.Text, 0) * (1 / 12 ^ 3)

        ' ASSUME BUOYANCY FORCE DUE TO TRENCH WATER FOR LOWERING IS ZERO AS IT SETTLES AT THE BOTTOM
        RHO_TRNCH_WTR = 0

        ' CONVERT PIPE END STRESS
        DEnd_Stress = CVal(DAT_DSTRESS.Text) * Calc_Fact("PUS", UNIT_LST_SUS.Text, 0)

        ' ENSURE THAT INPUT THICKNESS IS GREATER THAN ZERO
        If thk <= 0 Then
            ' Each check below shows a message, sets TB.SelectedIndex, focuses the matching
            ' control and leaves before wait mode or the calculation begins. The checks run in
            ' order, so only the first bad input is reported.
            MsgBox("Unacceptable Wall Thickness Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB.SelectedIndex = 0
            DAT_THICK.Focus()

            Exit Sub
        End If

        ' ENSURE THAT INPUT OUTSIDE DIAMETER GREATER THAN ZERO
        If OD <= 0 Then
            MsgBox("Unacceptable Outside Diameter Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB.SelectedIndex = 0
            DAT_LST_OD.Focus()

            Exit Sub
        End If

        ' ENSURE THAT INPUT THICKNESS IS LESS THAN THE OUTSIDE DIAMETER
        If 2 * thk >= OD Then
            ' Thickness and diameter are compared after both were scaled the same way, so
            ' their units match. A wall of half the OD or more leaves no inside diameter.
            MsgBox("Unacceptable Wall Thickness Value - Cannot Be Larger Than Outside Diameter.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB.SelectedIndex = 0
            DAT_THICK.Focus()

            Exit Sub
        End If


        ' ENSURE THAT INPUT SMYS GREATER THAN ZERO
        If SigYp <= 0 Then
            MsgBox("Unacceptable SMYS Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB.SelectedIndex = 0
            DAT_SMYS.Focus()

            Exit Sub
        End If

        ' ENSURE THAT INPUT OPERATING PRESSURE IS NOT NEGATIVE
        If Top < 0 Then
            MsgBox("Unacceptable Maximum Operating Pressure Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB.SelectedIndex = 0
            DAT_P.Focus()

            Exit Sub
        End If

        ' ENSURE THAT INPUT ELASTIC MODULUS GREATER THAN ZERO
        If emod <= 0 Then
            MsgBox("Unacceptable Modulus Of Elasticity Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB.SelectedIndex = 0
            DAT_EMOD.Focus()

            Exit Sub
        End If

        ' ENSURE THAT THE LOWERING DEFLECTION IS NOT NEGATIVE
        If L_Lower < 0 Then
            ' Zero lowering is accepted. Only a negative result is rejected, such as an
            ' entered elevation above the fitted line.
            MsgBox("Unacceptable Pipe Elevation Value - Results In A Negative Deflection.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB.SelectedIndex = 1
            DAT_ZPIPE.Focus()

            Exit Sub
        End If

        ' ENSURE THAT COEFF TEMP GREATER THAN ZERO
        If XX <= 0 Then
            MsgBox("Unacceptable Coefficent Of Thermal Expansion Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB.SelectedIndex = 0
            DAT_XCOEFF.Focus()

            Exit Sub
        End If

        ' ENSURE THAT DESIGN FACTOR GREATER THAN ZERO
        If DFact <= 0 Then
            MsgBox("Unacceptable Design Factor Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB.SelectedIndex = 0
            DAT_DFACT.Focus()

            Exit Sub
        End If

        ' ENSURE THAT INPUT POISSONS RATIO WITHIN APPROPRIATE RANGE
        If Poisson <= 0 Or Poisson > 0.5 Then
            ' Poisson's ratio must be above 0 and at most 0.5.
            MsgBox("Unacceptable Poisson's Ratio Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB.SelectedIndex = 0
            DAT_POISSON.Focus()

            Exit Sub
        End If

        ' ENSURE THAT STATIONING INTERVAL DATA BEING ENTERED IS GREATER THAN ZERO
        If Interval <= 0 Then
            MsgBox("Unacceptable Stationing Interval Values.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB.SelectedIndex = 1
            DAT_INTERVAL.Focus()

            Exit Sub
        End If

        ' ENSURE THAT OBSTRUCTION LENGTH BEING ENTERED IS NOT NEGATIVE
        If H_OBSTRTN < 0 Then
            MsgBox("Unacceptable Obstruction Length Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB.SelectedIndex = 1
            DAT_PIPE_OBST.Focus()

            Exit Sub
        End If

        ' ENSURE THAT PIPE MTRL DENSITY BEING ENTERED IS GREATER THAN ZERO
        If RHO_MTRL <= 0 Then
            MsgBox("Unacceptable Pipe Material Density Value.", MsgBoxStyle.Critical, "LantaNia Error...")
            TB.SelectedIndex = 1
            DAT_RHOMTRL.Focus()

            Exit Sub
        End If

        ' IF METHOD SELECTED CHECK THAT STATION WITHIN PIPE PROFILE
        If CALC_METHOD = 0 And HORIZ = 0 Then
            ' The lowering station must lie between the first and last projected stations. A
            ' horizontal pipe or a method other than 0 skips this check.
            If L_Sta < ExS(0) Or L_Sta > ExS(UBound(ExS)) Then
                MsgBox("Unacceptable Station Value - Selected Station Must Be Located Within Existing Pipe Profile.", MsgBoxStyle.Critical, "LantaNia Error...")
                TB.SelectedIndex = 1
                DAT_STATION.Focus()

                Exit Sub
            End If
        End If

        ' SET APPLICATION TO 'APP_WAIT' MODE
        Call Set_App_Wait(0)

        ' CONVERT MAX ALLOWABLE PIPE STRESS TO SIG-SYS
        SigSys = SigYp * DFact

        '///////////////  M E T H O D - D E P E N D E N T   D A T A ///////////////////////////
        Select Case CALC_METHOD
            ' Only methods 0 and 1 run the calculation. Any other CALC_METHOD leaves
            ' CALC_TERMINATED at its default of 0 and every result at zero. Inputs go in
            ' calculation units, and the result variables, x, delta_x and AppPB are read back
            ' after the call.
            Case 0, 1

                ' -- API-1117 Calc
                CALC_TERMINATED = Calc_API_1117(OD, thk, Top, TInt, TAvail, Theetaf, DeltaZ, L_Lower, H_OBSTRTN, _
                                                Poisson, XX, emod, SigSys, DEnd_Stress, LpipeMin, L_MinBend, _
                                                SuppSpac_Limit, Sig_Press, Sig_Exist, Sig_Temp, SigAvail, Sig_Bend, _
                                                Sig_Elong, W_Load, RHO_MTRL, RHO_TRNCH_WTR, DeltaX_Left, DeltaX_Right, _
                                                Flexibility, Interval * SF_STA, x, delta_x, Radius, L_Sta, _
                                                HORIZ, Elev0, Sta0, B_Offset, CALC_METHOD, AppPB)

        End Select

        ' EXIT PROCEDURE IF TERMINATION FLAG SENT BACK
        Select Case CALC_TERMINATED
            ' A return of -2 is shown as a warning and -1 as an error. Both jump to EndSub,
            ' skipping every display step, so the copy and save menus keep their state and
            ' CALC_DONE is not set. Any other value carries on as a success.
            Case -2
                MsgBox("The Combined Stress (Bending Plus Elongation) Of The Lowering Operation Exceeds The Stress Available.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
                GoTo EndSub
            Case -1
                MsgBox("The Existing Longitudinal Stress Value Exceeds The Maximum Allowable Stress Limit.", MsgBoxStyle.Critical, "LantaNia Error...")
                GoTo EndSub
            ' Results below are divided by the same factors that scaled the inputs. For
            ' example, the trench length is L_MinBend plus the obstruction length: 150 + 20 =
            ' 170 in station units.
            Case 0
        End Select

        '---------------------------------------------------------------------------------

        ' DISPLAY MIN AVAILABLE STRESS
        DAT_STRESSAVAIL.Text = Format(SigAvail / SF_PUS, FNCT_DEC.DEC(33).FORMAT_STR)

        ' GET THE TRENCH LENGTH TO BE EXCAVATED
        DAT_LTRENCH.Text = Format(L_MinBend / SF_STA + H_OBSTRTN / SF_STA, FNCT_DEC.DEC(9).FORMAT_STR)


        ' FIND UNITS OF LOADS----------------------------------------------------

        Select Case UNIT_LST_SMYS.Text
            ' The load unit is chosen from the SMYS unit list, so the distributed load follows
            ' the stress unit family. A unit not listed here leaves DESCRIPTOR empty.
            Case "Atmosphere", "GPa", "kPa", "Millibar", "mm-H20", "mm-Hg", "MPa", "Pascals"
                DESCRIPTOR = "KNEWTON/M"
            Case "Inches H20", "Inches Hg", "Ksi", "Osi", "Psi"
                DESCRIPTOR = "KIP/IN"
            Case "Feet H20", "Psf"
                DESCRIPTOR = "KIP/FT"
            Case "kg/cm2", "kg/m2"
                DESCRIPTOR = "KGF/M"
        End Select


        ' CONVERT DISTRIBUTED LOAD TO SELECTED UNITS
        SF_WT = Calc_Fact("WT/LUS", DESCRIPTOR, 0)
        ' W_Load is divided by the factor for DESCRIPTOR to put it in the chosen load units.
        W_Load = W_Load / SF_WT

        ' CONVERT PROFILE TO THE UNITS SELECTED BY USER
        For i = 0 To UBound(x)
            ' x is divided by the station factor and delta_x by the elevation factor, in
            ' place. Plot_Profile and the station grid below expect these user units.
            x(i) = x(i) / SF_STA
            delta_x(i) = delta_x(i) / SF_Z
        Next

        ' FOR BEST FIT STRAIGHT LINE GRAPH-------------------------
        ' CONVERT EXISTING STATION AND ELEV DATA TO CUSTOMER SELECTED
        If CALC_METHOD = 0 And CK_HORIZONTAL.Checked = False Then
            ' The profile arrays are returned to user units only for method 0 with a surveyed
            ' profile, matching GraphEx and x on the chart.
            For i = 0 To UBound(ExS)
                ExS(i) = ExS(i) / SF_STA
                ExZ(i) = ExZ(i) / SF_Z
                ExSOrig(i) = ExSOrig(i) / SF_STA
            Next
        End If


        ' SETUP DATA GRID OUTPUT----------------------------------------------------------
        With GRD_OTHER
            ' Rows are written by DG_INDEX counted from zero after each Rows.Add, so the
            ' values land in the added rows only when GRD_OTHER starts empty.
            DG_INDEX = 0

            .Rows.Add()
            .Rows(DG_INDEX).Cells(0).Value = "Total Longitudinal Stress Limit"
            .Rows(DG_INDEX).Cells(1).Value = Format(SigSys / SF_PUS, FNCT_DEC.DEC(33).FORMAT_STR) & " " & UNIT_LST_PUS.Text
            DG_INDEX = DG_INDEX + 1

            .Rows.Add()
            .Rows(DG_INDEX).Cells(0).Value = "Longitudinal Stress Due To Internal Pressure"
            .Rows(DG_INDEX).Cells(1).Value = Format(Sig_Press / SF_PUS, FNCT_DEC.DEC(33).FORMAT_STR) & " " & UNIT_LST_PUS.Text
            DG_INDEX = DG_INDEX + 1

            .Rows.Add()
            .Rows(DG_INDEX).Cells(0).Value = "Longitudinal Stress Due To Temperature Change"
            .Rows(DG_INDEX).Cells(1).Value = Format(Sig_Temp / SF_PUS, FNCT_DEC.DEC(33).FORMAT_STR) & " " & UNIT_LST_PUS.Text
            DG_INDEX = DG_INDEX + 1

            .Rows.Add()
            .Rows(DG_INDEX).Cells(0).Value = "Existing Longitudinal Stress"
            .Rows(DG_INDEX).Cells(1).Value = Format(Sig_Exist / SF_PUS, FNCT_DEC.DEC(33).FORMAT_STR) & " " & UNIT_LST_PUS.Text
            DG_INDEX = DG_INDEX + 1

            .Rows.Add()
            .Rows(DG_INDEX).Cells(0).Value = "Longitudinal Stress Due To Bending From Lowering"
            .Rows(DG_INDEX).Cells(1).Value = Format(Sig_Bend / SF_PUS, FNCT_DEC.DEC(33).FORMAT_STR) & " " & UNIT_LST_PUS.Text
            DG_INDEX = DG_INDEX + 1

            .Rows.Add()
            .Rows(DG_INDEX).Cells(0).Value = "Longitudinal Stress Due To Elongation From Lowering"
            .Rows(DG_INDEX).Cells(1).Value = Format(Sig_Elong / SF_PUS, FNCT_DEC.DEC(33).FORMAT_STR) & " " & UNIT_LST_PUS.Text
            DG_INDEX = DG_INDEX + 1

            .Rows.Add()
            .Rows(DG_INDEX).Cells(0).Value = "Maximum Pipe Support Spacing"
            .Rows(DG_INDEX).Cells(1).Value = Format(SuppSpac_Limit / SF_STA, FNCT_DEC.DEC(9).FORMAT_STR) & " " & UNIT_LST_ZUS.Text
            DG_INDEX = DG_INDEX + 1

            .Rows.Add()
            .Rows(DG_INDEX).Cells(0).Value = "Mid-Span Deflection"
            ' The deflection shown is L_Lower, the same lowering amount checked earlier, in
            ' elevation units.
            .Rows(DG_INDEX).Cells(1).Value = Format(L_Lower / SF_Z, FNCT_DEC.DEC(9).FORMAT_STR) & " " & UNIT_LST_ZUS.Text

            ' BEST FIT LINE ERROR ONLY FOR AN EXISTING PROFILE
            If CK_HORIZONTAL.Checked = False Then
                ' The last fixed row does not advance DG_INDEX, so it is advanced here only
                ' when the error row is added.
                DG_INDEX = DG_INDEX + 1
                .Rows.Add()
                .Rows(DG_INDEX).Cells(0).Value = "Best Fit Line Average Error, " & UNIT_LST_ZUS.Text
                ' This shows the average deviation below the fitted line, which is zero or
                ' negative, and the average above it, which is zero or positive.
                .Rows(DG_INDEX).Cells(1).Value = Format(DeltaY_Min, FNCT_DEC.DEC(3).FORMAT_STR) & ", +" & Format(DeltaY_Max, FNCT_DEC.DEC(3).FORMAT_STR)
            End If

            For i = 0 To .RowCount - 1
                ' Every value cell gets the same background colour.
                .Rows(i).Cells(1).Style.BackColor = Set_VB_Color(8454143)
            Next

            .ClearSelection()
        End With

        DeltaZ = DeltaZ / SF_Z

        ' The chart and the station grid are made visible only on this success path.
        GRF_PIPE_PROFILE.Visible = True
        LBL_NOGRAPH.Visible = False

        GRD_LOPROFILE.Visible = True
        LBL_NOSTA.Visible = False
        LBL_LOPROFILE.Visible = True

        ' PLOT THE PIPE PROFILE ON THE GRAPH SPACE----------------------------------------------
        ' NOTE THAT ALL DATA IS CONVERTED TO CUSTOMER CHOSEN VALUES
        Call Clear_Chart()
        ' x, delta_x and GraphEx are in user units here, and ExS and ExZ are too when the
        ' conversion above ran.
        Call Plot_Profile(x, ExS, ExZ, GraphEx, delta_x, Interval)

        ' OUTPUT TO PIPE PROFILE DATA GRID------------------------------------
        With GRD_LOPROFILE

            ' OUTPUT UNITS FOR DEPTH/ELEV COLUMN HEADER
            If CK_HORIZONTAL.Checked = True Then
                ' DepElev first holds the column label and is then reused for each point's
                ' description.
                DepElev = "Depth "
            Else
                DepElev = "Elevation "
            End If

            .Columns(0).HeaderText = "Station [" & UNIT_LST_ZUS.Text & "]"
            .Columns(1).HeaderText = DepElev & "[" & UNIT_LST_ZUS.Text & "]"

            DG_INDEX = 0

            For i = 0 To UBound(x)

                ' POINT DESCRIPTION IN COLUMN 0
                DepElev = ""
                ' AppPB gives each point's marker: 0 adds a row with no label, 1 to 5 add a
                ' labelled row, and any other value skips the point. DG_INDEX advances only
                ' when a row is added, so the grid rows stay contiguous. AppPB must have at
                ' least as many entries as x.
                Select Case AppPB(i)
                    Case 0
                    Case 1
                        DepElev = "Start Point"
                    Case 2
                        DepElev = "Tangent Point"
                    Case 3
                        DepElev = "Mid Point"
                    Case 4
                        DepElev = "Tangent Point"
                    Case 5
                        DepElev = "End Point"
                    Case Else
                        Continue For
                End Select

                ' OUTPUT THE DETAILS OF THE PIPE PROFILE 
                .Rows.Add()
                ' Station_Format is called with 0 here but with 1 when input is read.
                .Rows(DG_INDEX).Cells(0).Value = Station_Format(Format(x(i), ""), 0) & " " & DepElev
                .Rows(DG_INDEX).Cells(1).Value = Format(delta_x(i), FNCT_DEC.DEC(3).FORMAT_STR)
                DG_INDEX = DG_INDEX + 1
            Next

            .ClearSelection()
        End With


        ' TURN ON THE MENU AND BUTTON COPY OPTIONS
        MENU_COPY_GRF.Enabled = True
        ' Copy and save options are enabled only after a complete run.
        MENU_SAVE_GRF.Enabled = True
        MENU_COPY_STA.Enabled = True
        MENU_SAVE_STA.Enabled = True

        ' CALC_DONE is set to 1 only here, after all output is written. The early exits and
        ' the termination codes leave it unchanged.
        CALC_DONE = 1

        CMD_CALC.Text = "Ca&lculate"

' Both termination codes jump here, past all output.
EndSub:

    End Sub

#End Region

End Class
