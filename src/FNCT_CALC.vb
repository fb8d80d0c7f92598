''' <summary>
''' Every member here is a stateless calculation on its arguments, apart from reads of module-level
''' settings in FNCT_GLOBAL and FNCT_PROP and the arrays PIPE and FTG, so the functions can be
''' called in any order.
''' </summary>
Module FNCT_CALC
    Public Function Log10(X As Double) As Double
        ' Zero and negative inputs have no logarithm, so they return the sentinel 9.0E+32 instead
        ' of raising; callers must test for that magnitude.
        If X > 0 Then
            Log10 = Math.Log(X) / Math.Log(10)
        Else
            Log10 = 9.0E+32
        End If
    End Function
    Public Function Calc_Density(P1 As Single, P2 As Single, ByRef SG As Single, ByRef TF As Single, ByRef Z As Single) As Single
        'Calculates the density Using pressure, specific gravity, gas temp in Rankine, And gas compressibility at the same pressure (Z)
        Dim LPAVE As Single
        ' The mean-pressure rule in Calc_Pave is used instead of a plain average, so P1=100 and
        ' P2=50 give about 77.8 rather than 75.
        LPAVE = FNCT_CALC.Calc_Pave(P1, P2)
        ' Density grows in proportion to average pressure and SG and falls with TF times Z; the
        ' two constants set the unit system.
        Calc_Density = LPAVE * SG * 28.96256F / 10.73164 / (TF * Z)
    End Function
    Public Function Arcsin(ByRef X As Single) As Double
        'Valid only for values of X between -1 and 1
        Dim tempVal As Double
        tempVal = 0
        ' If the expression raises an error, Resume Next skips the assignment and the caller
        ' receives the preset 0.
        On Error Resume Next

        ' This is the arcsine written with Atan: for X=0.5, 0.5/sqrt(0.75)=0.577 and Atan gives
        ' 0.5236 radians.
        tempVal = Math.Atan(X / (1 - X * X) ^ 0.5)

        On Error GoTo 0
        ' Return the result

        Arcsin = tempVal
    End Function
    Public Function Calc_Velocity(Q As Double, ByRef D As Single, ByRef PB As Single, PF As Double, ByRef TF As Single, ByRef TB As Single, ByRef ZF As Single, ByRef ZB As Single, Optional ByRef SONIC_LIMIT As Single = 0) As Single
        'Calculates the flow velocity for a pipeline given the flow and pipeline properties

        If PF <= 0 Then 'we dont want a div by zero error, so handle potential occurance here 
            ' A zero or negative pressure returns this sentinel, and the sonic cap below is not
            ' applied to it.
            Calc_Velocity = 9999999.0F
        Else
            If D <> 0 Then
                ' Velocity varies inversely with the square of D, so doubling the diameter at the
                ' same flow and pressure gives one quarter of the velocity.
                Calc_Velocity = 0.05092958 * Q * PB * TF * ZF / (D ^ 2 * PF * TB * ZB)
            Else
                Calc_Velocity = 0
                'If we're passed a diameter of ZERO, then the velocity can't be calculated because of divide by Zero error...
            End If
            ' A SONIC_LIMIT of 0, the default, turns the cap off; any other value clamps the
            ' result to it.
            If SONIC_LIMIT <> 0 Then
                If Calc_Velocity > SONIC_LIMIT Then Calc_Velocity = SONIC_LIMIT
            End If
        End If
    End Function
    Public Function Calc_Velocity_Area(Q As Double, ByRef A As Single, ByRef PB As Single, PAVE As Single, ByRef TF As Single, ByRef TB As Single, ByRef ZF As Single, ByRef ZB As Single, ByRef SONIC_LIMIT As Single) As Single
        If A <> 0 Then
            ' This is the same relation as Calc_Velocity, but it takes a flow area instead of a
            ' diameter squared; the result falls in proportion as the area grows.
            Calc_Velocity_Area = 0.04 * Q * PB * TF * ZF / (A * PAVE * TB * ZB)
        Else
            Calc_Velocity_Area = 0
        End If
        If SONIC_LIMIT <> 0 Then
            If Calc_Velocity_Area > SONIC_LIMIT Then Calc_Velocity_Area = SONIC_LIMIT
        End If
    End Function
    Public Function Equiv_Fit_L(ByRef BASE_D As Single, ByRef I As Short, ByRef EQ As Short) As Single
        'Returns the Equivalent length of FTG pipe with inside diameter of FTG(I).D
        'BASE_D is the target base pipe diameter
        'I is the index in the FTG array of the current length have
        'EQ Is the equivalency type (For exponent)
        Dim E As Single, EQ_ID As Single
        ' The exponent depends on the equivalency type EQ, and unlisted types use 5; the same
        ' table appears in Equiv_Pipe_L, so both must change together.
        Select Case EQ
            Case 1
                E = 4.7967625
            Case 6
                E = 4.855712
            Case 7
                E = 4.9607844
            Case 15, 18
                E = 4.7391305
            Case Else
                E = 5
        End Select

        ' The fitting's EQ_D and EQ_L are each scaled by Calc_Fact for their own unit codes before
        ' use.
        EQ_ID = FTG(I).EQ_D * Calc_Fact("DUS", FTG(I).DUS, 0)
        ' When the converted diameter is not positive, the assignment is skipped and the function
        ' returns 0; for BASE_D=4, EQ_ID=2 and E=5 the length is multiplied by 2^5=32.
        If EQ_ID > 0 Then Equiv_Fit_L = FTG(I).EQ_L * Calc_Fact("LUS", FTG(I).LUS, 0) * (BASE_D / EQ_ID) ^ E
    End Function
    Public Function Equiv_Pipe_L(ByRef BASE_D As Single, ByRef NEW_D As Single, ByRef NEW_L As Single, ByRef EQ As Short) As Single
        'Calculates Equivalent Length of NEW_D with inside diameter of NEW_L to BASE_D -- Handles Oddball Cases Like FTG, SRV Pipe...
        'BASE_D Is the target base pipe diameter
        'NEW_D Is the size of pipe starting with
        'NEW_L Is the length of pipe being cut or greater than BASE_D
        'EQ Is the equivalency type (For exponent)
        Dim E As Single
        ' A zero NEW_D leaves the result at its default of 0, which avoids dividing by zero.
        If NEW_D = 0 Then
            'Do nothing
        Else
            Select Case EQ
                Case 1
                    E = 4.7967625
                Case 6
                    E = 4.855712
                Case 7
                    E = 4.9607844
                Case 15, 18
                    E = 4.7391305
                ' Types 97 to 99 use a negative exponent, so with these types a larger BASE_D
                ' shortens the result instead of lengthening it.
                Case 97, 98, 99
                    E = -2
                    'Flag to remove pipe L... -- Changing diamter will require this to be deleted...
                Case Else
                    E = 5
            End Select
            ' Example: BASE_D=6, NEW_D=4, NEW_L=100 and E=5 give 100*1.5^5, which is about 759.4.
            Equiv_Pipe_L = NEW_L * (BASE_D / NEW_D) ^ E
        End If
    End Function
    Public Function Calc_Velocity_D(Q As Double, ByRef VEL As Single, ByRef PB As Single, ByRef PAVE As Single, ByRef TF As Single, ByRef TB As Single, ByRef ZF As Single, ByRef ZB As Single) As Single
        'Calculates diameter based on velocity
        'NOTE: Inputs are in USC units
        If PAVE <= 0 Then 'avoid /0 -- error
            ' With no usable pressure, the caller's VEL is cleared through ByRef and the function
            ' returns 0.
            VEL = 0
        Else
            If VEL <> 0 Then
                ' This is Calc_Velocity solved for diameter, so the result shrinks with the square
                ' root of the allowed velocity.
                Calc_Velocity_D = (Q * 0.05092958 * PB * TF * ZF / (VEL * PAVE * TB * ZB)) ^ 0.5
            Else
                Calc_Velocity_D = 0
            End If
        End If
    End Function

    ''' <summary>
    ''' HSin, HCos, SinH and CosH all give the same exponential forms; both pairs are kept so that
    ''' either set of names can be called.
    ''' </summary>
    Public Function HSin(ByRef X As Double) As Double
        'X must be in Radians

        HSin = (Math.Exp(X) - Math.Exp(-X)) / 2
    End Function

    'Purpose: Given X (in radians), Calculates the hyperbolic cosine of X
    Public Function HCos(ByRef X As Double) As Double
        'X must be in Radians

        HCos = (Math.Exp(X) + Math.Exp(-X)) / 2
    End Function
    Function Calc_Vol(ByRef D As Single, ByRef L As Single, PF As Single, ByRef TF As Single, ByRef ZF As Single, ByRef PB As Single, ByRef TB As Single, ByRef ZB As Single) As Double
        Dim X As Double
        ' The division by 144 converts square inches to square feet, so D is taken in inches and
        ' the result is in square feet.
        X = 3.141592654 * D ^ 2 / 4 / 144 'Area in Sq Feet
        'Calculate Equivalent Volume	
        Calc_Vol = X * L * PF / PB * TB / TF * ZB / ZF
    End Function
    Function Calc_Pave(P1 As Single, P2 As Single) As Single
        'Calculates the average pressure given upstream and downstream pressures (handles negative values)...
        Dim X As Single
        X = P1 + P2
        If X <> 0 Then
            ' This is the mean pressure for compressible flow. Example: P1=100 and P2=50 give
            ' X=150, then 150-33.33=116.67, times 2/3 gives 77.78.
            Calc_Pave = 2 / 3 * (X - P1 * P2 / X)
        Else
            ' When the two pressures cancel, for example 20 and -20, the result is 0 and no
            ' division takes place.
            Calc_Pave = 0
        End If
    End Function
    Function Get_Is_Whole(X As Integer, Y As Integer) As Short
        Dim VAL2 As Single
        Dim VAL1 As Single
        ' If X and Y are Integers, '/' still divides as floating point, so VAL1 holds the
        ' fractional quotient.
        VAL1 = X / Y

        ' CShort rounds half to even, so this line together with the next one forms a floor for
        ' positive values: 7/2=3.5 rounds to 4, then drops to 3 and returns 0, while 6/2=3 returns
        ' 1.
        VAL2 = CShort(VAL1)
        If VAL2 > VAL1 Then VAL2 = VAL2 - 1
        If VAL1 - VAL2 = 0 Then
            Get_Is_Whole = 1
        Else
            Get_Is_Whole = 0
        End If
    End Function
    Public Function Calc_Pipe_Sizes_rev2(ByRef EQ As Short, ByRef D As Single, ByRef L As Single, ByRef E As Single, ByRef R As Single, ByRef Q As Double, ByRef P1 As Single, ByRef P2 As Single, ByRef Z1 As Single, ByRef Z2 As Single, ByRef PB As Single, ByRef TB As Single, ByRef TF As Single, ByRef SG As Single, ByRef V As Single, ByRef P1A As Single, ByRef P2A As Single, ByRef ZF As Single, ByRef CALC_TEMP As Short, ByRef CPCV As Single, ByRef T1 As Single, ByRef T2 As Single, ByRef L_FACT As Single, ByRef L_UNITS As String, ByRef MAX_VEL As Single, ByRef VEL_US As String, ByRef FDEC_L As String, ByRef PA_METHOD As Short, ByRef SIZE_GRP As Short, ByRef MULTI_OK As Short, ByRef COMP_D1 As Single, ByRef COMP_D2 As Single, ByRef COMP_L1 As Single, ByRef COMP_L2 As Single) As String
        'Finds a matching group of sizes (in a pipe group) to meet velocity criteria for installing two or more sizes of pipe 
        'Returns a string describing pipe length and size for both sizes.
        '
        Dim O_MOPTR As Short, P_ID As Short, O_DMIN As Single, T_MOPTR As Short, I As Short, UP_D As Single, MP2 As Short, RFLAG As Short
        Dim TL As Single, BL As Single, BZ2 As Single
        Dim X As Short, TEMPP As Short, TEMPD As Single
        Dim P2_1 As Single, P2A_1 As Single, T2_1 As Single 'Pressure, atmospheric pressure and temperature at the size change
        Dim CP2 As Single 'Calculated outlet pressure of the composite line

        Dim BL_COMP As Single
        Dim DN_D As Single, BT_MOPTR As Short, MC_VEL As Single, MC_LOOP As Single
        Dim BC_OPTR As Single
        Dim PIDS() As Short, PIDFLAG() As Single

        ' The result string is the only report of how the sizing ended; the sizes and lengths go
        ' back to the caller through COMP_D1, COMP_D2, COMP_L1 and COMP_L2.
        Calc_Pipe_Sizes_rev2 = ""
        COMP_L2 = 0 '(Set to zero so no junk value is returned)
        BL_COMP = 0
        ' With no size group selected, the input diameter and full length are echoed back
        ' unchanged.
        If SIZE_GRP < 1 Then
            COMP_D1 = D
            COMP_D2 = D
            COMP_L1 = L
            Calc_Pipe_Sizes_rev2 = "No Material Selected For Pipe Sizing"
            GoTo exit_function
        End If

        ' Index 0 of both arrays is never filled, so it holds 0; the code relies on this when it
        ' looks one size below the first entry.
        ReDim PIDS(FNCT_PROP.PID_CNT)
        ReDim PIDFLAG(FNCT_PROP.PID_CNT)

        'Find 2 Candidate Sizes (for multiple section construction) for given size and group...
        I = 0
        For P_ID = 1 To FNCT_PROP.PID_CNT
            ' Only pipes in the requested group with a nonzero OPTI are candidates, and PIDFLAG
            ' keeps each pipe's ID alongside its PID index.
            If FNCT_PROP.PID(P_ID).GROUP = SIZE_GRP And FNCT_PROP.PID(P_ID).OPTI <> 0 Then
                I = I + 1
                PIDS(I) = P_ID
                PIDFLAG(I) = FNCT_PROP.PID(P_ID).ID 'Set to pipes ID
            End If
        Next P_ID

        'Sort Pipes by ID...
        For P_ID = 1 To I
            For X = P_ID + 1 To I
                ' This exchange sort keeps PIDS and PIDFLAG paired and leaves them in ascending ID
                ' order.
                If PIDFLAG(P_ID) > PIDFLAG(X) Then
                    TEMPP = PIDS(P_ID)
                    TEMPD = PIDFLAG(P_ID)
                    PIDS(P_ID) = PIDS(X)
                    PIDFLAG(P_ID) = PIDFLAG(X)
                    PIDS(X) = TEMPP
                    PIDFLAG(X) = TEMPD
                End If
            Next
        Next

        'Find largest pipe size calc size is greater than in array...
        For P_ID = I To 1 Step -1
            ' The scan runs from the largest size down and stops at the first ID smaller than D.
            ' The last assignment therefore holds the smallest size whose ID is at least D, and
            ' T_MOPTR is its position in the sorted list.
            If D > PIDFLAG(P_ID) Then Exit For
            O_DMIN = PIDFLAG(P_ID)
            O_MOPTR = PIDS(P_ID)
            T_MOPTR = P_ID
        Next P_ID
        ' O_MOPTR stays 0 when the largest ID is already below D or when the group has no
        ' candidates.
        If O_MOPTR = 0 Then
            Calc_Pipe_Sizes_rev2 = "A Matching Size Could Not Be Found In The Available Pipe Sizes" 'No minimum size could be found
        Else
            If D < PIDFLAG(1) Then 'handle case where calculated diameter is less than minimum available size. - return minimum diameter for full length
                COMP_D1 = PIDFLAG(1)
                COMP_D2 = COMP_D1
                COMP_L1 = L
                Calc_Pipe_Sizes_rev2 = MakeStr(PIPE(PIDS(1)).TYPE) & " - Smallest Available Size Selected"
            ElseIf D > PIDFLAG(I) Then 'handle case where calculated diameter is larger than largest available size...
                Calc_Pipe_Sizes_rev2 = "N/A - Calculated Diameter Is Greater Than The Largest Available Size" 'Can't find a matching size
            Else
                ' When MULTI_OK is 0, only the smallest size that fits is reported, for the whole
                ' length.
                If MULTI_OK = 0 Then
                    COMP_D1 = O_DMIN
                    COMP_L1 = L
                    Calc_Pipe_Sizes_rev2 = MakeStr(PIPE(O_MOPTR).TYPE) & " - Single Size Selected"
                    GoTo exit_function
                End If
                'Minimum size found, now check the next smaller size

                UP_D = O_DMIN
                MP2 = O_MOPTR
                COMP_D1 = O_DMIN
                COMP_D2 = COMP_D1
                COMP_L1 = L
                ' The next smaller size becomes the downstream section; at position 1 this reads
                ' the empty index 0, so DN_D becomes 0.
                DN_D = PIDFLAG(T_MOPTR - 1) 'set max composite diameter to next smallest size...
                BT_MOPTR = PIDS(T_MOPTR - 1)
                If DN_D <> 0 Then
                    'Check velocity at this point...
                    'CALCULATE VELOCITY as compared to velocity criteria
                    MC_VEL = Calc_Velocity(Q, DN_D, PB, P2 + P2A, TF, TB, ZF, 1, 0)
                Else
                    MC_VEL = 0
                End If
                If MC_VEL > MAX_VEL Then
                    Calc_Pipe_Sizes_rev2 = MakeStr(PIPE(O_MOPTR).TYPE) & " - Could Not Calculate Composite - Velocity Criteria Could Not Be Met By Smaller Size"
                    GoTo exit_function
                End If
                TL = L
                BL = 0
                BZ2 = Z2
                RFLAG = 0
                ' The size change moves in steps of 1/2000 of the length, so the loop runs at most
                ' about 2000 times.
                BC_OPTR = L / 2000
                COMP_D2 = DN_D

                'Move the size change along the line in small steps until the outlet pressure
                'of the two sections matches the required outlet pressure

                Set_App_Wait(-1)
                ' Each pass solves the upstream section of size UP_D and length TL from P1 to the
                ' size-change conditions P2_1, BZ2, P2A_1 and T2_1. It then carries those into the
                ' downstream section of size DN_D and length BL, which gives the composite
                ' outlet pressure CP2.
                For MC_LOOP = 0 To L Step BC_OPTR
                    ' Calc_Pipe is run in its "P2" mode, and any nonzero return is treated as a
                    ' failure that ends the sizing.
                    If Calc_Pipe(EQ, "P2", UP_D, TL, E, R, Q, P1, P2_1, Z1, BZ2, PB, TB, TF, SG, V, CPCV, P1A, P2A_1, ZF, CALC_TEMP, 0, 0, T1, T2_1, Nothing) <> 0 Then
                        Calc_Pipe_Sizes_rev2 = "N/A - Error Calculating Composite Sizes." 'Hopefully This Doesn't Come Up
                        Set_App_Wait(0)
                        GoTo exit_function
                    End If

                    If Calc_Pipe(EQ, "P2", DN_D, BL + BL_COMP, E, R, Q, P2_1, CP2, BZ2, Z2, PB, TB, TF, SG, V, CPCV, P2A_1, P2A, ZF, CALC_TEMP, 0, 0, T2_1, T2, Nothing) <> 0 Then
                        Calc_Pipe_Sizes_rev2 = "N/A - Error Calculating Composite Sizes." 'Hopefully This Doesn't Come Up
                        Set_App_Wait(0)
                        GoTo exit_function
                    End If

                    ' A match within P_TOL ends the search with the current split (RFLAG 1).
                    If Math.Abs(P2 - CP2) < FNCT_GLOBAL.P_TOL Then
                        RFLAG = 1
                        Exit For
                    End If
                    ' Once the outlet drops below the requirement, the last step is undone so the
                    ' reported split still meets P2 (RFLAG 3). On the first pass, BL=0 makes CP2
                    ' equal to the full-length outlet of the larger pipe.
                    If CP2 < P2 Then
                        BL = BL - BC_OPTR 'L - TL
                        TL = L - BL 'now resetParams..
                        RFLAG = 3
                        Exit For
                    Else
                        ' The smaller section only grows while it is shorter than the whole line;
                        ' otherwise the search stops with RFLAG 2.
                        If L - (BL + BC_OPTR) > 0 Then
                            BL = BL + BC_OPTR
                            TL = L - BL 'now resetParams..
                        Else
                            RFLAG = 2
                            Exit For
                        End If
                    End If
                    'Set elevation and atmospheric pressure at the new size change
                    BZ2 = Z1 + BL / L * (Z2 - Z1)
                    ' PA_METHOD 11 interpolates atmospheric pressure between the end values. Every
                    ' other method recomputes it from the elevation with Calc_Patm.
                    If PA_METHOD <> 11 Then
                        'Get new ptam
                        P2A_1 = Calc_Patm(BZ2, BZ2, PA_METHOD)
                    Else 'Get New P2A by interpolation if P-Av-Z is used...
                        P2A_1 = Calc_Interpolate(BZ2, Z1, Z2, P1A, P2A)
                    End If
                Next
                Set_App_Wait(0)
                ' A smaller section shorter than 0.001, including the negative value left by
                ' undoing the first step, is dropped, and the result falls back to the single size
                ' (RFLAG 0).
                If BL < 0.001 Then
                    BL = 0
                    TL = L
                    DN_D = 0
                    RFLAG = 0
                End If
                If TL <> L Then BL = L - TL
                COMP_L1 = TL
                COMP_L2 = BL
                Select Case RFLAG
                    Case 0
                        ' The length is divided by L_FACT and formatted with FDEC_L, so it is
                        ' reported in the caller's display units.
                        Calc_Pipe_Sizes_rev2 = MakeStr(PIPE(MP2).TYPE) & " - " & Format(L / L_FACT, FDEC_L) & " " & L_UNITS
                        DN_D = O_DMIN
                    Case 1
                        Calc_Pipe_Sizes_rev2 = MakeStr(PIPE(MP2).TYPE) & " - " & Format(TL / L_FACT, FDEC_L) & " " & L_UNITS & ", " & MakeStr(PIPE(BT_MOPTR).TYPE) & " - " & Format(BL / L_FACT, FDEC_L) & " " & L_UNITS
                    Case 2
                        Calc_Pipe_Sizes_rev2 = MakeStr(PIPE(MP2).TYPE) & " - " & Format(TL / L_FACT, FDEC_L) & " " & L_UNITS & ", " & MakeStr(PIPE(BT_MOPTR).TYPE) & " - " & Format(BL / L_FACT, FDEC_L) & " " & L_UNITS
                    Case 3
                        Calc_Pipe_Sizes_rev2 = MakeStr(PIPE(MP2).TYPE) & " - " & Format(TL / L_FACT, FDEC_L) & " " & L_UNITS & ", " & MakeStr(PIPE(BT_MOPTR).TYPE) & " - " & Format(BL / L_FACT, FDEC_L) & " " & L_UNITS
                End Select


            End If
        End If

exit_function:
        ' Both of these exit paths pass through here, so the working arrays are released however
        ' the function ends.
        Erase PIDS, PIDFLAG
    End Function
    Public Function Calc_Velocity_Limit(ByRef K As Single, ByRef TAVE As Single, ByRef SG As Single, Optional ByRef STYLE As Short = 0, Optional ByRef ADDER As Single = 0) As Single
        'Returns the current velocity limit value to be used as a single float in any calculation routine
        'Handles both limit types and sonic velocity option
        'STYLE - 0 is Normal Velocity,  1 Is Failed/Resize Velocity
        Dim VCK As Single
        If STYLE = 0 Then
            VCK = FNCT_GLOBAL.VELOCITY_NORM
            ' A setting of -1 means the gas's sonic velocity, from Calc_Sonic_GPSA, is used
            ' instead of a fixed value.
            If VCK = -1 Then
                'Calculate Sonic Velocity Using Norm Velocity Value set to High Level
                Calc_Velocity_Limit = Calc_Sonic_GPSA(K, TAVE, SG)
            Else
                ' A fixed limit is stored in the units given by VEL_CK_UNITS and is converted with
                ' Calc_Fact.
                Calc_Velocity_Limit = FNCT_GLOBAL.VELOCITY_NORM * Calc_Fact("VELUS", FNCT_GLOBAL.VEL_CK_UNITS, 0)
            End If
        Else
            VCK = FNCT_GLOBAL.VELOCITY_FAIL
            If VCK = -1 Then
                'Calculate Sonic Velocity Using Fail Velocity Value Set To High Level
                Calc_Velocity_Limit = Calc_Sonic_GPSA(K, TAVE, SG)
            Else
                Calc_Velocity_Limit = FNCT_GLOBAL.VELOCITY_FAIL * Calc_Fact("VELUS", FNCT_GLOBAL.VEL_CK_UNITS, 0)
            End If
        End If
        ' ADDER is added in every branch, including the sonic one.
        Calc_Velocity_Limit = Calc_Velocity_Limit + ADDER
    End Function
    Public Function Calc_Velocity_Q(VEL As Single, ByRef D As Single, ByRef PB As Single, PAVE As Single, ByRef TF As Single, ByRef TB As Single, ByRef ZF As Single, ByRef ZB As Single) As Double
        'Handles input of USC only -- calculates flow given velocity and size....
        If PAVE <= 0 Then
            'avoid /0 -- error
            VEL = 0
        ElseIf D <> 0 Then
            ' This is Calc_Velocity solved for flow: the flow rises with the square of D and with
            ' the average pressure.
            Calc_Velocity_Q = VEL * (D ^ 2 * PAVE * TB * ZB) / (0.05092958 * PB * TF * ZF)
        Else
            Calc_Velocity_Q = 0
            'If we're passed a diameter of ZERO, then the velocity can't be calculated because of divide by Zero error...
        End If
    End Function
    Public Function Calc_Interpolate(X As Double, X1 As Double, X2 As Double, Y1 As Double, Y2 As Double) As Double
        ' With equal X values the slope is undefined, so the mean of the two Y values is returned.
        If X1 = X2 Then
            Calc_Interpolate = (Y1 + Y2) / 2
        Else
            ' Example: X=5 between X1=0 and X2=10, with Y1=100 and Y2=200, gives 150.
            Calc_Interpolate = (X - X1) / (X2 - X1) * (Y2 - Y1) + Y1
        End If
    End Function
    Public Function Calc_Extrapolate(X As Double, X1 As Double, X2 As Double, Y1 As Double, Y2 As Double) As Double
        ' This is the same straight-line formula, without the guard for equal X values; it is used
        ' when X lies outside X1 to X2.
        Calc_Extrapolate = (X - X1) / (X2 - X1) * (Y2 - Y1) + Y1
    End Function
    Public Function Calc_Density_Prp(ByRef PF As Single, ByRef TF As Single, ByRef ZF As Single, ByRef PP() As Single) As Single
        '**************************************************************************
        'Purpose:  Calculate the density of gas given MPx Composition
        '**************************************************************************
        '
        Dim E As Short, X As Single
        ' PP must hold at least 24 entries, 0 to 23, given as percentages in this same order.
        Dim MPR(23) As Single 'MOLAR MASS OF PRODUCTS
        'MOLECULAR MASS VALUES
        MPR(0) = 28.9625
        MPR(1) = 58.123
        MPR(2) = 58.123
        MPR(3) = 28.01
        MPR(4) = 44.01
        MPR(5) = 30.07
        MPR(6) = 28.054
        MPR(7) = 4.0026
        MPR(8) = 100.204
        MPR(9) = 86.177
        MPR(10) = 2.0159
        MPR(11) = 16.043
        MPR(12) = 28.0135
        MPR(13) = 31.9988
        MPR(14) = 72.15
        MPR(15) = 72.15
        MPR(16) = 44.097
        ' Component 17 has a zero mass here, so any amount of it adds nothing to the density.
        MPR(17) = 0
        MPR(18) = 114.231
        MPR(19) = 128.258
        MPR(20) = 142.285
        MPR(21) = 39.948
        MPR(22) = 34.082
        MPR(23) = 18.0153
        X = 0
        'CALCULATE EFFECTIVE MOLECULAR MASS
        For E = 0 To 23
            ' Dividing by 100 turns percent into a fraction. Example: PP(11)=100 and all others 0
            ' give an effective mass of 16.043.
            X = X + (PP(E) / 100) * MPR(E)
        Next E
        'MOLAR MASS COMPOSITION ROUTINE 
        Calc_Density_Prp = X * PF / (ZF * 10.73164 * TF)
    End Function
    Public Function Calc_Code_Date(ByRef PREV_DATE As String) As String
        'SUBROUTINE TO CONVERT TODAYS DATE TO A CODE DATE TO VERIFY LOGON  
        'PURPOSE:  TAKES CURRENT DATE, CONVERTS IT TO AN INTERNALLY NUMBERED 
        'DATE.  THE TOTAL OF DAYS THAT THE SYSTEM HAS BEEN LICENSINED FOR IS 
        'ADDED TO THE INTERNALLY NUMBER (PL400 month = 365.25 days), AND IT 
        'CONVERTES BACK TO THE GREGORIAN CALENDAR.  
        Dim E As Integer
        ' Any failure to parse PREV_DATE jumps to E_ERR, which shows a message and returns an
        ' empty string.
        On Error GoTo E_ERR

        Calc_Code_Date = ""
        ' The date becomes a day count so that days can be added by integer arithmetic.
        E = CDate(PREV_DATE).ToOADate
        Dim C As Integer
        Dim CY As Integer
        Dim NY As Integer
        ' 400*365.25/365 is about 400.27, and assigning it to the Integer rounds the sum to E+400.
        C = E + (400 * 365.25 / 365)
        CY = Val(Right(Format(E, "MM/DD/YYYY"), 4))
        NY = Val(Right(Format(C, "MM/DD/YYYY"), 4))
        ' If the added days crossed more than one year boundary, the loop below steps C back one
        ' day at a time until it is exactly one year after the start.
        If NY - CY > 1 Then
            'MAKE SURE YOU END UP IN CORRECT YEAR - RAPID
            Dim Y As Integer, Z As Short, TY As Integer
            Z = C 'SET INITIAL DATE AT ONE YEAR EARLIER
            'LOOP TO CHECK...
            For Y = Z To E Step -1 'LOOP WITH A STEP OF FORCE ARGUEMENT TO ASSURE YOU GO IN THE CORRECT DIRECTION
                C = C - 1
                TY = Val(Right(Format(C, "MM/DD/YYYY"), 4))
                If NY - TY = 1 Then Exit For
            Next Y
        End If
        ' The shifted day count is returned as a general-format date string.
        Calc_Code_Date = Format(C, "GENERAL DATE")
exit_function:
        On Error GoTo 0
        Exit Function

E_ERR:

        MsgBox("Error Calculating Date Value - Check Date May Be Invalid.", MsgBoxStyle.Critical, "LantaNia Error...")
        Resume exit_function
    End Function
    Public Function Set_MAOP_Color(ByRef MAOP As Single, CKP As Single, FAILED As Short, REGCODE As Short) As Integer
        ' When FAILED is nonzero, the caller's MAOP is replaced through ByRef with the allowable
        ' value from Calc_Allowable before the comparison.
        If FAILED Then
            MAOP = Calc_Allowable(MAOP, REGCODE)
        End If
        ' EQUAL_OK is 0, so a check pressure equal to the limit is not flagged.
        Set_MAOP_Color = Set_Calc_Color(CKP, MAOP, 0)
    End Function
    Public Function Calc_Allowable(MAOP As Single, REGCODE As Short) As Single
        Calc_Allowable = MAOP
        Select Case REGCODE
            Case 1, 3
                ' For codes 1 and 3 the tiers join without jumps: at 12, 1.5*12 and 12+6 both give
                ' 18, and at 60, 60+6 and 60*1.1 both give 66. So 10 gives 15, 40 gives 46 and 100
                ' gives 110.
                Select Case MAOP
                    Case Is < 12
                        Calc_Allowable = 1.5 * MAOP
                    Case Is < 60
                        Calc_Allowable = MAOP + 6
                    Case Else
                        Calc_Allowable = MAOP * 1.1
                End Select
            Case 2
                ' Code 2 always allows 10% above MAOP, and any code not listed returns MAOP
                ' unchanged.
                Calc_Allowable = MAOP * 1.1
        End Select
    End Function
    Public Function Set_Calc_Color(VALUE As Single, LIMIT As Single, ByRef EQUAL_OK As Short) As Integer
        'Returns a signed integer that can be passed to the background color of a label or textbox
        'EQUAL_OK - 0 flags values above the limit, nonzero also flags values equal to the limit
        Set_Calc_Color = -2147483640 'GREY - NO COLOR - IE.. BACKCOLOR

        ' Any nonzero EQUAL_OK counts as true here.
        If EQUAL_OK Then
            If VALUE >= LIMIT Then Set_Calc_Color = 255 'RED - GREATER THAN OR EQUAL TO LIMIT
        Else
            If VALUE > LIMIT Then Set_Calc_Color = 255 'RED - GREATER THAN  LIMIT
        End If
    End Function
    Public Function Calc_Velocity_P(Q As Double, ByRef D As Single, ByRef PB As Single, ByRef VEL As Single, ByRef TF As Single, ByRef TB As Single, ByRef ZF As Single, ByRef ZB As Single) As Single
        'Calculates pressure for a pipeline given the flow, velocity,  and pipeline properties
        If D <> 0 And VEL <> 0 Then
            ' This is Calc_Velocity solved for pressure; a zero diameter or zero velocity returns
            ' 0 instead of dividing by zero.
            Calc_Velocity_P = Q * 0.05092958 * PB * TF * ZF / (D ^ 2 * VEL * TB * ZB)
        Else
            Calc_Velocity_P = 0
        End If
    End Function
    ''' <summary>
    ''' The result is the single diameter equal to COUNT parallel pipes of diameter NEW_D, adjusted
    ''' by the ratio E2/E1.
    ''' </summary>
    Public Function Equiv_Pipe_D(ByRef NEW_D As Single, ByRef COUNT As Short, ByRef E1 As Single, ByRef E2 As Single, ByRef EQ As Short) As Single
        'Calculates Equivalent Diameter of NEW_D pipe assuming length is declared (new condition E1 factor is used)...
        Dim E As Single
        If NEW_D = 0 Then
        Else
            Select Case EQ
                Case 1
                    E = 2.667
                Case 6
                    E = 2.6182
                Case 7
                    E = 2.53
                Case 15, 18
                    E = 2.725 'Not sure if this is 2.688 or 2.725... Good through the 08.09 or more likely the 09.11 code
                Case 97, 98, 99
                    E = -2
                Case Else
                    E = 2.5
            End Select
            ' Taking the reciprocal turns the table exponent into a root. Example: the default 2.5
            ' gives 0.4, so two equal pipes with E1=E2 give NEW_D*2^0.4, about 1.32*NEW_D.
            E = 1 / E
            Equiv_Pipe_D = (COUNT ^ E) * ((E2 / E1) ^ E) * NEW_D
        End If
    End Function
    Public Function Calc_Vol_Vol(ByRef V As Single, P As Single, ByRef TF As Single, ByRef ZF As Single, ByRef PB As Single, ByRef TB As Single) As Double
        ' This scales a volume at pressure P, temperature TF and compressibility ZF to base
        ' pressure and temperature, using the same ratios as the last step of Calc_Vol.
        Calc_Vol_Vol = V * P / PB * TB / TF / ZF
    End Function

    Public Function Calc_Velocity_QOP(ByRef VEL As Single, ByRef D As Single, ByRef PB As Single, ByRef TF As Single, ByRef TB As Single, ByRef ZF As Single, ByRef ZB As Single) As Single
        'Calculates critical pressure needed to meet a velocity given the diameter, and flow conditions for a pipeline given the flow and pipeline properties
        If D <> 0 Then
            ' The result equals Calc_Velocity_Q with an average pressure of 1, so multiplying it
            ' by a pressure gives the flow at the given velocity.
            Calc_Velocity_QOP = VEL * (D ^ 2 * TB * ZB) / (0.05092958 * PB * TF * ZF)

        Else
            ' With a zero diameter, the caller's VEL is cleared through ByRef and the function
            ' returns 0.
            VEL = 0
        End If
    End Function
    Public Function CotH(X As Double) As Double
        'Purpose: Given X (in radians), Calculates the hyperbolic cotangent of X
        Dim EX1 As Double, ENX1 As Double, S1 As Double, S2 As Double
        EX1 = Math.Exp(X) 'exp(x)
        ENX1 = Math.Exp(-X) 'exp(-x) = 1/exp(x)
        S1 = EX1 + ENX1
        S2 = EX1 - ENX1
        ' CotH is the reciprocal of TanH below, (e^x+e^-x)/(e^x-e^-x); it has no value at X=0,
        ' where the denominator is zero.
        CotH = S1 / S2
    End Function
    Public Function TanH(X As Double) As Double
        'Purpose: Given X (in radians), Calculates the hyperbolic tangent of X
        Dim EX1 As Double, ENX1 As Double, S1 As Double, S2 As Double
        EX1 = Math.Exp(X) 'exp(x)
        ENX1 = Math.Exp(-X) 'exp(-x) = 1/exp(x)
        S1 = EX1 - ENX1
        S2 = EX1 + ENX1
        TanH = S1 / S2
    End Function

    Public Function SinH(X As Double) As Double
        Dim EX1 As Double, ENX1 As Double, S1 As Double
        EX1 = Math.Exp(X) 'exp(x)
        ENX1 = Math.Exp(-X) 'exp(-x) = 1/exp(x)
        S1 = EX1 - ENX1
        SinH = S1 / 2
    End Function

    Public Function CosH(X As Double) As Double
        Dim EX1 As Double, ENX1 As Double, S1 As Double
        EX1 = Math.Exp(X) 'exp(x)
        ENX1 = Math.Exp(-X) 'exp(-x) = 1/exp(x)
        S1 = EX1 + ENX1
        CosH = S1 / 2
    End Function
    Public Function Calc_Density_AGA8(ByRef ZF As Single, ByRef PF As Single, ByRef TF As Single, ByRef PRP As String) As Single
        Calc_Density_AGA8 = 0
        'Calculates the density based on molar composition from input file.
        'ZF = SINGLE (COMPRESSIBILITY AT PF AND TF)
        'PF = SINGLE (PRESSURE IN PSI)
        'TF = SINGLE (TEMPERATURE IN DEGREES RANKINE)
        Dim D As Short, S As Double
        Dim AGAMPR(23) As Double, AGAXTC(23) As Single

        Dim LPRP(23) As Single, LC2 As Single, LC1 As Single, LC5 As String, LC3 As Single, LC4 As String
        Dim LC7 As Single
        Dim LC8 As Short, LC9 As Single

        ' A return of 0 from Get_GP means the properties file could not be read; the caller then
        ' gets -1, which no real density can equal.
        If Get_GP(0, PRP, LPRP, LC2, LC5, LC3, LC4, LC7, LC8, LC9, 1) = 0 Then
            MsgBox("Error Reading Gas Properties File " & PRP & ".", MsgBoxStyle.Critical, "LantaNia Error...")
            Calc_Density_AGA8 = -1
            Exit Function
        Else
            Set_App_Wait(-1)
            'Set molar compositions from GP...
            For D = 0 To 23
                ' The percentages are turned into fractions once, so the mass sum below needs no
                ' further scaling.
                LPRP(D) = LPRP(D) / 100
            Next D
            ' The composition is remapped into the order of the AGAMPR table. Entries 0, 6 and 17
            ' of LPRP are not copied, so they add nothing to this density.
            AGAXTC(1) = LPRP(11) 'X(2) CH4
            AGAXTC(2) = LPRP(12) 'X(3) N2
            AGAXTC(3) = LPRP(4) 'X(4) CO2
            AGAXTC(4) = LPRP(5) 'X(5) C2H6
            AGAXTC(5) = LPRP(16) 'X(6) C3H8
            AGAXTC(6) = LPRP(23) 'x(7) H2O
            AGAXTC(7) = LPRP(22) 'X(8) H2S
            AGAXTC(8) = LPRP(10) 'X(9) H2
            AGAXTC(9) = LPRP(3) 'CO
            AGAXTC(10) = LPRP(13) 'X(11) O2
            AGAXTC(11) = LPRP(1) 'X(12) iC4H10
            AGAXTC(12) = LPRP(2) 'X(13) nC4H10
            AGAXTC(13) = LPRP(14) 'X(14) iC5H12
            AGAXTC(14) = LPRP(15) 'X(15) nC5H12
            AGAXTC(15) = LPRP(9) 'X(16) C6H14
            AGAXTC(16) = LPRP(8) 'X(17) C7H16
            AGAXTC(17) = LPRP(18) 'X(18) C8H18
            AGAXTC(18) = LPRP(19) 'X(19) C9H20
            AGAXTC(19) = LPRP(20) 'X(20) C10H22
            AGAXTC(20) = LPRP(7) 'X(21) He
            AGAXTC(21) = LPRP(21) 'X(22) Ar
            'MOLECULAR MASS VALUES IN THE SAME ORDER
            AGAMPR(1) = 16.043 'METHANE
            AGAMPR(2) = 28.0135 'NITROGEN
            AGAMPR(3) = 44.01 'CO2
            AGAMPR(4) = 30.07 'ETHANE
            AGAMPR(5) = 44.097 'PROPANE
            AGAMPR(6) = 18.0153 'H2O
            AGAMPR(7) = 34.082 'HYS
            AGAMPR(8) = 2.0159 'HYDROGEN
            AGAMPR(9) = 28.01 'CO
            AGAMPR(10) = 31.9988 'OXYGEN
            AGAMPR(11) = 58.123 'IC4
            AGAMPR(12) = 58.123 'NC4
            AGAMPR(13) = 72.15 'IC5
            AGAMPR(14) = 72.15 'NC5
            AGAMPR(15) = 86.177 'HEXANE
            AGAMPR(16) = 100.204 'HEPTANE
            AGAMPR(17) = 114.231 'OCTANE
            AGAMPR(18) = 128.258 'C9
            AGAMPR(19) = 142.285 'C10
            AGAMPR(20) = 4.0026 'HE
            AGAMPR(21) = 39.948 'AR
            S = 0 'Effective molar mass of the mixture
            ' Only positions 1 to 21 are summed; position 0 of both arrays is left unused.
            For D = 1 To 21
                S = S + AGAXTC(D) * AGAMPR(D)
            Next D
            ' The density formula and constant are the same as in Calc_Density_Prp, so only the
            ' mixture mass differs between the two.
            Calc_Density_AGA8 = S * PF / (ZF * 10.73164 * TF)
            Set_App_Wait(0)
        End If
    End Function
    Function Calc_Wobbe(ByRef HV As Double, ByRef SG As Double)
        ' Example: HV=1000 and SG=0.64 give 1000/0.8=1250.
        Calc_Wobbe = HV / Math.Sqrt(SG)
    End Function

End Module
