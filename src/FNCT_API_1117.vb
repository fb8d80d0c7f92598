''' <summary>
''' The module holds two station-building routines that share the same stress calculations and call
''' Calc_API_1117_Y for every station elevation, plus Calc_API_1117_XY, which rotates a single
''' point.
''' </summary>
Module FNCT_API_1117
    ''' <summary>
    ''' Returns 0 on success or -1 when the stresses leave no allowance. Every result reaches the
    ''' caller through ByRef arguments. x, delta_x and sta_type are reallocated here, so any arrays
    ''' passed in are replaced rather than filled. Stations are appended left to right: start, left
    ''' half of the pipe, midpoint, obstruction span, right half, then pipe end.
    ''' </summary>
    Function Calc_API_1117(ByRef D As Single, ByRef t As Single, ByRef P As Single, ByRef T1 As Single, ByRef T2 As Single, ByRef theta As Single, ByRef current_dpth As Single, ByRef delta As Single, ByRef obst_length As Single, ByRef mu As Single, ByRef alpha As Single, ByRef E As Single, ByRef s_limit As Single, ByRef Sc As Single, ByRef Sl As Single, ByRef L As Single, ByRef Ls As Single, ByRef Sp As Single, ByRef Se As Single, ByRef Sr As Single, ByRef Sa As Single, ByRef Sb As Single, ByRef Ss As Single, ByRef wt As Single, ByRef roem As Single, ByRef roef As Single, ByRef elv1 As Single, ByRef elv2 As Single, ByRef Datum As Single, ByRef st_intrvl As Single, ByRef x As Double(), ByRef delta_x As Single(), ByRef base_sta As Single, ByRef sta_mid As Single, ByRef horiz_profile As Short, ByRef ini_elv As Single, ByRef ini_x As Single, ByRef y_offset As Single, ByRef flag As Integer, ByRef sta_type As Byte()) As Short
        ' stp is the tolerance used to decide whether a station x sits on a whole multiple of
        ' st_intrvl.
        Dim stp As Double = 0.001
        Dim cntr As Long = 0
        Dim itot As Short
        Dim i As Single
        Dim err_flag As Short = 0
        Dim uniform_length_sta As Double
        Dim err_cntr As Double
        Dim sta_mid_x As Single
        Dim sta_mid_y As Single
        Dim u As Byte
        Dim end_x As Double
        Dim c_t As Single '<---Coord Transformation parameter
        Dim OD_pipe_in As Single
        Dim roe_pipe_in As Single
        Dim crit_elev As Single
        Dim tot_x_length As Double

        ' c_t converts distance along the inclined pipe into horizontal distance (theta in
        ' radians). Station offsets are multiplied by it, and grid steps are divided by it.
        c_t = Math.Cos(theta)
        crit_elev = ini_elv + y_offset
        OD_pipe_in = D - 2 * t
        roe_pipe_in = delta * 12
        ' Sp is P*D/(2t) scaled by mu; for example P=1000, D=12, t=0.5, mu=1 gives 12000.
        Sp = P * D * mu / (2 * t)
        'Stresses due to temperature restraint.
        Select Case flag 'NOTE: flag=0-->Temp restraints, flag=1-->No temp restraint
            Case 0
                Sr = E * alpha * (T1 - T2)
            Case 1
                Sr = 0
        End Select
        ' The Select has no other case, so a flag other than 0 or 1 leaves Sr at whatever value
        ' the caller passed in, and that value is added here.
        Se = Sp + Sr + Sc
        Sa = s_limit - Se
        ' This early exit happens before L, Sb, Ss, wt, Ls, Sl and the arrays are written, so they
        ' keep the caller's old values; check for -1 before reading them.
        If Sa <= 0 Then
            err_flag = -1
            Calc_API_1117 = err_flag
            Exit Function
        End If
        Dim I_in, Z_in, Wp_in, Wl, L_in As Single
        ' OD_pipe_in is D minus two wall thicknesses. Z_in and Wp_in are both fixed multiples of
        ' this fourth-power difference.
        I_in = (D ^ 4 - OD_pipe_in ^ 4)
        Z_in = 0.098175 * I_in / D
        Wp_in = 0.049087 * I_in
        ' L_in is the span at which bending plus sag stress uses up exactly Sa. A larger gap delta
        ' or a smaller Sa gives a longer span. The /12 converts back to the units of delta.
        L_in = (E * roe_pipe_in * (15.999837 * D + 2.67 * roe_pipe_in) / Sa) ^ 0.5
        L = L_in / 12
        tot_x_length = L + obst_length
        ' Because Wp_in/Z_in equals D/2, Sb works out to about 16*E*D*roe_pipe_in/L_in^2, and Ss
        ' equals 2.67*E*(roe_pipe_in/L_in)^2. Their sum is the expression solved for L_in, so Sl
        ' comes back close to s_limit.
        Ss = 2.67 * E * (delta / L) ^ 2
        Wl = 0.7853981635 * (roem * (D ^ 2 - OD_pipe_in ^ 2) + roef * OD_pipe_in ^ 2)

        wt = 384 * E * Wp_in * roe_pipe_in / L_in ^ 4
        ' Sb must use wt before the division by 1000 on the next line; swapping these two lines
        ' would shrink Sb a thousandfold.
        Sb = wt * L_in ^ 2 / (12 * Z_in)
        wt = wt / 1000
        ' Ls compares the span from Sb with the weight per length Wl, which combines the roem wall
        ' term and the roef fill term.
        Ls = (Sb * Z_in / (15.4224 * Wl)) ^ 0.5
        Sl = Se + Sb + Ss
        ' A value of 0 centres the profile on sta_mid. For example, sta_mid=0, L=30,
        ' obst_length=10 and theta=0 give base_sta=-20. Any other value starts at 0.
        If horiz_profile = 0 Then
            base_sta = sta_mid - 0.5 * tot_x_length * c_t
        Else
            base_sta = 0
        End If
        'No uniform stations for pipe at end of bore pit length
        itot = tot_x_length / c_t / st_intrvl * 4
        ReDim x(itot + 16)
        ReDim delta_x(itot + 16)
        ReDim sta_type(itot + 16)
        'Base_sta is at the bottom left corner of the horizontal profile. It is typically negative when 
        'profile is centered at 0, i.e., base_sta = 0-(L+obst_lenght)/2* cos(theta).
        If horiz_profile = 0 Then
            x(0) = base_sta
            ' Adding base_sta*tan(theta) shifts the reference elevation to the profile start. For
            ' example, base_sta=-20 with tan=0.1 lowers it by 2. Every later elevation uses this
            ' shifted value.
            crit_elev = base_sta / Math.Cos(theta) * Math.Sin(theta) + crit_elev
            delta_x(0) = crit_elev
        Else
            x(0) = 0
            delta_x(0) = 0
        End If
        sta_type(0) = 1 'Station type is defined as overbreak
        'Left transition zone between pipe lengths
        sta_mid_x = ((base_sta - Math.Floor(base_sta / st_intrvl) * st_intrvl) / c_t)
        sta_mid_y = st_intrvl / 4 / c_t
        For i = 0 To itot
            uniform_length_sta = i * sta_mid_y - sta_mid_x
            ' Grid points at or before the start are skipped. The loop stops before the midpoint,
            ' which is added explicitly below.
            If uniform_length_sta <= 0 Then Continue For
            If uniform_length_sta >= 0.5 * L Then Exit For
            cntr += 1
            x(cntr) = uniform_length_sta * c_t + base_sta
            ' In the left half, x1 and x_l are the same along-pipe distance from the left end.
            delta_x(cntr) = Calc_API_1117_Y(theta, delta, L, uniform_length_sta, uniform_length_sta, crit_elev, 0)
            ' Mod on a negative x gives a negative remainder, hence Abs. The second test catches
            ' remainders just below st_intrvl caused by rounding.
            err_cntr = x(cntr) Mod st_intrvl
            If Math.Abs(err_cntr) < stp Or st_intrvl - Math.Abs(err_cntr) < stp Then
                sta_type(cntr) = 0
            Else
                sta_type(cntr) = 255
            End If
        Next i
        'Pipe midpoint
        uniform_length_sta = 0.5 * L
        ' With theta=0, Calc_API_1117_Y returns the full sag here: 16*(L/2)^2*delta*(L/2)^2/L^4 =
        ' delta.
        cntr += 1
        x(cntr) = uniform_length_sta * c_t + base_sta
        delta_x(cntr) = Calc_API_1117_Y(theta, delta, L, uniform_length_sta, uniform_length_sta, crit_elev, 0)
        sta_type(cntr) = 2 'Station type is defined as pipe midpoint

        ' The obstruction span restarts from the midpoint x and steps a full st_intrvl. Passing
        ' 0.5*L more in x_l keeps the slope term continuous. obst_zone=1 makes the sag the
        ' constant delta/cos(theta).
        If obst_length <> 0 Then
            base_sta = x(cntr)
            sta_mid_x = ((base_sta - Math.Floor(base_sta / st_intrvl) * st_intrvl) / c_t)
            sta_mid_y = st_intrvl / c_t
            ' u ensures the obstruction midpoint (type 3) is inserted once, at the first grid
            ' point at or past the half, or after the loop when no such grid point exists. If
            ' that grid point falls exactly on the half, Continue skips a duplicate.
            u = 1
            For i = 0 To itot
                uniform_length_sta = i * sta_mid_y - sta_mid_x
                If uniform_length_sta <= 0 Then Continue For
                If uniform_length_sta >= obst_length Then Exit For
                If uniform_length_sta >= obst_length * 0.5 Then
                    If u <> 0 Then
                        end_x = obst_length * 0.5
                        cntr += 1
                        x(cntr) = end_x * c_t + base_sta
                        delta_x(cntr) = Calc_API_1117_Y(theta, delta, L, end_x, end_x + 0.5 * L, crit_elev, 1)
                        sta_type(cntr) = 3 'Station type is defined as pipe end between pipe lengths
                        u = 0
                        If uniform_length_sta = obst_length * 0.5 Then Continue For
                    End If
                End If
                cntr += 1
                x(cntr) = uniform_length_sta * c_t + base_sta
                delta_x(cntr) = Calc_API_1117_Y(theta, delta, L, uniform_length_sta, uniform_length_sta + 0.5 * L, crit_elev, 1)
                sta_type(cntr) = 0
            Next i
            If u <> 0 Then
                end_x = obst_length * 0.5
                cntr += 1
                x(cntr) = end_x * c_t + base_sta
                delta_x(cntr) = Calc_API_1117_Y(theta, delta, L, end_x, end_x + 0.5 * L, crit_elev, 1)
                sta_type(cntr) = 3 'Station type is defined as pipe end between pipe lengths
            End If
            'Add station for end of pipe between pipe lengths
            uniform_length_sta = obst_length
            cntr += 1
            x(cntr) = uniform_length_sta * c_t + base_sta
            delta_x(cntr) = Calc_API_1117_Y(theta, delta, L, uniform_length_sta, uniform_length_sta + 0.5 * L, crit_elev, 1)
            ' The end of the obstruction is always added, even when it falls on a grid point.
            sta_type(cntr) = 4 'station type is defined as overbreak within pipe lengths
        Else
            ' With no obstruction, the pipe midpoint is relabelled as type 3.
            sta_type(cntr) = 3
        End If

        'Right transtion zone between pass and obstruction lengths - from pipe midpoint to end of pipe length
        base_sta = x(cntr)
        ' The along-pipe distance now counts from 0.5*L, while x is measured from the last station
        ' placed. This offset makes x = base_sta - remainder + i*st_intrvl/4, the same absolute
        ' grid as on the left.
        sta_mid_x = 0.5 * L - ((base_sta - Math.Floor(base_sta / st_intrvl) * st_intrvl) / c_t)
        sta_mid_y = st_intrvl / 4 / c_t
        For i = 0 To itot
            uniform_length_sta = i * sta_mid_y + sta_mid_x
            If uniform_length_sta <= 0.5 * L Then Continue For
            If uniform_length_sta >= L Then Exit For
            cntr += 1
            x(cntr) = (uniform_length_sta - 0.5 * L) * c_t + base_sta
            ' The sag term uses the position within the pipe, symmetric about 0.5*L. The slope
            ' term uses x_l, which includes obst_length.
            delta_x(cntr) = Calc_API_1117_Y(theta, delta, L, uniform_length_sta, uniform_length_sta + obst_length, crit_elev, 0)

            err_cntr = x(cntr) Mod st_intrvl
            If Math.Abs(err_cntr) < stp Or st_intrvl - Math.Abs(err_cntr) < stp Then
                sta_type(cntr) = 0 'Station type is to be recorded for each pipe length
            Else
                sta_type(cntr) = 255 'Assign standing wave flag to sta_type
            End If

        Next i

        'Pipe end - from pipeend to end of pipe length
        uniform_length_sta = L
        cntr += 1
        x(cntr) = (uniform_length_sta - 0.5 * L) * c_t + base_sta
        delta_x(cntr) = Calc_API_1117_Y(theta, delta, L, uniform_length_sta, uniform_length_sta + obst_length, crit_elev, 0)
        ' At the along-pipe distance L, the theta=0 sag is zero again.
        sta_type(cntr) = 5 'Station type is defined as pipe end

        ' Only x is trimmed to cntr+1 entries. delta_x and sta_type keep itot+17 entries, so
        ' x.Length is the station count.
        ReDim Preserve x(cntr)
        Calc_API_1117 = err_flag
    End Function
    ''' <summary>
    ''' Rotates (x_pipe, y_pipe) by theta about the origin, with y_pipe measured downward because
    ''' its sign is flipped before Atan2. The result is then raised by ini_elev+y_offset. For
    ''' example, x_pipe=10, y_pipe=0, theta=0 gives x=10 and y=ini_elev+y_offset.
    ''' </summary>
    Sub Calc_API_1117_XY(ByRef x_pipe As Double, ByRef y_pipe As Double, ByRef theta As Single, ByRef ini_elev As Single, ByRef y_offset As Single, ByRef x As Double, ByRef y As Single)
        Dim x_rad As Double 'Radius
        Dim x_ang As Double 'Angle of SIC pipe wrt x-axis
        'Convert to polar coordinates
        x_rad = Math.Sqrt(x_pipe ^ 2 + y_pipe ^ 2)
        x_ang = Math.Atan2(-y_pipe, x_pipe)
        'Convert back to Cartesian coords
        x = x_rad * Math.Cos(x_ang + theta)
        y = x_rad * Math.Sin(x_ang + theta) + ini_elev + y_offset
    End Sub
    ''' <summary>
    ''' Returns base_elev plus the rise along the slope, x_l*sin(theta), minus the sag y. Any
    ''' nonzero obst_zone selects the constant sag.
    ''' </summary>
    Function Calc_API_1117_Y(ByVal theta As Single, ByVal delta As Single, ByVal l As Double, ByVal x1 As Double, ByVal x_l As Double, ByVal base_elev As Single, ByVal obst_zone As Byte) As Single 'y2, y1: Elevation
        'first-parabolic arc fo pipe sag. elevation at the end of pipe adjacent to the obstruction is at the reference datum --> SIC pipe is elevated at left end and sag within the midspan.
        'x1: left pipe end, x_l: rightpipe end
        Dim i As Long
        Dim d_delta As Double
        Dim dx As Double 'horizontal dist along pipe length relative to x1
        Dim y As Single
        'delta is defined as the deflection or vertical gap between pipeline and bore pit bottom
        If obst_zone Then
            y = delta / Math.Cos(theta)
        Else
            If theta = 0 Then
                ' This quartic is zero at both ends and equals delta at mid-span. For example,
                ' l=40 and x1=10 give 16*100*delta*900/2560000 = 0.5625*delta.
                y = 16 * x1 ^ 2 * delta * (l - x1) ^ 2 / l ^ 4
            Else
                Dim x_step As Single = 0.01 'Step size for longitudianl pipe length
                ' i_end is the number of 0.01 steps that cover the span l.
                Dim i_end As Long = l / x_step
                Dim y_slope As Double 'Going through points to determine the dy/dx<=0 in the elevation profile
                For i = 0 To i_end
                    dx = i * x_step 'Convert x step from station to distance
                    d_delta = x1 + dx
                    y = 16 * d_delta ^ 2 * delta * (l - d_delta) ^ 2 / l ^ 4
                    ' At dx=0 the test is -y <= 0.01. Whenever the quartic at x1 is at least
                    ' -0.01, which holds for any delta >= 0, the loop stops on its first pass with
                    ' y at x1. If the test never passes, y keeps the value at x1+l.
                    y_slope = (dx / Math.Tan(theta)) - y
                    If y_slope <= 0.01 Then 'Difference of elevation at any point dx along the span of the pipes
                        Exit For
                    End If
                Next
            End If
        End If

        'Second-profile elevation. --> If bore pit is not at uniform slope, then y_el_pit = y0 + (x-x0)*s, where s is slope of bore pit bottom. Examine y_el_pit to see if it is negative
        Calc_API_1117_Y = base_elev + x_l * Math.Sin(theta) - y
    End Function
    ''' <summary>
    ''' Same calculation as Calc_API_1117, except horiz_profile is Boolean and centring on sta_mid
    ''' also requires flag=0. With flag=1, the profile starts at x=0 with a first-station elevation
    ''' of 0, and crit_elev is not shifted.
    ''' </summary>
    Function CALC_API_1117_rev3(ByRef D As Single, ByRef t As Single, ByRef P As Single, ByRef T1 As Single, ByRef T2 As Single, ByRef theta As Single, ByRef current_dpth As Single, ByRef delta As Single, ByRef obst_length As Single, ByRef mu As Single, ByRef alpha As Single, ByRef E As Single, ByRef s_limit As Single, ByRef Sc As Single, ByRef Sl As Single, ByRef L As Single, ByRef Ls As Single, ByRef Sp As Single, ByRef Se As Single, ByRef Sr As Single, ByRef Sa As Single, ByRef Sb As Single, ByRef Ss As Single, ByRef wt As Single, ByRef roem As Single, ByRef roef As Single, ByRef elv1 As Single, ByRef elv2 As Single, ByRef Datum As Single, ByRef st_intrvl As Single, ByRef x As Double(), ByRef delta_x As Single(), ByRef base_sta As Single, ByRef sta_mid As Single, ByRef horiz_profile As Boolean, ByRef ini_elv As Single, ByRef ini_x As Single, ByRef y_offset As Single, ByRef flag As Integer, ByRef sta_type As Byte()) As Short
        Dim stp As Double = 0.001
        Dim cntr As Long = 0
        Dim itot As Short
        Dim i As Single
        Dim err_flag As Short = 0
        Dim uniform_length_sta As Double
        Dim err_cntr As Double
        Dim sta_mid_x As Single
        Dim sta_mid_y As Single
        Dim u As Byte
        Dim end_x As Double
        Dim c_t As Single '<---Coord Transformation parameter
        Dim OD_pipe_in As Single
        Dim roe_pipe_in As Single
        Dim crit_elev As Single
        Dim tot_x_length As Double

        c_t = Math.Cos(theta)
        crit_elev = ini_elv + y_offset
        OD_pipe_in = D - 2 * t
        roe_pipe_in = delta * 12
        Sp = P * D * mu / (2 * t)
        'Stresses due to temperature restraint.
        Select Case flag 'NOTE: flag=0-->Temp restraints, flag=1-->No temp restraint
            Case 0
                Sr = E * alpha * (T1 - T2)
            Case 1
                Sr = 0
        End Select
        Se = Sp + Sr + Sc
        Sa = s_limit - Se
        ' As in Calc_API_1117, -1 is returned before any span, stress or station output is
        ' written.
        If Sa <= 0 Then
            err_flag = -1
            CALC_API_1117_rev3 = err_flag
            Exit Function
        End If
        Dim I_in, Z_in, Wp_in, Wl, L_in As Single
        I_in = (D ^ 4 - OD_pipe_in ^ 4)
        Z_in = 0.098175 * I_in / D
        Wp_in = 0.049087 * I_in
        ' The span is solved so that Sb+Ss equals Sa; see the matching steps in Calc_API_1117.
        L_in = (E * roe_pipe_in * (15.999837 * D + 2.67 * roe_pipe_in) / Sa) ^ 0.5
        L = L_in / 12
        tot_x_length = L + obst_length
        Ss = 2.67 * E * (delta / L) ^ 2
        Wl = 0.7853981635 * (roem * (D ^ 2 - OD_pipe_in ^ 2) + roef * OD_pipe_in ^ 2)

        wt = 384 * E * Wp_in * roe_pipe_in / L_in ^ 4
        ' Sb is computed from wt before the division by 1000 on the next line.
        Sb = wt * L_in ^ 2 / (12 * Z_in)
        wt = wt / 1000
        Ls = (Sb * Z_in / (15.4224 * Wl)) ^ 0.5
        Sl = Se + Sb + Ss
        ' Both conditions must hold to centre the profile on sta_mid. For example, sta_mid=0,
        ' L=30, obst_length=10, theta=0 give base_sta=-20.
        If Not horiz_profile And flag = 0 Then
            base_sta = sta_mid - 0.5 * tot_x_length * c_t
        Else
            base_sta = 0
        End If
        ' This count bounds all three grid loops, and the 16 spare slots hold the stations placed
        ' outside them.
        itot = tot_x_length / c_t / st_intrvl * 4
        ReDim x(itot + 16)
        ReDim delta_x(itot + 16)
        ReDim sta_type(itot + 16)
        'Base_sta is at the bottom left corner of the horizontal profile.
        'Base_sta is replaced with 0 for a horizontal profile or when flag = 1.
        If Not horiz_profile And flag = 0 Then
            x(0) = base_sta
            crit_elev = base_sta / Math.Cos(theta) * Math.Sin(theta) + crit_elev
            delta_x(0) = crit_elev
        Else
            x(0) = 0
            delta_x(0) = 0
        End If
        sta_type(0) = 1 'Station type is defined as overbreak
        'Left transition zone between pipe lengths
        sta_mid_x = ((base_sta - Math.Floor(base_sta / st_intrvl) * st_intrvl) / c_t)
        sta_mid_y = st_intrvl / 4 / c_t
        For i = 0 To itot
            uniform_length_sta = i * sta_mid_y - sta_mid_x
            If uniform_length_sta <= 0 Then Continue For
            If uniform_length_sta >= 0.5 * L Then Exit For
            cntr += 1
            x(cntr) = uniform_length_sta * c_t + base_sta
            delta_x(cntr) = Calc_API_1117_Y(theta, delta, L, uniform_length_sta, uniform_length_sta, crit_elev, 0)
            err_cntr = x(cntr) Mod st_intrvl
            If Math.Abs(err_cntr) < stp Or st_intrvl - Math.Abs(err_cntr) < stp Then
                sta_type(cntr) = 0
            Else
                sta_type(cntr) = 255
            End If
        Next i
        'Pipe midpoint
        uniform_length_sta = 0.5 * L
        cntr += 1
        x(cntr) = uniform_length_sta * c_t + base_sta
        delta_x(cntr) = Calc_API_1117_Y(theta, delta, L, uniform_length_sta, uniform_length_sta, crit_elev, 0)
        sta_type(cntr) = 2 'Station type is defined as pipe midpoint

        ' A zero obst_length places no stations between the halves and relabels the midpoint as
        ' type 3.
        If obst_length <> 0 Then
            base_sta = x(cntr)
            sta_mid_x = ((base_sta - Math.Floor(base_sta / st_intrvl) * st_intrvl) / c_t)
            sta_mid_y = st_intrvl / c_t
            u = 1
            For i = 0 To itot
                uniform_length_sta = i * sta_mid_y - sta_mid_x
                If uniform_length_sta <= 0 Then Continue For
                If uniform_length_sta >= obst_length Then Exit For
                If uniform_length_sta >= obst_length * 0.5 Then
                    If u <> 0 Then
                        end_x = obst_length * 0.5
                        cntr += 1
                        x(cntr) = end_x * c_t + base_sta
                        delta_x(cntr) = Calc_API_1117_Y(theta, delta, L, end_x, end_x + 0.5 * L, crit_elev, 1)
                        sta_type(cntr) = 3 'Station type is defined as pipe end between pipe lengths
                        u = 0
                        ' This prevents two stations at the same x when a grid point lands exactly
                        ' on half the obstruction length.
                        If uniform_length_sta = obst_length * 0.5 Then Continue For
                    End If
                End If
                cntr += 1
                x(cntr) = uniform_length_sta * c_t + base_sta
                delta_x(cntr) = Calc_API_1117_Y(theta, delta, L, uniform_length_sta, uniform_length_sta + 0.5 * L, crit_elev, 1)
                sta_type(cntr) = 0
            Next i
            If u <> 0 Then
                end_x = obst_length * 0.5
                cntr += 1
                x(cntr) = end_x * c_t + base_sta
                delta_x(cntr) = Calc_API_1117_Y(theta, delta, L, end_x, end_x + 0.5 * L, crit_elev, 1)
                sta_type(cntr) = 3 'Station type is defined as pipe end between pipe lengths
            End If
            'Add station for end of pipe between pipe lengths
            uniform_length_sta = obst_length
            cntr += 1
            x(cntr) = uniform_length_sta * c_t + base_sta
            delta_x(cntr) = Calc_API_1117_Y(theta, delta, L, uniform_length_sta, uniform_length_sta + 0.5 * L, crit_elev, 1)
            sta_type(cntr) = 4 'station type is defined as overbreak within pipe lengths
        Else
            sta_type(cntr) = 3
        End If

        'Right transtion zone between pass and obstruction lengths - from pipe midpoint to end of pipe length
        base_sta = x(cntr)
        ' This keeps the right-half stations on the same absolute quarter-interval grid as the
        ' left half.
        sta_mid_x = 0.5 * L - ((base_sta - Math.Floor(base_sta / st_intrvl) * st_intrvl) / c_t)
        sta_mid_y = st_intrvl / 4 / c_t
        For i = 0 To itot
            uniform_length_sta = i * sta_mid_y + sta_mid_x
            If uniform_length_sta <= 0.5 * L Then Continue For
            If uniform_length_sta >= L Then Exit For
            cntr += 1
            x(cntr) = (uniform_length_sta - 0.5 * L) * c_t + base_sta
            delta_x(cntr) = Calc_API_1117_Y(theta, delta, L, uniform_length_sta, uniform_length_sta + obst_length, crit_elev, 0)

            err_cntr = x(cntr) Mod st_intrvl
            If Math.Abs(err_cntr) < stp Or st_intrvl - Math.Abs(err_cntr) < stp Then
                sta_type(cntr) = 0 'Station type is to be recorded for each pipe length
            Else
                sta_type(cntr) = 255 'Assign standing wave flag to sta_type
            End If

        Next i

        'Pipe end - from pipeend to end of pipe length
        uniform_length_sta = L
        cntr += 1
        x(cntr) = (uniform_length_sta - 0.5 * L) * c_t + base_sta
        delta_x(cntr) = Calc_API_1117_Y(theta, delta, L, uniform_length_sta, uniform_length_sta + obst_length, crit_elev, 0)
        sta_type(cntr) = 5 'Station type is defined as pipe end

        ' delta_x and sta_type stay at their allocated length; read only the first x.Length
        ' entries.
        ReDim Preserve x(cntr)
        CALC_API_1117_rev3 = err_flag
    End Function

End Module
