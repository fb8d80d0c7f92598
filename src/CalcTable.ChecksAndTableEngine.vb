Partial Class CalcTable
    Inherits System.Windows.Forms.Form

    'Variables passed back from datainput form:
    ''x_frmt, y_frmt and s_frmt are the number formats for the column values...
    ''x_hdr and s_hdr are the column header labels...

    Structure Row_Data 'stores grid values
        Dim x As Double
        Dim s As Double
        Dim y As Double
    End Structure

    ''' <summary>
    ''' Copies the chosen unit text into both S unit labels and the S column header, then calls
    ''' Clear_Form, so every change of unit resets the form.
    ''' </summary>
    Private Sub UNIT_LST_SUS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UNIT_LST_SUS.SelectedIndexChanged
        Dim new_unit_select As String
        new_unit_select = UNIT_LST_SUS.Text

        UNITS_S_MAX.Text = new_unit_select
        UNITS_S_INC.Text = new_unit_select

        ' With s_hdr "Pressure" and unit "psia" the header becomes "Pressure, psia"; an s_col of
        ' -1 means the grid has no S column, so no header is touched.
        If s_col <> -1 Then GRD.Columns(s_col).HeaderText = s_hdr & ", " & new_unit_select

        Clear_Form()

    End Sub

    'Check the min and max and inc's to:
    ' a) Insure the inc is in within the minimum and maximum
    ' b) Insure the inc is not greater than the diff of the min and max
    Public Function Check_Min_Max_Inc(ByRef x_min As Double, ByRef x_max As Double, ByRef x_inc As Double, ByRef s_min As Double, _
                               ByRef s_max As Double, ByRef s_inc As Double) As Short

        ' Returns 0 when every visible group passes; -1 for x max below x min, -2 for a declined x
        ' range warning or a bad increment, -3 for s max below s min, and -4 for a declined s
        ' range warning. Each failure moves focus to the textbox to revise.
        Check_Min_Max_Inc = 0

        ' A hidden X group skips all X checks and leaves the result at 0, so the S checks still
        ' run.
        If DAT_X_MIN.Visible = True Then
            If x_max < x_min Then
                MsgBox("The Minimum " & x_hdr & " Value Must Be Less Than The Maximum " & x_hdr & " Value." & LINEFEED & LINEFEED & _
                        "Revise Values & Try Again...", MsgBoxStyle.Critical, "LantaNia Error...")
                Check_Min_Max_Inc = -1
                DAT_X_MIN.Focus()
                Exit Function
            ElseIf x_max - x_min < x_inc Then
                If MsgBox("The Difference Between The Maximum And The Minimum " & x_hdr & " Values Is Less Than The Increment Value" & _
                           " - Continue...", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "LantaNia Warning...") = MsgBoxResult.Yes Then
                Else
                    Check_Min_Max_Inc = -2
                    DAT_X_INC.Focus()
                    Exit Function
                End If
            End If
            ' Ck_Inc overwrites the result, so a good X increment resets it to 0 before the S
            ' group is checked.
            Check_Min_Max_Inc = Ck_Inc(x_min, x_max, x_inc, x_hdr)
            If Check_Min_Max_Inc < 0 Then
                DAT_X_INC.Focus()
                Exit Function
            End If
        End If

        If DAT_S_MIN.Visible = True Then
            If s_max < s_min Then
                MsgBox("The Minimum " & s_hdr & " Value Must Be Less Than The Maximum " & s_hdr & " Value." & LINEFEED & LINEFEED & _
                "Revise Values & Try Again...", MsgBoxStyle.Critical, "LantaNia Error...")
                ' There is no Exit Function here, but the Else branch holds every other S check,
                ' so -3 is what the function returns.
                Check_Min_Max_Inc = -3
                DAT_S_MIN.Focus()
            Else
                If s_max - s_min < s_inc Then
                    If MsgBox("The Difference Between The Maximum And The Minimum " & _
                           s_hdr & " Values Is Less Than The Increment Value - Continue...", _
                           MsgBoxStyle.YesNo + MsgBoxStyle.Question, "LantaNia Warning...") = MsgBoxResult.Yes Then
                    Else
                        Check_Min_Max_Inc = -4
                        DAT_S_INC.Focus()
                        Exit Function
                    End If
                End If
                ' Ck_Inc gives 0 or -2; a -2 here is the final result and focus moves to the S
                ' increment box.
                Check_Min_Max_Inc = Ck_Inc(s_min, s_max, s_inc, s_hdr)
                If Check_Min_Max_Inc < 0 Then
                    DAT_S_INC.Focus()
                Else
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Rounds y_min and y_max in place to axis bounds split into five tidy steps. Example: 0.55 to
    ''' 10.5 gives a length of 9.95 and a step of 1.99, rounded up to 2; the length becomes 10 and
    ''' the grid unit 1. The min floors to 0, and since 0 + 10 is below 10.5 the max becomes 11.
    ''' </summary>
    Public Sub Calc_Y_Axis(ByRef y_min As Double, ByRef y_max As Double)
        Dim y_len As Double
        Dim int_part As Double
        Dim exp10 As Integer
        Dim mult_val As Double
        Dim y_max_lcl As Double

        On Error Resume Next

        y_max_lcl = y_max

        'calculate the y axis length and the integer part
        y_len = y_max - y_min '(Find The Length Of The Range, Then Divide The Range By 5)
        int_part = (y_len / 5)
        ' If y_max is below y_min the length is negative, and both values are returned unchanged.
        If int_part <= 0 Then Exit Sub

        ' A step under 1 is rounded up at its own leading decimal digit: 0.076 uses a multiplier
        ' of 0.01 and becomes 0.08, so 0.12 to 0.5 ends as 0.12 to 0.52.
        If int_part < 1 Then
            mult_val = 10 ^ Math.Floor(Log10(int_part))
            int_part = Math.Ceiling(int_part / mult_val) * mult_val
        Else
            int_part = Math.Ceiling(int_part)
        End If

        'if int_part = 2.1233 then y_len = 10.6165, where y_len is the length 
        '  of the y_axis 
        y_len = int_part * 5
        exp10 = Math.Floor(Log10(y_len))
        ' The grid unit is one tenth of the power of ten just below the length, so a length of 45
        ' floors the min to whole units and 0.4 floors it to hundredths.
        mult_val = 10 ^ exp10 * 0.1#

        int_part = Math.Floor(y_min / mult_val)
        y_min = int_part * mult_val

        ' Flooring the min can pull the top below the original max; one extra grid unit then makes
        ' the axis cover it.
        If y_min + y_len < y_max_lcl Then
            y_max = y_min + y_len + mult_val
        Else
            y_max = y_min + y_len 'set the y axis max based on the min and the distance
        End If

        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Returns 1 and sets skipped_calc to 1 when either value is at or below its lower bound. It
    ''' only ever sets the flag, so the caller must clear it.
    ''' </summary>
    Private Function Ck_Min_Bounds(ByVal x_val As Double, ByVal s_val As Double, ByRef skipped_calc As Integer, _
                            ByVal x_lower_bound As Double, ByVal s_lower_bound As Double) As Short
        'If the value is more than the lower bound then test the value against the lower bound...
        '  If the value is less than or equal to the lower bounds then exit the loop on this value...
        Ck_Min_Bounds = 0

        If x_val <= x_lower_bound Or s_val <= s_lower_bound Then
            skipped_calc = 1 'flag that a calc has been skipped...
            Ck_Min_Bounds = 1
        End If

    End Function
    Private Function Ck_Inc(ByVal min As Double, ByVal max As Double, ByVal inc As Double, ByVal hdr As String) As Short
        'ck_inc checks the increment value input by the user and makes sure it
        '  is in the right range...
        Dim Range_Str As String

        Range_Str = ""
        Ck_Inc = 0

        ' When min equals max only one value is tabulated, so a zero increment is allowed. Min 5,
        ' max 5, inc 0 passes, but min 0, max 10, inc 0 fails with "Positive".
        If max <> min Then
            If inc <= 0 Then
                Range_Str = "Positive"
            End If
        Else
            If inc < 0 Then
                Range_Str = "Non-negative"
            End If
        End If

        If Range_Str.Equals("") = False Then
            MsgBox("The " & hdr & " Increment Value Must Be " & Range_Str & "." & LINEFEED & LINEFEED & _
                       "Revise The Value & Try Again...", MsgBoxStyle.Critical, "LantaNia Error...")
            Ck_Inc = -2
        End If

    End Function
    ''' <summary>
    ''' Mirror of Ck_Min_Bounds: either value at or above its upper bound returns 1 and sets
    ''' skipped_calc, which is never cleared here.
    ''' </summary>
    Private Function Ck_Max_Bounds(ByVal x_val As Double, ByVal s_val As Double, ByRef skipped_calc As Integer, _
                            ByVal x_upper_bound As Double, ByVal s_upper_bound As Double) As Short
        'If the value is less than the upper bounds then test the value against the upper bound...
        '  If the value is greater than or equal to the upper bounds 
        '  then exit the loop on this value...
        Ck_Max_Bounds = 0

        If x_val >= x_upper_bound Or s_val >= s_upper_bound Then
            skipped_calc = 1 'flag that a calc has been skipped...
            Ck_Max_Bounds = 1 'exit the loop...
        End If

    End Function
    ''' <summary>
    ''' Turns a calculation's err_no into a table outcome for the given table_idx. It returns 0 for
    ''' an accepted code, 1 for the codes each table lists separately, and -2367 for anything else;
    ''' table 8 alone returns -1 instead.
    ''' </summary>
    Public Function Create_Table_Error_Handling(table_idx As Short, err_no As Long, Optional ByVal calc_item_double As Double = 0) As Short
        Select Case table_idx
            Case 1 : Select Case err_no
                    Case Is = -6, -5, -4 : Return 1
                    Case Is = 1 : Return 0
                    Case Else : Return -2367
                End Select
            Case 2 : Select Case err_no
                    Case Is = -4 : Return 1
                    Case Is = 0, 1 : Return 0
                    Case Else : Return -2367
                End Select
            Case 3 : Select Case err_no
                    Case Is = -10, -3 : Return 1
                    Case Is = 0 : Return 0
                    Case Else : Return -2367
                End Select
            Case 6, 7 : Select Case err_no
                    Case Is = 0 : Return 0
                    Case Else : Return -2367
                End Select
            Case 4 : Select Case err_no
                    Case Is = 0 : Return 0
                    Case Else : Return -2367
                End Select
            Case 8 : Select Case err_no
                    ' Table 8 splits codes three ways: 0 and above is accepted, below -99 gives 1,
                    ' and -99 through -1 gives -1.
                    Case Is >= 0 : Return 0
                    Case Is < -99 : Return 1
                    Case Else : Return -1
                End Select
            Case 9 : Select Case err_no
                    ' Unlike table 8, table 9 needs err_no above zero, so a code of 0 gives -2367.
                    Case Is > 0 : Return 0
                    Case Is < -99 : Return 1
                    Case Else : Return -2367
                End Select
            ' Table 14 tests the calc_method field, not err_no alone. A branch that reaches no
            ' Return ends with the function's default value of 0.
            Case 14 : Select Case calc_method
                    Case 0
                        Select Case err_no
                            Case Is < 0 : Return -2367
                        End Select
                    Case 1, 2
                        ' For methods 1 and 2 a negative code is tolerated when calc_item_double
                        ' is 1 or 2, except -99. With item 1, err -5 gives 0 but err -99 gives
                        ' -2367.
                        If ((calc_item_double <> 1) And (calc_item_double <> 2)) And (err_no < 0) Then
                            Return -2367
                        ElseIf (err_no = -99) Then
                            Return -2367
                        End If
                    Case Else
                        Return 0
                End Select
            Case 10 : Select Case err_no
                    Case Is = -10 : Return 1
                    Case Is = 0 : Return 0
                    Case Else : Return -2367
                End Select
            Case 12 : Select Case err_no
                    Case Is = -2, -1 : Return 1
                    Case Is = 0, 1 : Return 0
                    Case Else : Return -2367
                End Select

            Case Else : Select Case err_no
                    Case Is = 0 : Return 0
                    Case Else : Return -2367
                End Select
        End Select
    End Function

    Public Function Calc_Table_Val_Ck(ByVal table_idx As Short, ByVal calc_item As String, ByVal x_val As Double, ByVal s_val As Double) As Short
        'This function checks the input values based on the calc_table_idx and calculation
        '  code.

        Calc_Table_Val_Ck = 0

        ' Only table 10 with item "Q" has a rule: x below s returns -1. Every other table and item
        ' returns 0.
        Select Case table_idx
            Case 10
                Select Case calc_item
                    Case "Q" : If x_val < s_val Then Return -1
                End Select
        End Select
    End Function

    ''' <summary>
    ''' The table engine. For every x(i) and s(j) it runs the calculation of the window the table
    ''' belongs to (table_idx) and fills tbl_data from row_start on: x and s as entered, y in the
    ''' calculation's internal unit, which the grid divides by cf_y. cf_x and cf_s turn the entered
    ''' x and s into internal units, and bp_min and bp_max are the atmospheric pressures added to a
    ''' gauge x and s (0 for absolute units); temperatures go through Calc_T with xus or sus instead.
    ''' row_step 0 runs the series (s) in the outer loop, so the rows come grouped by s as the graph
    ''' reads them; 1 groups them by x (the pipe flow table graphs each inlet pressure as a series).
    ''' A point outside Ck_Min_Bounds, Ck_Max_Bounds or Calc_Table_Val_Ck, or one that
    ''' Create_Table_Error_Handling marks 1, is left out and reported once. row_max returns the last
    ''' row filled. The return is 0 when rows were made, otherwise negative and the grid stays empty.
    ''' </summary>
    Public Function Create_Table_XY_Series(ByVal xus As String, ByVal yus As String, ByVal sus As String, ByVal cf_x As Single, ByVal cf_y As Single, ByVal cf_s As Single, _
                                           ByVal bp_min As Single, ByVal bp_max As Single, ByRef x() As Double, ByRef s() As Double, ByVal row_start As Short, _
                                           ByRef tbl_data() As Row_Data, ByRef row_max As Long, ByVal table_idx As Short, ByVal row_step As Short) As Short
        Dim i, j, k, m As Integer
        Dim n_outer, n_inner As Integer
        Dim row As Long
        Dim skipped_calc As Integer
        Dim err_no As Long
        Dim result As Short
        Dim verbose As Short
        Dim item_no As Short
        Dim x_val, s_val, y_val As Double
        Dim x_calc, s_calc As Single
        Dim x_lo, s_lo, x_hi, s_hi As Double
        Dim q_val, q_min, q_1, q_2 As Double
        Dim p_1, p_2, dp_val, t_val, z_val, factor, range_val As Single
        Dim zb_in, zf_in, zs_in, zb_row, zf_row, zs_row, rho_row, rho_stp_row As Single
        Dim vel_1, vel_2, vfb As Single
        Dim th_hr, th_sr, th_cv, th_cp, th_jt As Single
        Dim flow_mode, ignored, tdel As Short
        Dim z_one As Single = 1
        Dim calc_var As String = "Q"
        Dim detail As String = ""
        Dim detail_2 As String = ""
        Dim pp_row() As Single
        Dim zf_dbl, rc As Double

        Create_Table_XY_Series = 0
        row_max = 0
        row = row_start - 1
        skipped_calc = 0
        ' The first point may show the calculation's own warnings; the rest run quietly.
        verbose = 1

        ' The inputs that a calculation may write back are kept, so every point starts from the
        ' values handed over by the calculation window.
        zb_in = zb
        zf_in = zf
        zs_in = zs

        ' The graph widens its x axis to the values actually tabulated.
        x_min = x(1)
        x_max = x(x_cnt)
        s_min = s(1)
        s_max = s(s_cnt)

        If row_step = 0 Then
            n_outer = s_cnt
            n_inner = x_cnt
        Else
            n_outer = x_cnt
            n_inner = s_cnt
        End If

        Try
            For k = 1 To n_outer
                For m = 1 To n_inner
                    If row_step = 0 Then
                        j = k : i = m
                    Else
                        i = k : j = m
                    End If

                    x_val = x(i)
                    s_val = s(j)
                    y_val = 0
                    err_no = 0

                    ' Internal values: absolute pressures (psia) and Rankine temperatures by
                    ' default, with the bounds each must lie inside.
                    x_calc = x_val * cf_x + bp_min
                    s_calc = s_val * cf_s + bp_max
                    x_lo = 0
                    s_lo = 0
                    x_hi = Double.MaxValue
                    s_hi = Double.MaxValue

                    Select Case table_idx
                        Case 2
                            ' The outlet pressure is entered in the inlet unit, so it takes the
                            ' inlet's atmospheric pressure.
                            s_calc = s_val * cf_s + bp_min
                        Case 3, 7
                            ' Differential pressure, below the static pressure.
                            s_calc = s_val * cf_s
                            s_hi = x_calc
                            If table_idx = 7 Then s_hi = x_calc / H2OPSI
                        Case 6
                            ' Differential in inches of water (cf_s carries the 27.707).
                            s_calc = s_val * cf_s
                            s_hi = x_calc * H2OPSI
                        Case 4, 5, 13
                            s_calc = 1
                            If table_idx = 13 And calc_item = "1" Then
                                ' Elevation in feet; it may lie below sea level.
                                x_calc = x_val * cf_x
                                x_lo = -Double.MaxValue
                            End If
                        Case 8, 11, 14
                            s_calc = Calc_T(sus, "R", s_val)
                        Case 9
                            If calc_method = 0 Then
                                x_calc = Calc_T(xus, "R", x_val)
                                s_calc = 1
                            Else
                                s_calc = Calc_T(sus, "R", s_val)
                            End If
                        Case 10
                            ' The outlet must stay below the inlet.
                            s_hi = x_calc
                        Case 12
                            s_calc = 1
                            If calc_item = "1" Then x_calc = Calc_T(xus, "R", x_val)
                    End Select

                    If Ck_Min_Bounds(x_calc, s_calc, skipped_calc, x_lo, s_lo) = 0 AndAlso _
                       Ck_Max_Bounds(x_calc, s_calc, skipped_calc, x_hi, s_hi) = 0 AndAlso _
                       Calc_Table_Val_Ck(table_idx, calc_item, x_calc, s_calc) = 0 Then

                        q_val = 0
                        flow_mode = 0
                        ignored = 0
                        factor = 0
                        detail = ""
                        detail_2 = ""
                        zb_row = zb_in
                        zf_row = zf_in
                        zs_row = zs_in
                        p_1 = x_calc
                        p_2 = s_calc

                        Select Case table_idx
                            Case 1 '    Regulator capacity...
                                err_no = Calc_Reg(calc_var, dev_idx, cg, q_val, p_1, p_2, patm, pb, tb, sg, tf, cpcv, z_one, flow_mode, style, 0)
                                y_val = q_val

                            Case 2 '    Relief valve capacity...
                                err_no = Calc_Relief(calc_var, dev_idx, cv, q_val, p_1, p_2, tf, pb, tb, patm, sg, cpcv, z_one, flow_mode, , verbose, ignored)
                                y_val = q_val

                            Case 3 '    Diaphragm meter capacity...
                                dp_val = s_calc
                                err_no = Calc_Diaphragm(calc_method, calc_var, dev_idx, p_1, dp_val, q_val, tf, sg, pb, tb, zb, zf, factor, verbose)
                                y_val = q_val

                            Case 4 '    Turbine meter capacity...
                                range_val = range
                                err_no = Calc_Turbine(calc_method, calc_var, dev_idx, p_1, dp_val, q_val, tf, sg, pb, tb, zb, zf, q_min, range_val, factor)
                                y_val = q_val

                            Case 5 '    Rotary meter capacity...
                                err_no = Calc_Rotary(calc_method, calc_var, dev_idx, p_1, q_val, tf, sg, pb, tb, zb, zf, factor)
                                y_val = q_val

                            Case 6 '    Orifice meter capacity (item 3 is the flow rate)...
                                item_no = 3
                                dp_val = s_calc
                                rho_row = rho
                                rho_stp_row = rho_stp
                                err_no = Calc_Orifice(calc_method, item_no, orf_dptap, orifice, d, ignored, orf_ptap, calc_var, dp_val, q_val, p_1, pb, tb, tf, sg, sg_real, mu, patm, _
                                                      zb_row, zf_row, zs_row, cpcv, z_method, prp_file, t1, x1, detail, t2, x2, rho_row, rho_stp_row, verbose)
                                y_val = q_val

                            Case 7 '    Cone meter capacity (item 3 is the flow rate)...
                                item_no = 3
                                dp_val = s_calc
                                rho_row = rho
                                err_no = Calc_Cone(calc_method, item_no, d, orifice, dp_val, q_val, p_1, tf, pb, tb, sg, sg_real, mu, zb_row, zf_row, cpcv, z_method, prp_file, _
                                                   t1, t2, x1, x2, coeff, vel_1, vel_2, m_fact, ignored, patm, rho_row, detail, verbose)
                                y_val = q_val

                            Case 8 '    Compressibility factor...
                                rho_row = rho
                                t_val = s_calc
                                y_val = Calc_ZF(calc_method, p_1, patm, pb, tb, sg, t_val, prp_file, rho_row, ignored, 1, verbose)
                                ' Zero marks a method the routine does not support.
                                If y_val = 0 Then err_no = -1 Else err_no = Math.Floor(y_val)

                            Case 9 '    Sonic velocity...
                                If calc_method = 0 Then
                                    t_val = x_calc
                                    p_1 = 0
                                Else
                                    t_val = s_calc
                                End If
                                y_val = Calc_Sonic(calc_method, cpcv, t_val, sg, p_1, zf_row, patm, gp, detail, verbose, 1)
                                err_no = Math.Floor(y_val)

                            Case 10 '    Pipe flow rate (gauge pressures with each end's atmospheric pressure)...
                                p_1 = x_val * cf_x
                                p_2 = s_val * cf_s
                                err_no = Calc_Pipe(calc_method, calc_var, d, l, e, r, q_val, p_1, p_2, z1, z2, pb, tb, tf, sg, mu, cpcv, bp_min, bp_max, zf, 0)
                                y_val = q_val

                            Case 11 '    Measured or base volume...
                                q_1 = q1
                                q_2 = q2
                                t_val = s_calc
                                err_no = Calc_Qstd(calc_item, p_1, q_1, t_val, p2, q_2, t2, zf, zb)
                                If calc_item = "Q1" Then y_val = q_1 Else y_val = q_2

                            Case 12 '    Hydrate formation...
                                item_no = CShort(calc_item)
                                If item_no = 0 Then
                                    ' Gauge pressure in, temperature out in degrees F.
                                    p_1 = x_val * cf_x
                                    err_no = Calc_Hydrate(calc_method, p_1, t_val, yus, bp_min, sg, item_no, Me.x, prp_file, verbose)
                                    y_val = Calc_T("F", yus, t_val)
                                Else
                                    ' Temperature in, pressure out above bp_min (the y unit's base).
                                    t_val = x_val
                                    err_no = Calc_Hydrate(calc_method, p_1, t_val, xus, bp_min, sg, item_no, Me.x, prp_file, verbose)
                                    y_val = p_1
                                End If

                            Case 13 '    Atmospheric pressure / elevation...
                                If calc_item = "0" Then
                                    z_val = Calc_Elev(p_1, calc_method)
                                    If z_val = 0 Then err_no = -1
                                Else
                                    z_val = Calc_Patm(p_1, p_1, calc_method)
                                    If z_val < 0 Then err_no = -1
                                End If
                                y_val = z_val

                            Case 14 '    Thermodynamic properties...
                                item_no = CShort(calc_item)
                                t_val = s_calc
                                Select Case calc_method
                                    Case 0
                                        pp_row = CType(pp_single.Clone(), Single())
                                        vfb = 0
                                        zf_dbl = Calc_AGA_8_92_Detail_Temp_PP_Ver(p_1, t_val, pp_row, vfb, verbose)
                                        If zf_dbl < 0 Then
                                            err_no = -1
                                        Else
                                            zf_row = zf_dbl
                                            If zf_row = 1 Then vfb = Calc_Density(p_1, p_1, sg, t_val, zf_row)
                                            z_val = 0
                                            err_no = Calc_AGA10_Therm(item_no, p_1, t_val, zf_row, z_val, vfb, patm, pp_row, th_hr, th_sr, th_cv, th_cp, th_jt, detail, detail_2, verbose)
                                            Select Case err_no
                                                Case 1 : y_val = th_hr
                                                Case 2 : y_val = th_sr
                                                Case 3 : y_val = th_cv * 1000
                                                Case 4 : y_val = th_cp * 1000
                                                Case 5 : y_val = th_jt
                                            End Select
                                        End If
                                    Case Else
                                        tdel = 0
                                        detail = Init_Str(1281)
                                        rc = CalcTherm_API(calc_method, item_no, p_1, t_val, gp.Z_METHOD, x_double(0), tdel, detail, 1, 0)
                                        err_no = Math.Floor(rc)
                                        If item_no = 5 Then y_val = rc Else y_val = rc * 1000
                                End Select

                            Case Else
                                err_no = -1
                        End Select

                        verbose = 0
                        result = Create_Table_Error_Handling(table_idx, err_no, item_no)
                        Select Case result
                            Case 0
                                row = row + 1
                                tbl_data(row).x = x_val
                                tbl_data(row).s = s_val
                                tbl_data(row).y = y_val
                                ' The printout shows the flowing (and base) factor of a one-row table.
                                Select Case table_idx
                                    Case 6, 7, 9, 14
                                        zf = zf_row
                                        zb = zb_row
                                End Select
                            Case 1
                                skipped_calc = 1
                            Case Else
                                Create_Table_XY_Series = result
                                Exit For
                        End Select
                    End If
                Next m
                If Create_Table_XY_Series <> 0 Then Exit For
            Next k
        Catch ex As Exception
            Create_Table_XY_Series = -1
        End Try

        row_max = row

        If Create_Table_XY_Series <> 0 Then
            Set_App_Wait(False)
            MsgBox("Error Calculating Table Values - Check Data Values & Dimensional Units.", MsgBoxStyle.Critical, "LantaNia Error...")
        ElseIf row < row_start Then
            Set_App_Wait(False)
            MsgBox("No Table Values Could Be Calculated Within The Entered Ranges." & LINEFEED & LINEFEED & _
                   "Revise Values & Try Again...", MsgBoxStyle.Critical, "LantaNia Error...")
            Create_Table_XY_Series = -1
        ElseIf skipped_calc <> 0 Then
            Set_App_Wait(False)
            MsgBox("Some Table Values Could Not Be Calculated Within The Entered Ranges And Have Been Left Out.", MsgBoxStyle.Exclamation, "LantaNia Warning...")
        End If

    End Function

    Private Sub MENU_CALC_GRAPH_Click(sender As Object, e As EventArgs) Handles MENU_CALC_GRAPH.Click
        Dim i As Integer
        Dim max_x_rng As Double
        Dim min_x_rng As Double
        Dim calc_val As Double
        Dim y_val As Double
        Dim y_data(,) As Double
        Dim s_data() As Double
        Dim row_cnt As Integer
        Dim s_cnt As Integer
        Dim x_data(,) As Double
        Dim y_rows() As Integer
        Dim x_rows(,) As Integer
        Dim local_err As Short
        Dim s_index As Integer
        Dim col_cnt As Integer
        Dim s_val As Double
        Dim s_min_lcl As Double
        Dim min_y As Double
        Dim max_y As Double
        Dim s_cntrl_txt As String
        Dim graph_ttl As String
        Dim y_ttl As String
        Dim x_ttl As String
        Dim s_ttl As String

        local_err = 0
        col_cnt = 0
        s_cnt = 0
        s_index = 0
        ' min_y and max_y start beyond any expected value, so the first grid row sets both.
        s_val = -1.0E+07
        s_min_lcl = -1.0E+07
        min_y = 1.0E+07
        max_y = -1.0E+07
        s_cntrl_txt = ""
        graph_ttl = ""
        y_ttl = ""
        x_ttl = ""
        s_ttl = ""

        With GRD
            ' Table 10 graphs column 1 against column 2, grouped by column 0. It writes those
            ' indexes into the x_col, y_col and s_col fields, so they stay set after the graph is
            ' drawn.
            Select Case calc_table_idx_l
                Case 10
                    s_ttl = x_hdr
                    x_ttl = .Columns(1).HeaderText
                    y_ttl = .Columns(y_col).HeaderText
                    s_ttl = x_hdr & LINEFEED & "[" & UNITS_S_MIN.Text & "]"
                    graph_ttl = graph_title
                    x_col = 1
                    y_col = 2
                    s_col = 0
                Case Else
                    graph_ttl = graph_title
                    x_ttl = .Columns(x_col).HeaderText
                    y_ttl = .Columns(y_col).HeaderText
                    If s_col <> -1 Then 'if there is a third column calculate the s values...
                        If UNIT_LST_SUS.Visible = True Then
                            s_cntrl_txt = UNIT_LST_SUS.Text
                        ElseIf UNITS_S_MIN.Visible = True Then
                            s_cntrl_txt = UNITS_S_MIN.Text
                        End If
                        s_ttl = s_hdr & LINEFEED & "[" & s_cntrl_txt & "]"
                    End If
            End Select

            row_cnt = .Rows.Count

            Try
                ' ReDim gives upper bound row_cnt, so each 2D array holds (row_cnt+1)² elements. A
                ' failed allocation is caught and reported as a graph error.
                ReDim s_data(row_cnt) 'size these to maximum possible size...
                ReDim y_rows(row_cnt)
                ReDim x_data(row_cnt, row_cnt)
                ReDim y_data(row_cnt, row_cnt)
                ReDim x_rows(row_cnt, row_cnt)
            Catch ex As Exception
                local_err = -1
                GoTo error_handler
            End Try

            ' Starting s_val at -1 makes the first row open series 1, since calc_val is 0 with no
            ' S column and otherwise holds the first S value. Index 0 of the series arrays is
            ' never filled.
            s_val = -1

            col_cnt = 0

            s_min_lcl = s_min

            calc_val = 0

            For i = 0 To .RowCount - 1
                If s_col <> -1 Then calc_val = .Rows(i).Cells(s_col).Value
                ' A new series starts whenever the S value differs from the previous row, so
                ' grouping follows row order. Rows with S of 10, 10, 20, 10 make three series, not
                ' two.
                If calc_val <> s_val Then
                    col_cnt = col_cnt + 1
                    s_data(col_cnt) = calc_val
                    s_val = calc_val
                    s_cnt = 0
                End If
                x_data(col_cnt, s_cnt) = 0
                y_data(col_cnt, s_cnt) = 0
                ' x_rows keeps the 1-based grid row of each point, while y_rows(col_cnt) ends as
                ' that series' point count.
                x_rows(col_cnt, s_cnt) = i + 1 'set the row of the table using the row number of the grid...
                x_data(col_cnt, s_cnt) = .Rows(i).Cells(x_col).Value
                y_val = .Rows(i).Cells(y_col).Value
                y_data(col_cnt, s_cnt) = y_val
                If y_val < min_y Then min_y = y_val
                If y_val > max_y Then max_y = y_val
                s_cnt = s_cnt + 1
                y_rows(col_cnt) = s_cnt
            Next i
        End With

        Graph_Form = New ShowGraph
        If DAT_NAME.Text <> "" Then
            Graph_Form.Text = "Graph Of " & DAT_NAME.Text
        Else
            Graph_Form.Text = "Graph Of " & Me.Text
        End If

        ' With fewer than two rows the graph window is created but never shown; only the error
        ' message appears.
        If GRD.Rows.Count < 2 Then
            GoTo error_handler
        End If

        ' For x_col 0 the typed min and max are widened to cover the stored x_min and x_max. Table
        ' 10's x_col 1 uses the S range, and any other x_col leaves both at 0.
        Select Case x_col
            Case 0
                min_x_rng = CVal(DAT_X_MIN.Text)
                If x_min < min_x_rng Then min_x_rng = x_min
                max_x_rng = CVal(DAT_X_MAX.Text)
                If x_max > max_x_rng Then max_x_rng = x_max
            Case 1
                min_x_rng = s_min
                max_x_rng = s_max
        End Select

        ' col_cnt is passed as the number of series. Any nonzero return from the graph form aborts
        ' with the error message instead of showing it.
        If Graph_Form.Create_Graph_XY_Series(graph_ttl, x_ttl, x_col, min_x_rng, max_x_rng, x_frmt, y_ttl, y_col, min_y, max_y, y_frmt, s_ttl, s_col, s_frmt, col_cnt, _
                                                 x_data, y_data, s_data, y_rows, x_rows) <> 0 Then GoTo error_handler
        Graph_Form.Show()
        Exit Sub

error_handler:
        MsgBox("Error Creating Graph Of Values.", MsgBoxStyle.Critical, Title:="LantaNia Error...")
        Exit Sub

    End Sub

End Class
