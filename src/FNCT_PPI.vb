Module FNCT_PPI
    Public SET_PPI_LUS As String                                    ' PPI linepipe unit strength specification
    Public SET_PPI_PUS As String                                    ' PPI pipeline unit strength specification
    Public SET_PPI_MODULUS As Single                                ' PPI soil modulus [psi]

#Region "Type T - Construction Impact on Pipeline"
    ''' <summary>
    ''' Takes WL times the IFACT percentage, spreads it over AC, and scales it by 1 - H^3/(r^2 +
    ''' H^2)^1.5, where r is the radius of a circle whose area is AC. At H = 0 that depth factor is
    ''' 1, so the whole factored contact pressure FACT*WL/AC is used; as H grows the factor falls
    ''' toward 0. The ByRef arguments are only read, so the caller's values are never changed.
    ''' </summary>
    Public Function Calc_PPI_T(ByRef AC As Single,
                               ByRef H As Single,
                               ByRef WL As Single,
                               ByRef IFACT As Short) As Single

        ' PURPOSE: To calculate vertical inpact on pipeline from the construction equipment.
        '          Uses Boussinesq's equation for load on buried pipelines (Mcclarty and Parmley) [PPI Eq. C.2]
        ' OUTPUTS: vertical load from the equipment load [psf]
        ' INPUTS:
        '	AC: Ground contact area of loading vehicle.  [in^2]
        '	H:  Lowest depth of cover possible along route [feet]
        ' WL: Total truck wheel load [pound]
        ' IFACT: percent of wheel load

        Dim FACT As Single
        Dim RADIUS As Single
        Dim PT As Single

        ' IFACT is a Short percentage and / is floating-point division in VB, so 120 becomes 1.2
        ' and 100 becomes 1 rather than being truncated.
        FACT = IFACT / 100
        ' Radius of a circle with the same area as the contact patch, sqrt(AC/pi). For example, AC
        ' = 100 gives RADIUS = sqrt(31.83) = 5.642. AC of zero makes both RADIUS and the
        ' FACT*WL/AC term below divide by zero.
        RADIUS = (AC / 3.141592654) ^ 0.5
        ' Worked example with AC = 100, H = 5, WL = 1000 and IFACT = 100: RADIUS^2 + H^2 = 31.83 +
        ' 25 = 56.83, raised to 1.5 gives 428.4, and H^3/428.4 = 0.2918. The depth factor is 1 -
        ' 0.2918 = 0.7082, and FACT*WL/AC = 10, so PT = 7.082.
        PT = FACT * WL / AC * (1 - H ^ 3 / (RADIUS ^ 2 + H ^ 2) ^ 1.5)

        ' The returned value is PT divided by 144. In the example above that gives 7.082 / 144 =
        ' 0.0492.
        Calc_PPI_T = PT / 144                             ' return [psf]

    End Function
#End Region


#Region "Pressure Due to Internal Pressure of Pipeline"
    ''' <summary>
    ''' Adds two terms, both divided by SF: a soil term that grows with the square of the cover
    ''' depth H, and a ring term that scales the yield strength YS by the wall's bending stiffness.
    ''' YS is first reduced by a soil-load stress, and the sum is divided by 144 on return. The soil
    ''' friction angle is fixed inside the method, so callers cannot change it.
    ''' </summary>
    Public Function Calc_PPI_Crown_Limit(ByRef SF As Single,
                                         ByRef H As Single,
                                         ByRef D As Single,
                                         ByRef T As Single,
                                         ByRef BACK_WT As Single,
                                         ByRef YS As Single) As Single

        ' PURPOSE: To calculate maximum internal pressure resist by the pipeline in the crown (most critical locations).
        '          Use ring theory [PPI Eq. C.10]
        ' OUTPUTS: pressure on the crown on the pipeline [psf]
        ' INPUTS:
        '	SF: Safety factor (range = 2 ~ 3)
        '	H:  Lowest depth of cover [ft]
        '	D:  Pipeline diameter [in.]
        '	T:  Pipeline wall thickness [in.]
        ' BACK_WT: Soil weight at the lowest depth of cover [pcf]
        ' YS: Pipeline yield strength [psi]

        Dim ARATIO As Single                                ' ratio of uplifting force to the exposed surface area 
        Dim RK As Single                                    ' Rankine's factor
        Dim DEG As Single                                   ' internal friction angle of soil (for sand is 30 degrees, for other soil should be provided by geotech data)
        Dim CROWN_LIMIT As Single                           ' crown limit [psi]
        Dim moment_of_inertia As Single

        '*** Crown limit for void space underneath the pipeline ***
        DEG = 30
        ' Math.Sin works in radians, so the 30 degrees are converted as 30/180*pi = 0.5236 rad,
        ' which gives RK = 0.5.
        RK = Math.Sin(DEG / 180 * 3.141592654)
        ' With RK = 0.5 this is (1 + 0.5)/(1 - 0.5) = 3. Because DEG is hard-set to 30 on every
        ' call, ARATIO is always 3, and the soil term below always uses (3*H)^2.
        ARATIO = (1 + RK) / (1 - RK)                        ' remember: input degree must be in radian (180 degrees = 3.141592654 radian)
        ' T^3/12 is the second moment of area of a wall strip of unit width and thickness T. For
        ' example, T = 0.5 gives 0.125/12 = 0.01042.
        moment_of_inertia = T ^ 3 / 12

        ' Worked example with BACK_WT = 120, H = 5, D = 24, T = 0.5, SF = 2 and YS = 52000. The
        ' soil term is 12*120*15^2/(2*24) = 6750. The stress taken off YS is 120*24*5/(2*144*0.5)
        ' = 100. The ring term is 7387*0.01042/(2*576*0.5*0.5) = 0.2672, and multiplied by 51900
        ' it gives 13867. CROWN_LIMIT is therefore about 20617.
        CROWN_LIMIT = 12 * BACK_WT * (ARATIO * H) ^ 2 / (SF * D) +
                        7387 * moment_of_inertia / (SF * D ^ 2 * 0.5 * T) *
                        (YS - (BACK_WT * D * H) / (2 * 144 * T))

        ' In the example above, dividing 20617 by 144 returns about 143.2.
        Calc_PPI_Crown_Limit = CROWN_LIMIT / 144              ' return [psf]

    End Function
#End Region


#Region "Buckle Limit on Pipeline"
    ''' <summary>
    ''' Returns 5.65/SF times the square root of a product of a water-pressure ratio, a
    ''' soil-pressure ratio, ES and EM, divided by 12*(D/T - 1)^3. Deeper cover raises the soil
    ''' ratio toward 1. A water level higher up the cover lowers the water ratio, but not below
    ''' 0.67. HGW is rewritten in place, so callers must not reuse their variable afterwards
    ''' expecting its original meaning.
    ''' </summary>
    Public Function Calc_PPI_Buckle_Limit(ByRef SF As Single,
                                          ByRef H As Single,
                                          ByRef HGW As Single,
                                          ByRef EM As Single,
                                          ByRef ES As Single,
                                          ByRef D As Single,
                                          ByRef T As Single) As Single

        ' PURPOSE: To determine maximum fill height before pipeline is subjected to buckling load
        ' OUTPUTS: Buckle Limit [ft]
        ' NOTES: Buckling here refers to collapse due to too large of a vertical load, not too large of axial loads.  
        'INPUTS:
        '	SF: Safety factor (range = 0.7 ~ 0.8)
        '	H: Depth of cover [ft]
        '	HGW: Depth of groundwater above pipe [ft]
        '	EM: Pipeline modulus of elasticity [psi]
        '	ES: Pipeline material Young's modulus [psi]
        '	D: Average pipe diameter [in]
        '	T: Pipe thickness [in]

        Dim PPI_BL As Single                            ' buckle limit [psf]
        Dim SOIL_PRESSURE_RATIO As Single
        Dim WATER_PRESSURE_RATIO As Single
        Dim DT As Single

        ' HGW is turned from the value passed in into H - HGW when it is less than H, and into 0
        ' otherwise. Because HGW is ByRef, the caller's variable keeps the converted value. For
        ' example, H = 10 and HGW = 4 leave HGW = 6, and HGW = 12 leaves 0.
        If HGW < H Then
            HGW = H - HGW
        Else
            HGW = 0
        End If
        ' Rises from 1/(1 + 4) = 0.2 at H = 0 toward 1 for deep cover. For example, H = 10 gives
        ' exp(-0.65) = 0.522, and 1/(1 + 2.088) = 0.324.
        SOIL_PRESSURE_RATIO = 1 / (1 + 4 * Math.Exp(-0.065 * H))                    '[PPI, page 56]
        ' Falls linearly from 1, when the converted HGW is 0, to 0.67, when it equals H. For
        ' example, HGW = 6 with H = 10 gives 1 - 0.33*0.6 = 0.802. H = 0 makes HGW/H divide by
        ' zero, and the result is then not a finite number.
        WATER_PRESSURE_RATIO = 1 - 0.33 * (HGW / H)                                 '[PPI, page 56]
        ' D/T - 1 is cubed in the denominator. For example, D = 24 and T = 0.5 give 47^3 = 103823,
        ' so 12*(DT - 1)^3 = 1245876, and thinner walls lower the limit sharply.
        DT = D / T
        PPI_BL = 5.65 / SF * (WATER_PRESSURE_RATIO * SOIL_PRESSURE_RATIO * ES * EM /
                   (12 * (DT - 1) ^ 3)) ^ 0.5       '[PPI, Eq. C.12]

        Calc_PPI_Buckle_Limit = PPI_BL               ' return [psf]

    End Function
#End Region


#Region "Deflection of Buried Pinelines"
    ''' <summary>
    ''' Computes the vertical deflection from soil load PE and surface load PL against the sum of
    ''' ring stiffness and soil support. As a second output, it writes the allowable deflection into
    ''' DX_ALLOW by reference. It needs Get_PPI_Soil_Support for the support factor, so BD and D
    ''' must be given in the same units that lookup expects for its BD/D ratio.
    ''' </summary>
    Public Function Calc_PPI_Deflection(ByRef D As Single,
                                        ByRef T As Single,
                                        ByRef BD As Single,
                                        ByRef PE As Single,
                                        ByRef PL As Single,
                                        ByRef EM As Single,
                                        ByRef ES As Single,
                                        ByRef EN As Single,
                                        ByRef DX_ALLOW As Single) As Single

        ' PURPOSE: To determine depth of cover before pipeline deflects excessively
        ' NOTES: Deflection is defined as the change in diameter that occurs in a thin-walled steel pipe.
        '        Deflection affects the circularity of the cross-section and is important because it could
        '        reduce the pipeline's ability to contain pigs.
        '        Source: Pipeline Protection (Philip Nord, November 1973).  Pg. 65. [PPI]
        ' OUTPUTS: Vertical deflection of pipeline (inches)
        ' INPUTS:
        '	D: Average pipeline diameter [in.]
        '	T: Pipeline wall thickness [in.]
        ' BD: Buried Depth of cover [ft]
        '	PE: Soil load on pipeline (If bedding impact is important, PE_BL needs to be calculated first) [psf]
        ' PL: Surface load on pipe [psf]
        ' EM: Pipeline modulus of elasticity [psi]
        ' ES: Pipeline material Young's modulus [psi]
        ' EN: Natural soil modulus [psi]
        ' DX_ALLOW: allowable pipeline deflection [in]

        Dim X As Single             ' deflection [in]
        ' M is fixed at 0.1 and K at 1 on every call, so the loading term reduces to 0.1*X*(PE +
        ' PL).
        Dim M As Single             ' deflection retangular beam ~ C = 0.1
        Dim K As Single             ' bedding constant (Soil Supporting Factor) ~ K = 1
        Dim F As Single             ' soil support
        Dim DT As Single

        ' For D = 24 and T = 0.5, X = 23.5. This value is used both as the span in the deflection
        ' formula and as the base of the allowable deflection below.
        X = D - T '  approximately equal to the diameter
        M = 0.1
        K = 1
        ' The arguments go in as (ES, EN, BD, D); the lookup forms EN/ES and BD/D from them, so
        ' the order matters.
        F = Get_PPI_Soil_Support(ES, EN, BD, D)
        DT = D / T

        ' The denominator adds ring stiffness, 2*EM/3 divided by (D/T - 1)^3, to soil support,
        ' 0.061*F*ES. Worked example with D/T = 48: the ring term is 2*EM/3/103823. If PE + PL =
        ' 1000, the numerator is 23.5*0.1*1000 = 2350. The return value is assigned before
        ' DX_ALLOW, but both are independent, so the order has no effect.
        Calc_PPI_Deflection = X * (M * K * PE + M * PL) / (2 * EM / 3 * (1 / (DT - 1)) ^ 3 + 0.061 * F * ES) ' return [in]

        ' Allowable deflection is a percentage of X chosen by D/T band, and values on a boundary
        ' fall into the lower band because every test is <=. For example, D/T = 9 gives 4%, D/T =
        ' 10 gives 5% (1.08 for D = 24, T = 2.4), and D/T = 48 gives 7.5% of 23.5, which is
        ' 1.7625.
        If DT <= 7.3 Then
            DX_ALLOW = 0.03 * X
        ElseIf DT <= 9 Then
            DX_ALLOW = 0.04 * X
        ElseIf DT <= 11 Then
            DX_ALLOW = 0.05 * X
        ElseIf DT <= 17 Then
            DX_ALLOW = 0.06 * X
        ElseIf DT <= 32.5 Then
            DX_ALLOW = 0.075 * X                    ' value for D/T  between 17 and 32.5
        Else
            DX_ALLOW = 0.075 * X                    ' value for D/T  large than 32.5
        End If

    End Function
#End Region


    ''' <summary>
    ''' Reads a two-way table of the soil support factor, indexed by the soil-modulus ratio EN/ES
    ''' and the depth ratio BD/D. Inside an EN/ES band, two table columns are each read by BD/D:
    ''' soil_eff_low at the band's lower EN/ES breakpoint and soil_eff_high at its upper one. The
    ''' two are then passed with EN/ES to Calc_Interpolate. Ratios beyond 5 are clamped, so the
    ''' result is 1.
    ''' </summary>
    Public Function Get_PPI_Soil_Support(ByRef ES As Single,
                                         ByRef EN As Single,
                                         ByRef BD As Single,
                                         ByRef D As Single) As Single

        ' PURPOSE: Determine L using interpolation from lookup values in PPI pg 60  
        ' OUTPUTS: Soil support factor F
        ' NOTES: F is equivalent to L in the equations for deflection: DX = M*X*(K*PE+PL)/(2*EM/3*(1/(DT-1))^3+0.061*L*ES)
        ' INPUTS:
        '		Depth of cover
        '		Pipe diameter
        '		Pipe material youngs modulus
        '		Natural soil modulus

        Dim Depth_dia As Single
        Dim soil_eff_low As Single
        Dim soil_eff_high As Single
        Dim soil_eff_interp As Single

        ' Both ratios act only as table keys. Any value up to the first breakpoint lands in the
        ' first case, including zero and negatives, and ES = 0 or D = 0 makes the corresponding
        ' ratio infinite, which lands in the last case.
        Depth_dia = BD / D
        soil_eff_interp = EN / ES

        ' The bands test upper bounds in ascending order, so each Case Is <= also means greater
        ' than the previous bound. For example, EN/ES = 0.3 skips the 0.1 and 0.2 cases and is
        ' handled by the 0.4 band, with breakpoints 0.2 and 0.4.
        Select Case soil_eff_interp
            ' The lowest band uses a single column with no blending along EN/ES. The factor climbs
            ' from 0.15 at BD/D up to 1.5 to 1 beyond BD/D = 5.
            Case Is <= 0.1
                Select Case Depth_dia
                    Case Is <= 1.5
                        Get_PPI_Soil_Support = 0.15
                    Case Is <= 2
                        Get_PPI_Soil_Support = Calc_Interpolate(Depth_dia, 1.5, 2.0, 0.15, 0.3)
                    Case Is <= 2.5
                        Get_PPI_Soil_Support = Calc_Interpolate(Depth_dia, 2.0, 2.5, 0.3, 0.6)
                    Case Is <= 3
                        Get_PPI_Soil_Support = Calc_Interpolate(Depth_dia, 2.5, 3.0, 0.6, 0.8)
                    Case Is <= 4
                        Get_PPI_Soil_Support = Calc_Interpolate(Depth_dia, 3.0, 4.0, 0.8, 0.9)
                    Case Is <= 5
                        Get_PPI_Soil_Support = Calc_Interpolate(Depth_dia, 4.0, 5.0, 0.9, 1.0)
                    Case Else
                        Get_PPI_Soil_Support = 1
                End Select
            Case Is <= 0.2
                Select Case Depth_dia
                    Case Is <= 1.5
                        soil_eff_low = 0.15
                        soil_eff_high = 0.3
                    Case Is <= 2
                        soil_eff_low = Calc_Interpolate(Depth_dia, 1.5, 2.0, 0.15, 0.3)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 1.5, 2.0, 0.3, 0.45)
                    Case Is <= 2.5
                        soil_eff_low = Calc_Interpolate(Depth_dia, 2.0, 2.5, 0.3, 0.6)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 2.0, 2.5, 0.45, 0.7)
                    Case Is <= 3
                        soil_eff_low = Calc_Interpolate(Depth_dia, 2.5, 3.0, 0.6, 0.8)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 2.5, 3.0, 0.7, 0.85)
                    Case Is <= 4
                        soil_eff_low = Calc_Interpolate(Depth_dia, 3.0, 4.0, 0.8, 0.9)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 3.0, 4.0, 0.85, 0.92)
                    Case Is <= 5
                        soil_eff_low = Calc_Interpolate(Depth_dia, 4.0, 5.0, 0.9, 1.0)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 4.0, 5.0, 0.92, 1)
                    Case Else
                        soil_eff_low = 1
                        soil_eff_high = 1
                End Select
                Get_PPI_Soil_Support = Calc_Interpolate(soil_eff_interp, 0.1, 0.2, soil_eff_low, soil_eff_high)
            Case Is <= 0.4
                Select Case Depth_dia
                    Case Is <= 1.5
                        soil_eff_low = 0.3
                        soil_eff_high = 0.5
                    Case Is <= 2
                        soil_eff_low = Calc_Interpolate(Depth_dia, 1.5, 2.0, 0.3, 0.45)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 1.5, 2.0, 0.5, 0.6)
                    Case Is <= 2.5
                        soil_eff_low = Calc_Interpolate(Depth_dia, 2.0, 2.5, 0.45, 0.7)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 2.0, 2.5, 0.6, 0.8)
                    Case Is <= 3
                        soil_eff_low = Calc_Interpolate(Depth_dia, 2.5, 3.0, 0.7, 0.85)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 2.5, 3.0, 0.8, 0.9)
                    Case Is <= 4
                        soil_eff_low = Calc_Interpolate(Depth_dia, 3.0, 4.0, 0.85, 0.92)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 3.0, 4.0, 0.9, 0.95)
                    Case Is <= 5
                        soil_eff_low = Calc_Interpolate(Depth_dia, 4.0, 5.0, 0.92, 1)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 4.0, 5.0, 0.95, 1)
                    Case Else
                        soil_eff_low = 1
                        soil_eff_high = 1
                End Select
                Get_PPI_Soil_Support = Calc_Interpolate(soil_eff_interp, 0.2, 0.4, soil_eff_low, soil_eff_high)
            Case Is <= 0.6
                Select Case Depth_dia
                    Case Is <= 1.5
                        soil_eff_low = 0.5
                        soil_eff_high = 0.7
                    Case Is <= 2
                        soil_eff_low = Calc_Interpolate(Depth_dia, 1.5, 2.0, 0.5, 0.6)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 1.5, 2.0, 0.7, 0.8)
                    Case Is <= 2.5
                        soil_eff_low = Calc_Interpolate(Depth_dia, 2.0, 2.5, 0.6, 0.8)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 2.0, 2.5, 0.8, 0.9)
                    Case Is <= 3
                        soil_eff_low = Calc_Interpolate(Depth_dia, 2.5, 3.0, 0.8, 0.9)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 2.5, 3.0, 0.9, 0.95)
                    Case Is <= 4
                        soil_eff_low = Calc_Interpolate(Depth_dia, 3.0, 4.0, 0.9, 0.95)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 3.0, 4.0, 0.95, 1)
                    Case Is <= 5
                        soil_eff_low = Calc_Interpolate(Depth_dia, 4.0, 5.0, 0.95, 1)
                        soil_eff_high = 1
                    Case Else
                        soil_eff_low = 1
                        soil_eff_high = 1
                End Select
                Get_PPI_Soil_Support = Calc_Interpolate(soil_eff_interp, 0.4, 0.6, soil_eff_low, soil_eff_high)
            Case Is <= 0.8
                Select Case Depth_dia
                    Case Is <= 1.5
                        soil_eff_low = 0.7
                        soil_eff_high = 0.85
                    Case Is <= 2
                        soil_eff_low = Calc_Interpolate(Depth_dia, 1.5, 2.0, 0.7, 0.8)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 1.5, 2.0, 0.85, 0.9)
                    Case Is <= 2.5
                        soil_eff_low = Calc_Interpolate(Depth_dia, 2.0, 2.5, 0.8, 0.9)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 2.0, 2.5, 0.9, 0.95)
                    Case Is <= 3
                        soil_eff_low = Calc_Interpolate(Depth_dia, 2.5, 3.0, 0.9, 0.95)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 2.5, 3.0, 0.95, 0.98)
                    Case Is <= 4
                        soil_eff_low = Calc_Interpolate(Depth_dia, 3.0, 4.0, 0.95, 1)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 3.0, 4.0, 0.98, 1)
                    Case Is <= 5
                        soil_eff_low = 1
                        soil_eff_high = 1
                    Case Else
                        soil_eff_low = 1
                        soil_eff_high = 1
                End Select
                Get_PPI_Soil_Support = Calc_Interpolate(soil_eff_interp, 0.6, 0.8, soil_eff_low, soil_eff_high)
            ' At this band's upper breakpoint, EN/ES = 1, the high column is 1 for every depth
            ' ratio, so the result approaches 1 as the native soil's modulus nears ES.
            Case Is <= 1
                Select Case Depth_dia
                    Case Is <= 1.5
                        soil_eff_low = 0.85
                        soil_eff_high = 1.0
                    Case Is <= 2
                        soil_eff_low = Calc_Interpolate(Depth_dia, 1.5, 2.0, 0.85, 0.9)
                        soil_eff_high = 1
                    Case Is <= 2.5
                        soil_eff_low = Calc_Interpolate(Depth_dia, 2.0, 2.5, 0.9, 0.95)
                        soil_eff_high = 1
                    Case Is <= 3
                        soil_eff_low = Calc_Interpolate(Depth_dia, 2.5, 3.0, 0.95, 0.98)
                        soil_eff_high = 1
                    Case Is <= 4
                        soil_eff_low = Calc_Interpolate(Depth_dia, 3.0, 4.0, 0.98, 1)
                        soil_eff_high = 1
                    Case Is <= 5
                        soil_eff_low = 1
                        soil_eff_high = 1
                    Case Else
                        soil_eff_low = 1
                        soil_eff_high = 1
                End Select
                Get_PPI_Soil_Support = Calc_Interpolate(soil_eff_interp, 0.8, 1, soil_eff_low, soil_eff_high)
            ' Above EN/ES = 1 the columns start above 1 at shallow cover (1.3 at BD/D up to 1.5)
            ' and fall back to 1 by BD/D = 4 or 5. Stiffer native soil therefore only raises F
            ' when cover is shallow.
            Case Is <= 1.5
                Select Case Depth_dia
                    Case Is <= 1.5
                        soil_eff_low = 1.0
                        soil_eff_high = 1.3
                    Case Is <= 2
                        soil_eff_low = 1
                        soil_eff_high = Calc_Interpolate(Depth_dia, 1.5, 2.0, 1.3, 1.15)
                    Case Is <= 2.5
                        soil_eff_low = 1
                        soil_eff_high = Calc_Interpolate(Depth_dia, 2.0, 2.5, 1.15, 1.1)
                    Case Is <= 3
                        soil_eff_low = 1
                        soil_eff_high = Calc_Interpolate(Depth_dia, 2.5, 3.0, 1.1, 1.05)
                    Case Is <= 4
                        soil_eff_low = 1
                        soil_eff_high = Calc_Interpolate(Depth_dia, 3.0, 4.0, 1.05, 1.0)
                    Case Is <= 5
                        soil_eff_low = 1
                        soil_eff_high = 1
                    Case Else
                        soil_eff_low = 1
                        soil_eff_high = 1
                End Select
                Get_PPI_Soil_Support = Calc_Interpolate(soil_eff_interp, 1.0, 1.5, soil_eff_low, soil_eff_high)
            Case Is <= 2
                Select Case Depth_dia
                    Case Is <= 1.5
                        soil_eff_low = 1.3
                        soil_eff_high = 1.5
                    Case Is <= 2
                        soil_eff_low = Calc_Interpolate(Depth_dia, 1.5, 2.0, 1.3, 1.15)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 1.5, 2.0, 1.5, 1.3)
                    Case Is <= 2.5
                        soil_eff_low = Calc_Interpolate(Depth_dia, 2.0, 2.5, 1.15, 1.1)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 2.0, 2.5, 1.3, 1.15)
                    Case Is <= 3
                        soil_eff_low = Calc_Interpolate(Depth_dia, 2.5, 3.0, 1.1, 1.05)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 2.5, 3.0, 1.15, 1.1)
                    Case Is <= 4
                        soil_eff_low = Calc_Interpolate(Depth_dia, 3.0, 4.0, 1.05, 1.0)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 3.0, 4.0, 1.1, 1.05)
                    Case Is <= 5
                        soil_eff_low = 1
                        soil_eff_high = Calc_Interpolate(Depth_dia, 4.0, 5.0, 1.05, 1.0)
                    Case Else
                        soil_eff_low = 1
                        soil_eff_high = 1
                End Select
                Get_PPI_Soil_Support = Calc_Interpolate(soil_eff_interp, 1.5, 2.0, soil_eff_low, soil_eff_high)
            Case Is <= 3
                Select Case Depth_dia
                    Case Is <= 1.5
                        soil_eff_low = 1.5
                        soil_eff_high = 1.75
                    Case Is <= 2
                        soil_eff_low = Calc_Interpolate(Depth_dia, 1.5, 2.0, 1.5, 1.3)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 1.5, 2.0, 1.75, 1.45)
                    Case Is <= 2.5
                        soil_eff_low = Calc_Interpolate(Depth_dia, 2.0, 2.5, 1.3, 1.15)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 2.0, 2.5, 1.45, 1.3)
                    Case Is <= 3
                        soil_eff_low = Calc_Interpolate(Depth_dia, 2.5, 3.0, 1.15, 1.1)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 2.5, 3.0, 1.3, 1.2)
                    Case Is <= 4
                        soil_eff_low = Calc_Interpolate(Depth_dia, 3.0, 4.0, 1.1, 1.05)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 3.0, 4.0, 1.2, 1.08)
                    Case Is <= 5
                        soil_eff_low = Calc_Interpolate(Depth_dia, 4.0, 5.0, 1.05, 1.0)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 4.0, 5.0, 1.08, 1.0)
                    Case Else
                        soil_eff_low = 1
                        soil_eff_high = 1
                End Select
                Get_PPI_Soil_Support = Calc_Interpolate(soil_eff_interp, 2.0, 3.0, soil_eff_low, soil_eff_high)
            ' The last tabulated band spans EN/ES from 3 to 5, with the high column starting at 2
            ' for BD/D up to 1.5. This is the largest factor the table can return.
            Case Is <= 5
                Select Case Depth_dia
                    Case Is <= 1.5
                        soil_eff_low = 1.75
                        soil_eff_high = 2
                    Case Is <= 2
                        soil_eff_low = Calc_Interpolate(Depth_dia, 1.5, 2.0, 1.75, 1.45)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 1.5, 2.0, 2.0, 1.6)
                    Case Is <= 2.5
                        soil_eff_low = Calc_Interpolate(Depth_dia, 2.0, 2.5, 1.45, 1.3)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 2.0, 2.5, 1.6, 1.4)
                    Case Is <= 3
                        soil_eff_low = Calc_Interpolate(Depth_dia, 2.5, 3.0, 1.3, 1.2)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 2.5, 3.0, 1.4, 1.25)
                    Case Is <= 4
                        soil_eff_low = Calc_Interpolate(Depth_dia, 3.0, 4.0, 1.2, 1.08)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 3.0, 4.0, 1.25, 1.1)
                    Case Is <= 5
                        soil_eff_low = Calc_Interpolate(Depth_dia, 4.0, 5.0, 1.08, 1.0)
                        soil_eff_high = Calc_Interpolate(Depth_dia, 4.0, 5.0, 1.1, 1.0)
                    Case Else
                        soil_eff_low = 1
                        soil_eff_high = 1
                End Select
                Get_PPI_Soil_Support = Calc_Interpolate(soil_eff_interp, 3.0, 5.0, soil_eff_low, soil_eff_high)
            ' Any EN/ES above 5 returns 1.0 whatever the depth ratio.
            Case Else
                Get_PPI_Soil_Support = 1.0
        End Select

    End Function

#Region "Type P - Soil Load on Buried Pipelines"

#Region "P - Pressure Due to Wall Crushing"
    ''' <summary>
    ''' Returns (PE + PL)*(D/T - 1)/2, the combined load scaled by the ratio of mean diameter to
    ''' wall thickness. For example, D = 24, T = 0.5 and PE + PL = 1000 give 1000*47/2 = 23500. T =
    ''' 0 divides by zero.
    ''' </summary>
    Public Function Calc_PPI_Wall_Crush(ByRef D As Single,
                                        ByRef T As Single,
                                        ByRef PE As Single,
                                        ByRef PL As Single) As Single

        ' PURPOSE: To calculate impacts on pipeline due to dead load (soil load) and live load (surface load)
        '          This is one of three possible modes of pipeline deformation due to heavy loads
        ' OUTPUTS: Pipeline wall crushing strength [psf]
        ' NOTES: Uses Barlow's formula
        ' INPUTS:
        '	D: Average pipeline diameter [in.]
        '	T: Pipeline wall thickness [in.]
        ' PE: Soil load on pipeline [psf] 
        ' PL: Surface load on pipeline [psf]

        Dim RB As Single

        ' D/T - 1 equals (D - T)/T, the mean diameter over the wall thickness. For example, 24/0.5
        ' - 1 = 47.
        RB = D / T - 1

        Calc_PPI_Wall_Crush = (PE + PL) * RB / 2                        ' return [psf]

    End Function
#End Region


#Region "Type B - Live Load on Buried Pipeline"
    ''' <summary>
    ''' Builds two point-load candidates and returns the larger one divided by 144. One is an offset
    ''' term using the slant distance from a load at horizontal distance X. The other is a term for
    ''' the load directly above the pipe. A negative X drops the offset term, so only the direct one
    ''' counts.
    ''' </summary>
    Public Function Calc_PPI_B(ByRef X As Single,
                               ByRef H As Single,
                               ByRef WL As Single,
                               ByRef IFACT As Short) As Single

        ' PURPOSE: To calculate live load on pipeline from traffic
        ' OUTPUTS: Traffic load intensity (unit weight) on the pipeline at point M from the vehicle load according to Marston and Spangler [psf]
        ' NOTES: Uses Boussinesq's equation assuming live load is a point load (Mcclarty and Parmley) [PPI Eq. C.5]
        ' INPUTS:
        '	X: Horizontal distance from pipeline to centroid of the truck load.  [ft]
        '	H: Lowest depth of cover possible along route [feet]
        '	WL: Total truck wheel load [pounds]
        ' IFACT: % of live load impact (between 100 and 140 percent)

        Dim FACT As Single                      ' impact factor (1 to 1.4)
        Dim RO As Single
        Dim T As Single
        Dim BL As Single

        ' IFACT is a whole percentage, so 120 gives FACT = 1.2.
        FACT = IFACT / 100
        If X >= 0 Then
            ' Slant distance from the load to the pipe. For example, X = 4 and H = 3 give RO = 5.
            RO = (X ^ 2 + H ^ 2) ^ 0.5
            ' The offset term uses coefficient 6 and RO^5. With RO = 5, H = 3 and FACT*WL = 1000,
            ' it gives 6*1000*27/(2*pi*3125) = 8.25.
            T = 6 * FACT * WL * H ^ 3 / (2 * 3.141592654 * RO ^ 5)      ' Mcclarty and Parmely Eq. [PPI Eq. C.4]
            ' RO is reset so that the direct term below is always evaluated with the load straight
            ' over the pipe, independent of X.
            RO = H                              ' this equation removes the overall tyre effect if wheels (point loads)
        Else
            ' For a negative X, T = 0 so the direct term always wins the comparison.
            T = 0
            RO = H
        End If

        ' With RO = H this simplifies to 3*FACT*WL/(2*pi*H^2). For example, FACT*WL = 1000 and H =
        ' 3 give 3000/56.55 = 53.05.
        BL = 3 * FACT * WL * H ^ 3 / (2 * 3.141592654 * RO ^ 5)         ' PPI Eq. C.5

        ' The larger candidate is kept. At X = 0 the offset term is exactly twice the direct term,
        ' because the coefficient is 6 against 3 at the same distance. The offset term stays
        ' larger while RO^5 < 2*H^5, which means X < about 0.565*H; for H = 10 that is X below
        ' 5.65.
        If T > BL Then
            BL = T
        End If

        ' The maximum of the two terms is divided by 144 for the returned value.
        Calc_PPI_B = BL / 144                ' Convert psi to psf

    End Function
#End Region

#Region "P - Soil Load"
    ''' <summary>
    ''' Multiplies BACK_WT by H and divides by 144. For example, 120 and 6 give 720/144 = 5.
    ''' </summary>
    Public Function Calc_PPI_Soil(ByRef H As Single,
                                  ByRef BACK_WT As Single) As Single

        ' PURPOSE: To calculate the soil load on the pipeline from the depth of cover
        ' INPUTS:
        '	H: Depth of cover [ft]
        ' BACK_WT: Soil weight [pcf]

        Calc_PPI_Soil = BACK_WT * H / 144

    End Function
#End Region

#Region "Type S"
    ''' <summary>
    ''' Turns WT into a uniform pressure over an X by Y area, then builds the loading at the pipe by
    ''' superposing rectangles. Each rectangle has one corner over the pipe, and Get_PPI_Impact
    ''' supplies its factor from the rectangle's half-length and width relative to H. Two rectangles
    ''' are added when the pipe is under the area and subtracted when it lies beyond it.
    ''' </summary>
    Public Function Calc_PPI_S(ByRef X As Single,
                               ByRef Y As Single,
                               ByRef OFFSET As Single,
                               ByRef H As Single,
                               ByRef WT As Single) As Single

        ' PURPOSE: To calculate deformation of pipeline due to uniform traffic load over unpaved surface (unpaved road or paved parking lot)
        ' OUTPUTS: Traffic load intensity (unit weight) on the pipeline at point M from the uniform traffic load [psf]
        ' NOTES: Traffic Load uniformly distributed areas.  Distance from extremity of loaded area to pipe must
        '        be at least equal to 0.5*height of fill.
        '        Uses Boussinesq's equation assuming a point load.  Then integration over the length, then width 
        '        (Mcclarty and Parmley) [PPI Eq. C.9]
        ' INPUTS:
        ' X: Width of loaded area [ft]
        ' Y: Length of loaded area in line of traffic [ft]
        ' OFFSET: Horizontal distance from edge of loaded area to pipeline [ft]
        ' H: Height of fill from bottom of excavation [ft]
        ' WT: Total truck wheel load [pound]

        Dim ST As Single
        Dim PSF As Single
        Dim SL As Single
        Dim SL2 As Single
        Dim M As Single
        Dim N As Single

        ' Uniform pressure over the loaded area. For example, WT = 20000 on a 20 by 10 area gives
        ' PSF = 100. X or Y of zero divides by zero.
        PSF = WT / (X * Y)
        ' Select Case tests in order, so an OFFSET of exactly 0 takes the first branch, and values
        ' below X/2 (negatives too) take the second.
        Select Case OFFSET
            Case 0
                ' With the pipe under the centre, the area splits into four equal quadrants of X/2
                ' by Y/2, each with a corner over the pipe, so one factor is taken four times.
                M = X / 2
                N = Y / 2
                ST = Get_PPI_Impact(M, N, H)
                SL = 4 * ST * PSF
            ' Inside the loaded width, the area splits into a strip X/2 + OFFSET wide and one X/2
            ' - OFFSET wide. Each is counted twice because the length Y/2 lies on both sides of
            ' the pipe's cross-line. For example, X = 20, Y = 10, OFFSET = 4 and H = 10 give M/H =
            ' 1.4 and 0.6, with N/H = 0.5 for both.
            Case Is < X / 2
                M = X / 2 + OFFSET
                N = Y / 2
                ST = Get_PPI_Impact(M, N, H)
                SL = 2 * ST * PSF
                M = X / 2 - OFFSET
                N = Y / 2
                ST = Get_PPI_Impact(M, N, H)
                SL2 = 2 * ST * PSF
                SL = SL + SL2
            ' Beyond the edge, the factor for the wide rectangle, X/2 + OFFSET, is reduced by that
            ' of the unloaded gap, OFFSET - X/2. For example, X = 20 and OFFSET = 15 give M = 25
            ' minus M = 5.
            Case Else
                M = X / 2 + OFFSET
                N = Y / 2
                ST = Get_PPI_Impact(M, N, H)
                SL = 2 * ST * PSF
                M = OFFSET - X / 2
                N = Y / 2
                ST = Get_PPI_Impact(M, N, H)
                SL2 = 2 * ST * PSF
                SL = SL - SL2
        End Select
        ' The superposed load SL is divided by 144 for the returned value.
        Calc_PPI_S = SL / 144                                 ' [psf]

    End Function


    ''' <summary>
    ''' Bilinear table lookup of a corner influence factor keyed by T = M/H and R = N/H. Within a T
    ''' band, column F is read by R at the band's lower T breakpoint and F2 at its upper one.
    ''' Calc_Interpolate then combines them by T. Ratios above 2 use the last tabulated values, and
    ''' 0.25 is the largest value returned.
    ''' </summary>
    Public Function Get_PPI_Impact(ByRef M As Single, ByRef N As Single, ByRef H As Single) As Single
        Dim T As Single
        Dim F As Single
        Dim F2 As Single
        Dim R As Single

        '*** Converting dimensions into a fraction of height of fill (m/h = T, n/h = R) ***
        ' This section of code interpolates data from table 2 of PPI pg 65 using bilinear interpolation
        T = M / H
        ' T is a local ratio here, not a wall thickness. H = 0 makes both ratios infinite, which
        ' falls into the Case Else branches and returns 0.25.
        R = N / H
        Select Case T
            ' For T up to 0.1, only the first column is read, with no blending along T; the result
            ' ranges from 0.005 to 0.032 as R grows.
            Case Is <= 0.1
                ' table data points T = 0.1
                Select Case R
                    Case Is <= 0.1
                        Get_PPI_Impact = 0.005
                    Case Is <= 0.2
                        Get_PPI_Impact = Calc_Interpolate(R, 0.1, 0.2, 0.005, 0.009)
                    Case Is <= 0.3
                        Get_PPI_Impact = Calc_Interpolate(R, 0.2, 0.3, 0.009, 0.013)
                    Case Is <= 0.4
                        Get_PPI_Impact = Calc_Interpolate(R, 0.3, 0.4, 0.013, 0.017)
                    Case Is <= 0.5
                        Get_PPI_Impact = Calc_Interpolate(R, 0.4, 0.5, 0.017, 0.02)
                    Case Is <= 0.6
                        Get_PPI_Impact = Calc_Interpolate(R, 0.5, 0.6, 0.02, 0.022)
                    Case Is <= 0.7
                        Get_PPI_Impact = Calc_Interpolate(R, 0.6, 0.7, 0.022, 0.024)
                    Case Is <= 0.8
                        Get_PPI_Impact = Calc_Interpolate(R, 0.7, 0.8, 0.024, 0.026)
                    Case Is <= 0.9
                        Get_PPI_Impact = Calc_Interpolate(R, 0.8, 0.9, 0.026, 0.027)
                    Case Is <= 1.0
                        Get_PPI_Impact = Calc_Interpolate(R, 0.9, 1.0, 0.027, 0.028)
                    Case Is <= 1.2
                        Get_PPI_Impact = Calc_Interpolate(R, 1.0, 1.2, 0.028, 0.029)
                    Case Is <= 1.5
                        Get_PPI_Impact = Calc_Interpolate(R, 1.2, 1.5, 0.029, 0.03)
                    Case Is <= 2.0
                        Get_PPI_Impact = Calc_Interpolate(R, 1.5, 2.0, 0.03, 0.031)
                    ' R beyond 2 uses the column's end value without blending along R.
                    Case Else
                        Get_PPI_Impact = 0.032
                End Select
            Case Is <= 0.2
                ' table data points T = 0.2
                Select Case R
                    Case Is <= 0.1
                        F = 0.005
                        F2 = 0.009
                    Case Is <= 0.2
                        F = Calc_Interpolate(R, 0.1, 0.2, 0.005, 0.009)
                        F2 = Calc_Interpolate(R, 0.1, 0.2, 0.009, 0.018)
                    Case Is <= 0.3
                        F = Calc_Interpolate(R, 0.2, 0.3, 0.009, 0.013)
                        F2 = Calc_Interpolate(R, 0.2, 0.3, 0.018, 0.026)
                    Case Is <= 0.4
                        F = Calc_Interpolate(R, 0.3, 0.4, 0.013, 0.017)
                        F2 = Calc_Interpolate(R, 0.3, 0.4, 0.026, 0.033)
                    Case Is <= 0.5
                        F = Calc_Interpolate(R, 0.4, 0.5, 0.017, 0.02)
                        F2 = Calc_Interpolate(R, 0.4, 0.5, 0.033, 0.039)
                    Case Is <= 0.6
                        F = Calc_Interpolate(R, 0.5, 0.6, 0.02, 0.022)
                        F2 = Calc_Interpolate(R, 0.5, 0.6, 0.039, 0.043)
                    Case Is <= 0.7
                        F = Calc_Interpolate(R, 0.6, 0.7, 0.022, 0.024)
                        F2 = Calc_Interpolate(R, 0.6, 0.7, 0.043, 0.047)
                    Case Is <= 0.8
                        F = Calc_Interpolate(R, 0.7, 0.8, 0.024, 0.026)
                        F2 = Calc_Interpolate(R, 0.7, 0.8, 0.047, 0.05)
                    Case Is <= 0.9
                        F = Calc_Interpolate(R, 0.8, 0.9, 0.026, 0.027)
                        F2 = Calc_Interpolate(R, 0.8, 0.9, 0.05, 0.053)
                    Case Is <= 1.0
                        F = Calc_Interpolate(R, 0.9, 1.0, 0.027, 0.028)
                        F2 = Calc_Interpolate(R, 0.9, 1.0, 0.053, 0.055)
                    Case Is <= 1.2
                        F = Calc_Interpolate(R, 1.0, 1.2, 0.028, 0.029)
                        F2 = Calc_Interpolate(R, 1.0, 1.2, 0.055, 0.057)
                    Case Is <= 1.5
                        F = Calc_Interpolate(R, 1.2, 1.5, 0.029, 0.03)
                        F2 = Calc_Interpolate(R, 1.2, 1.5, 0.057, 0.06)
                    Case Is <= 2.0
                        F = Calc_Interpolate(R, 1.5, 2.0, 0.03, 0.031)
                        F2 = Calc_Interpolate(R, 1.5, 2.0, 0.06, 0.061)
                    Case Else
                        F = 0.032
                        F2 = 0.062
                End Select
                ' Example with T = 0.15 and R = 0.15: F lies between 0.005 and 0.009, F2 between
                ' 0.009 and 0.018, and the two are then combined over T breakpoints 0.1 and 0.2.
                Get_PPI_Impact = Calc_Interpolate(T, 0.1, 0.2, F, F2)
            Case Is <= 0.3
                ' table data points T = 0.3
                Select Case R
                    Case Is <= 0.1
                        F = 0.009
                        F2 = 0.013
                    Case Is <= 0.2
                        F = Calc_Interpolate(R, 0.1, 0.2, 0.009, 0.018)
                        F2 = Calc_Interpolate(R, 0.1, 0.2, 0.013, 0.026)
                    Case Is <= 0.3
                        F = Calc_Interpolate(R, 0.2, 0.3, 0.018, 0.026)
                        F2 = Calc_Interpolate(R, 0.2, 0.3, 0.026, 0.037)
                    Case Is <= 0.4
                        F = Calc_Interpolate(R, 0.3, 0.4, 0.026, 0.033)
                        F2 = Calc_Interpolate(R, 0.3, 0.4, 0.037, 0.047)
                    Case Is <= 0.5
                        F = Calc_Interpolate(R, 0.4, 0.5, 0.033, 0.039)
                        F2 = Calc_Interpolate(R, 0.4, 0.5, 0.047, 0.056)
                    Case Is <= 0.6
                        F = Calc_Interpolate(R, 0.5, 0.6, 0.039, 0.043)
                        F2 = Calc_Interpolate(R, 0.5, 0.6, 0.056, 0.063)
                    Case Is <= 0.7
                        F = Calc_Interpolate(R, 0.6, 0.7, 0.043, 0.047)
                        F2 = Calc_Interpolate(R, 0.6, 0.7, 0.063, 0.069)
                    Case Is <= 0.8
                        F = Calc_Interpolate(R, 0.7, 0.8, 0.047, 0.05)
                        F2 = Calc_Interpolate(R, 0.7, 0.8, 0.069, 0.073)
                    Case Is <= 0.9
                        F = Calc_Interpolate(R, 0.8, 0.9, 0.05, 0.053)
                        F2 = Calc_Interpolate(R, 0.8, 0.9, 0.073, 0.077)
                    Case Is <= 1.0
                        F = Calc_Interpolate(R, 0.9, 1.0, 0.053, 0.055)
                        F2 = Calc_Interpolate(R, 0.9, 1.0, 0.077, 0.079)
                    Case Is <= 1.2
                        F = Calc_Interpolate(R, 1.0, 1.2, 0.055, 0.057)
                        F2 = Calc_Interpolate(R, 1.0, 1.2, 0.079, 0.083)
                    Case Is <= 1.5
                        F = Calc_Interpolate(R, 1.2, 1.5, 0.057, 0.06)
                        F2 = Calc_Interpolate(R, 1.2, 1.5, 0.083, 0.086)
                    Case Is <= 2.0
                        F = Calc_Interpolate(R, 1.5, 2.0, 0.06, 0.061)
                        F2 = Calc_Interpolate(R, 1.5, 2.0, 0.086, 0.089)
                    Case Else
                        F = 0.062
                        F2 = 0.09
                End Select
                Get_PPI_Impact = Calc_Interpolate(T, 0.2, 0.3, F, F2)

                ' table data points T = 0.4
            Case Is <= 0.4
                Select Case R
                    Case Is <= 0.1
                        F = 0.013
                        F2 = 0.017
                    Case Is <= 0.2
                        F = Calc_Interpolate(R, 0.1, 0.2, 0.013, 0.026)
                        F2 = Calc_Interpolate(R, 0.1, 0.2, 0.017, 0.033)
                    Case Is <= 0.3
                        F = Calc_Interpolate(R, 0.2, 0.3, 0.026, 0.037)
                        F2 = Calc_Interpolate(R, 0.2, 0.3, 0.033, 0.047)
                    Case Is <= 0.4
                        F = Calc_Interpolate(R, 0.3, 0.4, 0.037, 0.047)
                        F2 = Calc_Interpolate(R, 0.3, 0.4, 0.047, 0.06)
                    Case Is <= 0.5
                        F = Calc_Interpolate(R, 0.4, 0.5, 0.047, 0.056)
                        F2 = Calc_Interpolate(R, 0.4, 0.5, 0.06, 0.071)
                    Case Is <= 0.6
                        F = Calc_Interpolate(R, 0.5, 0.6, 0.056, 0.063)
                        F2 = Calc_Interpolate(R, 0.5, 0.6, 0.071, 0.08)
                    Case Is <= 0.7
                        F = Calc_Interpolate(R, 0.6, 0.7, 0.063, 0.069)
                        F2 = Calc_Interpolate(R, 0.6, 0.7, 0.08, 0.087)
                    Case Is <= 0.8
                        F = Calc_Interpolate(R, 0.7, 0.8, 0.069, 0.073)
                        F2 = Calc_Interpolate(R, 0.7, 0.8, 0.087, 0.093)
                    Case Is <= 0.9
                        F = Calc_Interpolate(R, 0.8, 0.9, 0.073, 0.077)
                        F2 = Calc_Interpolate(R, 0.8, 0.9, 0.093, 0.098)
                    Case Is <= 1.0
                        F = Calc_Interpolate(R, 0.9, 1.0, 0.077, 0.079)
                        F2 = Calc_Interpolate(R, 0.9, 1.0, 0.098, 0.101)
                    Case Is <= 1.2
                        F = Calc_Interpolate(R, 1.0, 1.2, 0.079, 0.083)
                        F2 = Calc_Interpolate(R, 1.0, 1.2, 0.101, 0.106)
                    Case Is <= 1.5
                        F = Calc_Interpolate(R, 1.2, 1.5, 0.083, 0.086)
                        F2 = Calc_Interpolate(R, 1.2, 1.5, 0.106, 0.11)
                    Case Is <= 2.0
                        F = Calc_Interpolate(R, 1.5, 2.0, 0.086, 0.089)
                        F2 = Calc_Interpolate(R, 1.5, 2.0, 0.11, 0.113)
                    Case Else
                        F = 0.09
                        F2 = 0.115
                End Select
                Get_PPI_Impact = Calc_Interpolate(T, 0.3, 0.4, F, F2)

                ' table data points T = 0.5
            Case Is <= 0.5
                Select Case R
                    Case Is <= 0.1
                        F = 0.017
                        F2 = 0.02
                    Case Is <= 0.2
                        F = Calc_Interpolate(R, 0.1, 0.2, 0.017, 0.033)
                        F2 = Calc_Interpolate(R, 0.1, 0.2, 0.02, 0.039)
                    Case Is <= 0.3
                        F = Calc_Interpolate(R, 0.2, 0.3, 0.033, 0.047)
                        F2 = Calc_Interpolate(R, 0.2, 0.3, 0.039, 0.056)
                    Case Is <= 0.4
                        F = Calc_Interpolate(R, 0.3, 0.4, 0.047, 0.06)
                        F2 = Calc_Interpolate(R, 0.3, 0.4, 0.056, 0.071)
                    Case Is <= 0.5
                        F = Calc_Interpolate(R, 0.4, 0.5, 0.06, 0.071)
                        F2 = Calc_Interpolate(R, 0.4, 0.5, 0.071, 0.084)
                    Case Is <= 0.6
                        F = Calc_Interpolate(R, 0.5, 0.6, 0.071, 0.08)
                        F2 = Calc_Interpolate(R, 0.5, 0.6, 0.084, 0.095)
                    Case Is <= 0.7
                        F = Calc_Interpolate(R, 0.6, 0.7, 0.08, 0.087)
                        F2 = Calc_Interpolate(R, 0.6, 0.7, 0.095, 0.103)
                    Case Is <= 0.8
                        F = Calc_Interpolate(R, 0.7, 0.8, 0.087, 0.093)
                        F2 = Calc_Interpolate(R, 0.7, 0.8, 0.103, 0.11)
                    Case Is <= 0.9
                        F = Calc_Interpolate(R, 0.8, 0.9, 0.093, 0.098)
                        F2 = Calc_Interpolate(R, 0.8, 0.9, 0.11, 0.116)
                    Case Is <= 1.0
                        F = Calc_Interpolate(R, 0.9, 1.0, 0.098, 0.101)
                        F2 = Calc_Interpolate(R, 0.9, 1.0, 0.116, 0.12)
                    Case Is <= 1.2
                        F = Calc_Interpolate(R, 1.0, 1.2, 0.101, 0.106)
                        F2 = Calc_Interpolate(R, 1.0, 1.2, 0.12, 0.126)
                    Case Is <= 1.5
                        F = Calc_Interpolate(R, 1.2, 1.5, 0.106, 0.11)
                        F2 = Calc_Interpolate(R, 1.2, 1.5, 0.126, 0.131)
                    Case Is <= 2.0
                        F = Calc_Interpolate(R, 1.5, 2.0, 0.11, 0.113)
                        F2 = Calc_Interpolate(R, 1.5, 2.0, 0.131, 0.135)
                    Case Else
                        F = 0.115
                        F2 = 0.137
                End Select
                Get_PPI_Impact = Calc_Interpolate(T, 0.4, 0.5, F, F2)

                ' table data points T = 0.6
            Case Is <= 0.6
                Select Case R
                    Case Is <= 0.1
                        F = 0.02
                        F2 = 0.022
                    Case Is <= 0.2
                        F = Calc_Interpolate(R, 0.1, 0.2, 0.02, 0.039)
                        F2 = Calc_Interpolate(R, 0.1, 0.2, 0.022, 0.043)
                    Case Is <= 0.3
                        F = Calc_Interpolate(R, 0.2, 0.3, 0.039, 0.056)
                        F2 = Calc_Interpolate(R, 0.2, 0.3, 0.043, 0.063)
                    Case Is <= 0.4
                        F = Calc_Interpolate(R, 0.3, 0.4, 0.056, 0.071)
                        F2 = Calc_Interpolate(R, 0.3, 0.4, 0.063, 0.08)
                    Case Is <= 0.5
                        F = Calc_Interpolate(R, 0.4, 0.5, 0.071, 0.084)
                        F2 = Calc_Interpolate(R, 0.4, 0.5, 0.08, 0.095)
                    Case Is <= 0.6
                        F = Calc_Interpolate(R, 0.5, 0.6, 0.084, 0.095)
                        F2 = Calc_Interpolate(R, 0.5, 0.6, 0.095, 0.107)
                    Case Is <= 0.7
                        F = Calc_Interpolate(R, 0.6, 0.7, 0.095, 0.103)
                        F2 = Calc_Interpolate(R, 0.6, 0.7, 0.103, 0.117)
                    Case Is <= 0.8
                        F = Calc_Interpolate(R, 0.7, 0.8, 0.103, 0.11)
                        F2 = Calc_Interpolate(R, 0.7, 0.8, 0.117, 0.125)
                    Case Is <= 0.9
                        F = Calc_Interpolate(R, 0.8, 0.9, 0.11, 0.116)
                        F2 = Calc_Interpolate(R, 0.8, 0.9, 0.125, 0.131)
                    Case Is <= 1.0
                        F = Calc_Interpolate(R, 0.9, 1.0, 0.116, 0.12)
                        F2 = Calc_Interpolate(R, 0.9, 1.0, 0.131, 0.136)
                    Case Is <= 1.2
                        F = Calc_Interpolate(R, 1.0, 1.2, 0.12, 0.126)
                        F2 = Calc_Interpolate(R, 1.0, 1.2, 0.136, 0.143)
                    Case Is <= 1.5
                        F = Calc_Interpolate(R, 1.2, 1.5, 0.126, 0.131)
                        F2 = Calc_Interpolate(R, 1.2, 1.5, 0.143, 0.149)
                    Case Is <= 2.0
                        F = Calc_Interpolate(R, 1.5, 2.0, 0.131, 0.135)
                        F2 = Calc_Interpolate(R, 1.5, 2.0, 0.149, 0.153)
                    Case Else
                        F = 0.137
                        F2 = 0.156
                End Select
                Get_PPI_Impact = Calc_Interpolate(T, 0.5, 0.6, F, F2)

                ' table data points T = 0.7
            Case Is <= 0.7
                Select Case R
                    Case Is <= 0.1
                        F = 0.022
                        F2 = 0.024
                    Case Is <= 0.2
                        F = Calc_Interpolate(R, 0.1, 0.2, 0.022, 0.043)
                        F2 = Calc_Interpolate(R, 0.1, 0.2, 0.024, 0.047)
                    Case Is <= 0.3
                        F = Calc_Interpolate(R, 0.2, 0.3, 0.043, 0.063)
                        F2 = Calc_Interpolate(R, 0.2, 0.3, 0.047, 0.069)
                    Case Is <= 0.4
                        F = Calc_Interpolate(R, 0.3, 0.4, 0.063, 0.08)
                        F2 = Calc_Interpolate(R, 0.3, 0.4, 0.069, 0.087)
                    Case Is <= 0.5
                        F = Calc_Interpolate(R, 0.4, 0.5, 0.08, 0.095)
                        F2 = Calc_Interpolate(R, 0.4, 0.5, 0.087, 0.103)
                    Case Is <= 0.6
                        F = Calc_Interpolate(R, 0.5, 0.6, 0.095, 0.107)
                        F2 = Calc_Interpolate(R, 0.5, 0.6, 0.103, 0.117)
                    Case Is <= 0.7
                        F = Calc_Interpolate(R, 0.6, 0.7, 0.103, 0.117)
                        F2 = Calc_Interpolate(R, 0.6, 0.7, 0.117, 0.128)
                    Case Is <= 0.8
                        F = Calc_Interpolate(R, 0.7, 0.8, 0.117, 0.125)
                        F2 = Calc_Interpolate(R, 0.7, 0.8, 0.128, 0.137)
                    Case Is <= 0.9
                        F = Calc_Interpolate(R, 0.8, 0.9, 0.125, 0.131)
                        F2 = Calc_Interpolate(R, 0.8, 0.9, 0.137, 0.144)
                    Case Is <= 1.0
                        F = Calc_Interpolate(R, 0.9, 1.0, 0.131, 0.136)
                        F2 = Calc_Interpolate(R, 0.9, 1.0, 0.144, 0.149)
                    Case Is <= 1.2
                        F = Calc_Interpolate(R, 1.0, 1.2, 0.136, 0.143)
                        F2 = Calc_Interpolate(R, 1.0, 1.2, 0.149, 0.157)
                    Case Is <= 1.5
                        F = Calc_Interpolate(R, 1.2, 1.5, 0.143, 0.149)
                        F2 = Calc_Interpolate(R, 1.2, 1.5, 0.157, 0.164)
                    Case Is <= 2.0
                        F = Calc_Interpolate(R, 1.5, 2.0, 0.149, 0.153)
                        F2 = Calc_Interpolate(R, 1.5, 2.0, 0.164, 0.169)
                    Case Else
                        F = 0.156
                        F2 = 0.172
                End Select
                Get_PPI_Impact = Calc_Interpolate(T, 0.6, 0.7, F, F2)

                ' table data points T = 0.8
            Case Is <= 0.8
                Select Case R
                    Case Is <= 0.1
                        F = 0.024
                        F2 = 0.026
                    Case Is <= 0.2
                        F = Calc_Interpolate(R, 0.1, 0.2, 0.024, 0.047)
                        F2 = Calc_Interpolate(R, 0.1, 0.2, 0.026, 0.05)
                    Case Is <= 0.3
                        F = Calc_Interpolate(R, 0.2, 0.3, 0.047, 0.069)
                        F2 = Calc_Interpolate(R, 0.2, 0.3, 0.05, 0.073)
                    Case Is <= 0.4
                        F = Calc_Interpolate(R, 0.3, 0.4, 0.069, 0.087)
                        F2 = Calc_Interpolate(R, 0.3, 0.4, 0.073, 0.093)
                    Case Is <= 0.5
                        F = Calc_Interpolate(R, 0.4, 0.5, 0.087, 0.103)
                        F2 = Calc_Interpolate(R, 0.4, 0.5, 0.093, 0.11)
                    Case Is <= 0.6
                        F = Calc_Interpolate(R, 0.5, 0.6, 0.103, 0.117)
                        F2 = Calc_Interpolate(R, 0.5, 0.6, 0.11, 0.125)
                    Case Is <= 0.7
                        F = Calc_Interpolate(R, 0.6, 0.7, 0.117, 0.128)
                        F2 = Calc_Interpolate(R, 0.6, 0.7, 0.125, 0.137)
                    Case Is <= 0.8
                        F = Calc_Interpolate(R, 0.7, 0.8, 0.128, 0.137)
                        F2 = Calc_Interpolate(R, 0.7, 0.8, 0.137, 0.146)
                    Case Is <= 0.9
                        F = Calc_Interpolate(R, 0.8, 0.9, 0.137, 0.144)
                        F2 = Calc_Interpolate(R, 0.8, 0.9, 0.146, 0.154)
                    Case Is <= 1.0
                        F = Calc_Interpolate(R, 0.9, 1.0, 0.144, 0.149)
                        F2 = Calc_Interpolate(R, 0.9, 1.0, 0.154, 0.16)
                    Case Is <= 1.2
                        F = Calc_Interpolate(R, 1.0, 1.2, 0.149, 0.157)
                        F2 = Calc_Interpolate(R, 1.0, 1.2, 0.16, 0.168)
                    Case Is <= 1.5
                        F = Calc_Interpolate(R, 1.2, 1.5, 0.157, 0.164)
                        F2 = Calc_Interpolate(R, 1.2, 1.5, 0.168, 0.176)
                    Case Is <= 2.0
                        F = Calc_Interpolate(R, 1.5, 2.0, 0.164, 0.169)
                        F2 = Calc_Interpolate(R, 1.5, 2.0, 0.176, 0.181)
                    Case Else
                        F = 0.172
                        F2 = 0.185
                End Select
                Get_PPI_Impact = Calc_Interpolate(T, 0.7, 0.8, F, F2)

                ' table data points T = 0.9
            Case Is <= 0.9
                Select Case R
                    Case Is <= 0.1
                        F = 0.026
                        F2 = 0.027
                    Case Is <= 0.2
                        F = Calc_Interpolate(R, 0.1, 0.2, 0.026, 0.05)
                        F2 = Calc_Interpolate(R, 0.1, 0.2, 0.027, 0.053)
                    Case Is <= 0.3
                        F = Calc_Interpolate(R, 0.2, 0.3, 0.05, 0.073)
                        F2 = Calc_Interpolate(R, 0.2, 0.3, 0.053, 0.077)
                    Case Is <= 0.4
                        F = Calc_Interpolate(R, 0.3, 0.4, 0.073, 0.093)
                        F2 = Calc_Interpolate(R, 0.3, 0.4, 0.077, 0.098)
                    Case Is <= 0.5
                        F = Calc_Interpolate(R, 0.4, 0.5, 0.093, 0.11)
                        F2 = Calc_Interpolate(R, 0.4, 0.5, 0.098, 0.116)
                    Case Is <= 0.6
                        F = Calc_Interpolate(R, 0.5, 0.6, 0.11, 0.125)
                        F2 = Calc_Interpolate(R, 0.5, 0.6, 0.116, 0.131)
                    Case Is <= 0.7
                        F = Calc_Interpolate(R, 0.6, 0.7, 0.125, 0.137)
                        F2 = Calc_Interpolate(R, 0.6, 0.7, 0.131, 0.144)
                    Case Is <= 0.8
                        F = Calc_Interpolate(R, 0.7, 0.8, 0.137, 0.146)
                        F2 = Calc_Interpolate(R, 0.7, 0.8, 0.144, 0.154)
                    Case Is <= 0.9
                        F = Calc_Interpolate(R, 0.8, 0.9, 0.146, 0.154)
                        F2 = Calc_Interpolate(R, 0.8, 0.9, 0.154, 0.162)
                    Case Is <= 1.0
                        F = Calc_Interpolate(R, 0.9, 1.0, 0.154, 0.16)
                        F2 = Calc_Interpolate(R, 0.9, 1.0, 0.162, 0.168)
                    Case Is <= 1.2
                        F = Calc_Interpolate(R, 1.0, 1.2, 0.16, 0.168)
                        F2 = Calc_Interpolate(R, 1.0, 1.2, 0.168, 0.178)
                    Case Is <= 1.5
                        F = Calc_Interpolate(R, 1.2, 1.5, 0.168, 0.176)
                        F2 = Calc_Interpolate(R, 1.2, 1.5, 0.178, 0.186)
                    Case Is <= 2.0
                        F = Calc_Interpolate(R, 1.5, 2.0, 0.176, 0.181)
                        F2 = Calc_Interpolate(R, 1.5, 2.0, 0.186, 0.192)
                    Case Else
                        F = 0.185
                        F2 = 0.196
                End Select
                Get_PPI_Impact = Calc_Interpolate(T, 0.8, 0.9, F, F2)

                ' table data points T = 1.0
            Case Is <= 1.0
                Select Case R
                    Case Is <= 0.1
                        F = 0.027
                        F2 = 0.028
                    Case Is <= 0.2
                        F = Calc_Interpolate(R, 0.1, 0.2, 0.027, 0.053)
                        F2 = Calc_Interpolate(R, 0.1, 0.2, 0.028, 0.055)
                    Case Is <= 0.3
                        F = Calc_Interpolate(R, 0.2, 0.3, 0.053, 0.077)
                        F2 = Calc_Interpolate(R, 0.2, 0.3, 0.055, 0.079)
                    Case Is <= 0.4
                        F = Calc_Interpolate(R, 0.3, 0.4, 0.077, 0.098)
                        F2 = Calc_Interpolate(R, 0.3, 0.4, 0.079, 0.101)
                    Case Is <= 0.5
                        F = Calc_Interpolate(R, 0.4, 0.5, 0.098, 0.116)
                        F2 = Calc_Interpolate(R, 0.4, 0.5, 0.101, 0.12)
                    Case Is <= 0.6
                        F = Calc_Interpolate(R, 0.5, 0.6, 0.116, 0.131)
                        F2 = Calc_Interpolate(R, 0.5, 0.6, 0.12, 0.136)
                    Case Is <= 0.7
                        F = Calc_Interpolate(R, 0.6, 0.7, 0.131, 0.144)
                        F2 = Calc_Interpolate(R, 0.6, 0.7, 0.136, 0.149)
                    Case Is <= 0.8
                        F = Calc_Interpolate(R, 0.7, 0.8, 0.144, 0.154)
                        F2 = Calc_Interpolate(R, 0.7, 0.8, 0.149, 0.16)
                    Case Is <= 0.9
                        F = Calc_Interpolate(R, 0.8, 0.9, 0.154, 0.162)
                        F2 = Calc_Interpolate(R, 0.8, 0.9, 0.16, 0.168)
                    Case Is <= 1.0
                        F = Calc_Interpolate(R, 0.9, 1.0, 0.162, 0.168)
                        F2 = Calc_Interpolate(R, 0.9, 1.0, 0.168, 0.175)
                    Case Is <= 1.2
                        F = Calc_Interpolate(R, 1.0, 1.2, 0.168, 0.178)
                        F2 = Calc_Interpolate(R, 1.0, 1.2, 0.175, 0.185)
                    Case Is <= 1.5
                        F = Calc_Interpolate(R, 1.2, 1.5, 0.178, 0.186)
                        F2 = Calc_Interpolate(R, 1.2, 1.5, 0.185, 0.194)
                    Case Is <= 2.0
                        F = Calc_Interpolate(R, 1.5, 2.0, 0.186, 0.192)
                        F2 = Calc_Interpolate(R, 1.5, 2.0, 0.194, 0.2)
                    Case Else
                        F = 0.196
                        F2 = 0.205
                End Select
                Get_PPI_Impact = Calc_Interpolate(T, 0.9, 1.0, F, F2)

                ' table data points T = 1.2
            Case Is <= 1.2
                Select Case R
                    Case Is <= 0.1
                        F = 0.028
                        F2 = 0.029
                    Case Is <= 0.2
                        F = Calc_Interpolate(R, 0.1, 0.2, 0.028, 0.055)
                        F2 = Calc_Interpolate(R, 0.1, 0.2, 0.029, 0.057)
                    Case Is <= 0.3
                        F = Calc_Interpolate(R, 0.2, 0.3, 0.055, 0.079)
                        F2 = Calc_Interpolate(R, 0.2, 0.3, 0.057, 0.083)
                    Case Is <= 0.4
                        F = Calc_Interpolate(R, 0.3, 0.4, 0.079, 0.101)
                        F2 = Calc_Interpolate(R, 0.3, 0.4, 0.083, 0.106)
                    Case Is <= 0.5
                        F = Calc_Interpolate(R, 0.4, 0.5, 0.101, 0.12)
                        F2 = Calc_Interpolate(R, 0.4, 0.5, 0.106, 0.126)
                    Case Is <= 0.6
                        F = Calc_Interpolate(R, 0.5, 0.6, 0.12, 0.136)
                        F2 = Calc_Interpolate(R, 0.5, 0.6, 0.126, 0.143)
                    Case Is <= 0.7
                        F = Calc_Interpolate(R, 0.6, 0.7, 0.136, 0.149)
                        F2 = Calc_Interpolate(R, 0.6, 0.7, 0.143, 0.157)
                    Case Is <= 0.8
                        F = Calc_Interpolate(R, 0.7, 0.8, 0.149, 0.16)
                        F2 = Calc_Interpolate(R, 0.7, 0.8, 0.157, 0.168)
                    Case Is <= 0.9
                        F = Calc_Interpolate(R, 0.8, 0.9, 0.16, 0.168)
                        F2 = Calc_Interpolate(R, 0.8, 0.9, 0.168, 0.178)
                    Case Is <= 1.0
                        F = Calc_Interpolate(R, 0.9, 1.0, 0.168, 0.175)
                        F2 = Calc_Interpolate(R, 0.9, 1.0, 0.178, 0.185)
                    Case Is <= 1.2
                        F = Calc_Interpolate(R, 1.0, 1.2, 0.175, 0.185)
                        F2 = Calc_Interpolate(R, 1.0, 1.2, 0.185, 0.196)
                    Case Is <= 1.5
                        F = Calc_Interpolate(R, 1.2, 1.5, 0.185, 0.194)
                        F2 = Calc_Interpolate(R, 1.2, 1.5, 0.196, 0.205)
                    Case Is <= 2.0
                        F = Calc_Interpolate(R, 1.5, 2.0, 0.194, 0.2)
                        F2 = Calc_Interpolate(R, 1.5, 2.0, 0.205, 0.209)
                    Case Else
                        F = 0.205
                        F2 = 0.212
                End Select
                Get_PPI_Impact = Calc_Interpolate(T, 1.0, 1.2, F, F2)

                ' table data points T = 1.5
            Case Is <= 1.5
                Select Case R
                    Case Is <= 0.1
                        F = 0.029
                        F2 = 0.03
                    Case Is <= 0.2
                        F = Calc_Interpolate(R, 0.1, 0.2, 0.029, 0.057)
                        F2 = Calc_Interpolate(R, 0.1, 0.2, 0.03, 0.06)
                    Case Is <= 0.3
                        F = Calc_Interpolate(R, 0.2, 0.3, 0.057, 0.083)
                        F2 = Calc_Interpolate(R, 0.2, 0.3, 0.06, 0.086)
                    Case Is <= 0.4
                        F = Calc_Interpolate(R, 0.3, 0.4, 0.083, 0.106)
                        F2 = Calc_Interpolate(R, 0.3, 0.4, 0.086, 0.11)
                    Case Is <= 0.5
                        F = Calc_Interpolate(R, 0.4, 0.5, 0.106, 0.126)
                        F2 = Calc_Interpolate(R, 0.4, 0.5, 0.11, 0.131)
                    Case Is <= 0.6
                        F = Calc_Interpolate(R, 0.5, 0.6, 0.126, 0.143)
                        F2 = Calc_Interpolate(R, 0.5, 0.6, 0.131, 0.149)
                    Case Is <= 0.7
                        F = Calc_Interpolate(R, 0.6, 0.7, 0.143, 0.157)
                        F2 = Calc_Interpolate(R, 0.6, 0.7, 0.149, 0.164)
                    Case Is <= 0.8
                        F = Calc_Interpolate(R, 0.7, 0.8, 0.157, 0.168)
                        F2 = Calc_Interpolate(R, 0.7, 0.8, 0.164, 0.176)
                    Case Is <= 0.9
                        F = Calc_Interpolate(R, 0.8, 0.9, 0.168, 0.178)
                        F2 = Calc_Interpolate(R, 0.8, 0.9, 0.176, 0.186)
                    Case Is <= 1.0
                        F = Calc_Interpolate(R, 0.9, 1.0, 0.178, 0.185)
                        F2 = Calc_Interpolate(R, 0.9, 1.0, 0.186, 0.194)
                    Case Is <= 1.2
                        F = Calc_Interpolate(R, 1.0, 1.2, 0.185, 0.196)
                        F2 = Calc_Interpolate(R, 1.0, 1.2, 0.194, 0.205)
                    Case Is <= 1.5
                        F = Calc_Interpolate(R, 1.2, 1.5, 0.196, 0.205)
                        F2 = Calc_Interpolate(R, 1.2, 1.5, 0.205, 0.211)
                    Case Is <= 2.0
                        F = Calc_Interpolate(R, 1.5, 2.0, 0.205, 0.209)
                        F2 = Calc_Interpolate(R, 1.5, 2.0, 0.211, 0.216)
                    Case Else
                        F = 0.216
                        F2 = 0.223
                End Select
                Get_PPI_Impact = Calc_Interpolate(T, 1.2, 1.5, F, F2)

                ' table data points T = 2.0
            Case Is <= 2.0
                Select Case R
                    Case Is <= 0.1
                        F = 0.03
                        F2 = 0.031
                    Case Is <= 0.2
                        F = Calc_Interpolate(R, 0.1, 0.2, 0.03, 0.06)
                        F2 = Calc_Interpolate(R, 0.1, 0.2, 0.031, 0.061)
                    Case Is <= 0.3
                        F = Calc_Interpolate(R, 0.2, 0.3, 0.06, 0.086)
                        F2 = Calc_Interpolate(R, 0.2, 0.3, 0.061, 0.088)
                    Case Is <= 0.4
                        F = Calc_Interpolate(R, 0.3, 0.4, 0.086, 0.11)
                        F2 = Calc_Interpolate(R, 0.3, 0.4, 0.088, 0.113)
                    Case Is <= 0.5
                        F = Calc_Interpolate(R, 0.4, 0.5, 0.11, 0.131)
                        F2 = Calc_Interpolate(R, 0.4, 0.5, 0.113, 0.135)
                    Case Is <= 0.6
                        F = Calc_Interpolate(R, 0.5, 0.6, 0.131, 0.149)
                        F2 = Calc_Interpolate(R, 0.5, 0.6, 0.135, 0.153)
                    Case Is <= 0.7
                        F = Calc_Interpolate(R, 0.6, 0.7, 0.149, 0.164)
                        F2 = Calc_Interpolate(R, 0.6, 0.7, 0.153, 0.169)
                    Case Is <= 0.8
                        F = Calc_Interpolate(R, 0.7, 0.8, 0.164, 0.176)
                        F2 = Calc_Interpolate(R, 0.7, 0.8, 0.169, 0.181)
                    Case Is <= 0.9
                        F = Calc_Interpolate(R, 0.8, 0.9, 0.176, 0.186)
                        F2 = Calc_Interpolate(R, 0.8, 0.9, 0.181, 0.192)
                    Case Is <= 1.0
                        F = Calc_Interpolate(R, 0.9, 1.0, 0.186, 0.194)
                        F2 = Calc_Interpolate(R, 0.9, 1.0, 0.192, 0.2)
                    Case Is <= 1.2
                        F = Calc_Interpolate(R, 1.0, 1.2, 0.194, 0.205)
                        F2 = Calc_Interpolate(R, 1.0, 1.2, 0.2, 0.209)
                    Case Is <= 1.5
                        F = Calc_Interpolate(R, 1.2, 1.5, 0.205, 0.211)
                        F2 = Calc_Interpolate(R, 1.2, 1.5, 0.209, 0.216)
                    Case Is <= 2.0
                        F = Calc_Interpolate(R, 1.5, 2.0, 0.211, 0.216)
                        F2 = Calc_Interpolate(R, 1.5, 2.0, 0.216, 0.232)
                    Case Else
                        F = 0.223
                        F2 = 0.24
                End Select
                Get_PPI_Impact = Calc_Interpolate(T, 1.5, 2.0, F, F2)

            ' For T above 2, only one column is read, rising from 0.032 at R up to 0.1 to 0.25 for
            ' R beyond 2.
            Case Else
                Select Case R
                    Case Is <= 0.1
                        Get_PPI_Impact = 0.032
                    Case Is <= 0.2
                        Get_PPI_Impact = Calc_Interpolate(R, 0.1, 0.2, 0.032, 0.062)
                    Case Is <= 0.3
                        Get_PPI_Impact = Calc_Interpolate(R, 0.2, 0.3, 0.062, 0.089)
                    Case Is <= 0.4
                        Get_PPI_Impact = Calc_Interpolate(R, 0.3, 0.4, 0.089, 0.116)
                    Case Is <= 0.5
                        Get_PPI_Impact = Calc_Interpolate(R, 0.4, 0.5, 0.116, 0.137)
                    Case Is <= 0.6
                        Get_PPI_Impact = Calc_Interpolate(R, 0.5, 0.6, 0.137, 0.156)
                    Case Is <= 0.7
                        Get_PPI_Impact = Calc_Interpolate(R, 0.6, 0.7, 0.156, 0.172)
                    Case Is <= 0.8
                        Get_PPI_Impact = Calc_Interpolate(R, 0.7, 0.8, 0.172, 0.185)
                    Case Is <= 0.9
                        Get_PPI_Impact = Calc_Interpolate(R, 0.8, 0.9, 0.185, 0.196)
                    Case Is <= 1.0
                        Get_PPI_Impact = Calc_Interpolate(R, 0.9, 1.0, 0.196, 0.205)
                    Case Is <= 1.2
                        Get_PPI_Impact = Calc_Interpolate(R, 1.0, 1.2, 0.205, 0.212)
                    Case Is <= 1.5
                        Get_PPI_Impact = Calc_Interpolate(R, 1.2, 1.5, 0.212, 0.223)
                    Case Is <= 2.0
                        Get_PPI_Impact = Calc_Interpolate(R, 1.5, 2.0, 0.223, 0.24)
                    Case Else
                        Get_PPI_Impact = 0.25
                End Select
        End Select

    End Function

#End Region

#End Region

#Region "PPI HDD Stress and Strain"
    ''' <summary>
    ''' Works out bend radii and horizontal lengths from the depth h and the entry and exit angles.
    ''' From those it derives the pipe's weight and buoyant load per foot, four cumulative pull
    ''' forces, the tensile stresses they cause, an allowable force and stress, collapse pressure
    ''' and static pressure. It then builds the bore profile. Angles are in radians, as Math.Cos and
    ''' Math.Sin require. l1 and l3 are read as inputs, and every other length is written back to
    ''' the caller.
    ''' </summary>
    Public Function Calc_PPI_HDD(ByRef d As Single,
                                 ByRef t As Single,
                                 ByRef theta_in As Single,
                                 ByRef theta_out As Single,
                                 ByRef roem As Single,
                                 ByRef roes As Single,
                                 ByRef e As Single,
                                 ByRef mu As Single,
                                 ByRef h As Single,
                                 ByRef mb As Single,
                                 ByRef mg As Single,
                                 ByRef f1 As Single,
                                 ByRef f2 As Single,
                                 ByRef f3 As Single,
                                 ByRef f4 As Single,
                                 ByRef f_allow As Single,
                                 ByRef l1 As Single,
                                 ByRef l2 As Single,
                                 ByRef l3 As Single,
                                 ByRef l4 As Single,
                                 ByRef l_total As Single,
                                 ByRef s1 As Single,
                                 ByRef s2 As Single,
                                 ByRef s3 As Single,
                                 ByRef s4 As Single,
                                 ByRef spb As Single,
                                 ByRef pcr As Single,
                                 ByRef ps As Single,
                                 ByRef r_in As Single,
                                 ByRef r_out As Single,
                                 ByRef base_sta As Single,
                                 ByRef sta_int As Single,
                                 ByRef x() As Single,
                                 ByRef y() As Single,
                                 ByRef station(,) As Single,
                                 ByRef key_points() As Single) As Short

        ' PURPOSE: To calculate pull forces, stresses and collapse pressure of a directionally drilled crossing
        '          and to build its profile

        Dim W As Single                     ' pipe weight [lb/ft]
        Dim Wb As Single                    ' net buoyant load [lb/ft]
        Dim Dt_ratio As Single
        Dim stress_ratio As Single
        Dim collapse_factor As Single
        Dim d_ft As Single                  ' pipe diameter [ft]
        Dim stress_factor As Single         ' inverse of the steel area [1/in^2]
        Dim f_hk As Single                  ' hydrokinetic force [lb]
        Dim d_hole As Single                ' reamed hole diameter [in]
        Dim s_max As Single
        ' F_p and delta_p are fixed on every call. delta_p enters only the hydrokinetic force
        ' below.
        Dim F_p As Single = 0.76
        Dim delta_p As Single = 8           ' hydrokinetic pressure [psi]

        ' The return value is set to 0 here and is not changed anywhere in the shown body, so
        ' callers always receive 0.
        Calc_PPI_HDD = 0    ' [0=OK] [1=Problem] 

        ' The radius of an arc that drops h over angle theta is h/(1 - cos theta). For example, h
        ' = 50 and theta = 0.2 give 1 - 0.98007 = 0.019933, so r_in is about 2508. An angle of 0
        ' divides by zero.
        r_in = h / (1 - Math.Cos(theta_in))
        r_out = h / (1 - Math.Cos(theta_out))
        ' Horizontal length of each bend, r*sin(theta). Continuing the example, 2508*0.19867 gives
        ' about 498.3. Calc_PPI_HDD_Profile relies on these lengths to place its points.
        l2 = r_in * Math.Sin(theta_in)
        l4 = r_out * Math.Sin(theta_out)
        ' The total covers the two bends and the bottom section l3, but not l1. l1 only enters the
        ' first pull force.
        l_total = l2 + l3 + l4

        Dt_ratio = d / t
        d_ft = d / 12
        ' (Dt_ratio - 1)/Dt_ratio^2 times d_ft^2 equals t*(d - t) in feet, so pi times that is the
        ' steel cross-section area, and multiplying by roem gives weight per foot. For example, d
        ' = 24 and t = 0.5 give pi*4*47/2304 = 0.2563 ft^2; with roem = 490 that is 125.6.
        W = 3.141592654 * d_ft ^ 2 * ((Dt_ratio - 1) / Dt_ratio ^ 2) * roem
        ' Weight of fluid displaced by the full outer circle, pi*d_ft^2/4*roes, less the pipe
        ' weight. Continuing the example with roes = 75: 235.6 - 125.6 = 110.0. The result goes
        ' negative if the pipe outweighs the displaced fluid.
        Wb = 3.141592654 * (d_ft ^ 2 / 4) * roes - W

        '*** Pulling loads ***
        f1 = Math.Exp(mg * theta_in) * (mg * W * (l1 + l2 + l3 + l4))
        ' f1, just above, applies factor mg times weight over the whole length l1 through l4,
        ' scaled by exp(mg*theta_in). f2 builds on f1 through the entry bend: it adds mb drag and
        ' the lift Wb*h, removes the mg weight share over l2, and scales the result by
        ' exp(mb*theta_in). Each force feeds the next, so the four lines must run in this order.
        f2 = Math.Exp(mb * theta_in) * (f1 + mb * Wb * l2 + Wb * h - mg * W * l2 * Math.Exp(mg * theta_in))
        ' Adds the bottom-section mb drag over l3 and removes the corresponding mg weight share
        ' over l3, with the exponential factors as in f2.
        f3 = f2 + mb * Wb * l3 - Math.Exp(mb * theta_in) * (mg * W * l3 * Math.Exp(mg * theta_in))
        ' Adds the exit-bend drag over l4 and subtracts the weight over h, removes the mg share
        ' over l4, and scales the sum by exp(mb*theta_out).
        f4 = Math.Exp(mb * theta_out) * (f3 + mb * Wb * l4 - Wb * h - Math.Exp(mb * theta_in) * (mg * W * l4 * Math.Exp(mg * theta_in)))

        ' This expression reduces to 1/(pi*t*(d - t)), the inverse of the steel area, so
        ' multiplying a force by it gives stress. For example, d = 24 and t = 0.5 give an area of
        ' 36.91 and a factor of 0.02709.
        stress_factor = Dt_ratio ^ 2 / (Dt_ratio - 1.0) / (3.141592654 * d ^ 2)

        '*** Hydrokinetic force ***
        d_hole = d * 1.5
        ' With the hole fixed at 1.5*d, d_hole^2 - d^2 = 1.25*d^2. For d = 24 that is 720, so f_hk
        ' = 8*pi/8*720 = 2261.9, and this same amount is added to every pull force.
        f_hk = delta_p * 3.141592654 / 8 * (d_hole ^ 2 - d ^ 2)

        '*** Tensile stresses ***
        s1 = (f1 + f_hk) * stress_factor
        ' The stress is computed at each of the four points, and s_max keeps the largest, which is
        ' the only one used by the collapse check.
        s_max = s1
        s2 = (f2 + f_hk) * stress_factor
        If s2 > s_max Then s_max = s2
        s3 = (f3 + f_hk) * stress_factor
        If s3 > s_max Then s_max = s3
        s4 = (f4 + f_hk) * stress_factor
        If s4 > s_max Then s_max = s4

        ' spb depends only on e. f_allow converts it back to a force by multiplying by the steel
        ' area, since stress_factor is that area's inverse.
        spb = e * 0.03 * 0.6
        f_allow = spb / stress_factor

        ' Ratio of peak tensile stress to twice spb. It is 0 when s_max is 0.
        stress_ratio = s_max / (2 * spb)
        ' At a stress ratio of 0 this gives sqrt(5.57 - 1.1881) - 1.09 = 1.0033. It reaches 0 at a
        ' ratio of about 1.003 and is negative between 1.003 and 1.27. Beyond about 1.27 the
        ' square root of a negative number makes Math.Sqrt return NaN, which then passes into pcr.
        collapse_factor = Math.Sqrt(5.57 - (stress_ratio + 1.09) ^ 2) - 1.09
        ' Thin-ring collapse, 2*e/(1 - mu^2)/(D/t - 1)^3, reduced by F_p and by the
        ' tension-dependent collapse factor. For example, D/t = 48 gives a ring term of 2*e/(1 -
        ' mu^2)/103823.
        pcr = 2 * e / (1 - mu ^ 2) * (1 / (Dt_ratio - 1)) ^ 3 * F_p * collapse_factor            ' Calculate Long Duration Collapse Load
        ' Pressure of a fluid column of height h and weight roes, with the division by 144 as
        ' written. For example, h = 50 and roes = 75 give 26.04.
        ps = h * roes / 144                                       ' Frechar Eq. 6

        ' Geometry
        Call Calc_PPI_HDD_Profile(l_total, l2, l3, l4, h, theta_in, theta_out, x, y, r_in, r_out, base_sta, sta_int, station, key_points)
    End Function




    ''' <summary>
    ''' Walks the exit bend, the bottom straight and the entry bend in that order, keeping a single
    ''' running profile index i and station index j across all three. Plot points are thinned to
    ''' every plot_every steps. A station is recorded wherever a point comes within half a step of a
    ''' multiple of sta_int. key_points stores the x/y indexes where each section starts or ends,
    ''' and station row 0 holds the station count.
    ''' </summary>
    Public Function Calc_PPI_HDD_Profile(ByRef l_total As Single,
                                         ByRef l2 As Single,
                                         ByRef l3 As Single,
                                         ByRef l4 As Single,
                                         ByRef h As Single,
                                         ByRef theta_in As Single,
                                         ByRef theta_out As Single,
                                         ByRef x() As Single,
                                         ByRef y() As Single,
                                         ByRef rin As Single,
                                         ByRef rout As Single,
                                         ByRef base_sta As Single,
                                         ByRef sta_int As Single,
                                         ByRef station(,) As Single,
                                         ByRef key_points() As Single) As Single

        ' OUTPUT
        ' x(), y()       .... profile points
        ' station(,)     .... station points, station(0, 0) holds their count
        ' key_points()   .... 0) start of the crossing
        '                     1) end of the bend on the bottom
        '                     2) start of the bend on the bottom
        '                     3) end of the crossing

        Dim dist As Single
        Dim rise As Single
        Dim ang As Single
        Dim k As Short
        Dim x_start As Single
        Dim y_center As Single
        Dim x_base As Single
        Dim step_len As Single              ' profile step length [ft]
        Dim n_steps As Single
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim stat As Object = 0

        ' The step is a tenth of sta_int's fractional part. A whole-number interval such as 100
        ' gives 0, which the next line replaces with 0.1, while 100.5 would give 0.05.
        step_len = (sta_int - Fix(sta_int)) / 10
        If step_len = 0 Then step_len = 0.1
        ' Points within this distance of a station multiple count as that station. With the
        ' default step this is 0.05.
        Dim half_step As Double = step_len / 2
        ' For example, l4 = 498.3 gives 499/0.1 = 4990 steps, and x, y and the station rows are
        ' sized from that. The loop below converts the count to Short, so a count above 32767 (l4
        ' beyond about 3276 with a 0.1 step) throws OverflowException.
        n_steps = Math.Ceiling(l4) / step_len
        ReDim x(CInt(n_steps))
        ReDim y(CInt(n_steps))
        ReDim station(CInt(n_steps), 1)

        '*** Exit bend ***
        x_start = l4
        ' The exit arc's centre lies rout - h above the bottom, so at the surface end the arc
        ' height equals 0.
        y_center = rout - h
        ' The first profile point is the surface at base_sta, recorded both as plot point 0 and as
        ' the first station.
        x(0) = base_sta
        y(0) = 0                     ' at the base level
        ' j starts at 1 because row 0 of station is kept for the count written at the end.
        j = j + 1
        station(j, 0) = x(0)
        station(j, 1) = y(0)
        key_points(0) = i

        Dim counter As Short = 0
        ' The \ operator is integer division, so sta_int = 100 keeps every 10th step, which is one
        ' plot point per foot at a 0.1 step. sta_int below 5 gives 0, and then every step is
        ' plotted.
        Dim plot_every As Short = CShort(sta_int \ 10)
        Dim x_pnt As Double
        Dim y_pnt As Double

        ' dist advances from the surface end of the exit bend toward the bottom; the bend's end
        ' point itself is added after the loop.
        For k = 1 To CShort(n_steps)
            counter = counter + 1
            dist = k * step_len
            If dist >= l4 Then
                Exit For
            End If
            ' At dist = 0 the arcsine argument is l4/rout = sin(theta_out), so the height is
            ' y_center - rout*cos(theta_out) = 0. At dist = l4 the angle is 0, so the height is
            ' rout - h - rout = -h. The curve therefore runs from the surface down to the bottom.
            ang = Math.Asin((x_start - dist) / rout)
            rise = rout * Math.Cos(ang)
            x_pnt = dist
            y_pnt = y_center - rise
            ' The \ operator rounds both operands to whole numbers before dividing. For example,
            ' x_pnt = 299.98 with sta_int = 100 becomes 300\100 = 3, the difference from 300 is
            ' 0.02, within half_step, and a station is recorded. Points away from multiples are
            ' skipped.
            If Math.Abs(x_pnt - (x_pnt \ sta_int) * sta_int) <= half_step Then
                j = j + 1
                station(j, 0) = x_pnt
                station(j, 1) = y_pnt
            End If
            ' Only every plot_every-th step is appended to x and y, which keeps the plotted
            ' profile short while the station test still sees every step.
            If counter >= plot_every Then
                i = i + 1
                x(i) = x_pnt
                y(i) = y_pnt
                counter = 0
            End If
        Next

        ' Guards against i passing the array bound before the end point is written.
        If i > UBound(x, 1) Then
            ReDim Preserve x(i)
            ReDim Preserve y(i)
        End If
        ' The bottom of the exit bend is written at the current index i, taking the place of the
        ' last plotted point rather than being added after it, and that index becomes key point 1.
        x(i) = x_start
        y(i) = -h
        j = j + 1
        If j > UBound(station, 1) Then ReDim Preserve station(j, 1)
        station(j, 0) = x(i)
        station(j, 1) = y(i)
        key_points(1) = i

        '*** Straight section on the bottom ***
        x_base = Math.Ceiling(l4 / sta_int) * sta_int
        ' x_base is the first multiple of sta_int at or beyond l4. If it lies beyond l4, stations
        ' start there; if it equals l4, that spot is already a station, so the first one is placed
        ' a full interval later. For example, l4 = 498.3 with sta_int = 100 starts at 500.
        If x_base > l4 Then
            dist = 0
        Else
            dist = sta_int
        End If
        ' Straight-section stations are recorded at depth -h up to, but not including, l3 + l4.
        ' They appear only in station, not in the plotted x and y.
        Do While x_base + dist < l3 + l4
            j = j + 1
            station(j, 0) = x_base + dist
            station(j, 1) = -h
            dist = dist + sta_int
        Loop

        '*** Entry bend ***
        n_steps = Math.Ceiling(l2) / step_len
        ' x and y are grown by the entry bend's step count so that its points can be appended
        ' after the exit-bend points.
        ReDim Preserve x(CInt(x.Length + n_steps))
        ReDim Preserve y(CInt(y.Length + n_steps))
        ' The entry bend starts at the end of the bottom section. x_base is that position rounded
        ' down, so the stepped x values run on whole-number offsets from it.
        x_start = l4 + l3
        y_center = rin - h
        x_base = Math.Floor(x_start)
        ' The start of the entry bend is appended as a new point at depth -h, recorded as a
        ' station, and stored as key point 2.
        i = i + 1
        x(i) = x_start
        y(i) = -h
        j = j + 1
        station(j, 0) = x(i)
        station(j, 1) = y(i)
        key_points(2) = i
        counter = 0

        For k = 1 To CShort(n_steps)
            counter = counter + 1
            dist = k * step_len
            If dist >= l2 Then
                Exit For
            End If
            ' u = dist + x_base - x_start is the horizontal distance from the bend start, so the
            ' height is rin - h - sqrt(rin^2 - u^2). At u = 0 it is -h, and at u = l2 =
            ' rin*sin(theta_in) it is rin*(1 - cos(theta_in)) - h = 0, the surface.
            ang = Math.Acos((dist + x_base - x_start) / rin)
            rise = rin * Math.Sin(ang)
            x_pnt = x_base + dist
            y_pnt = y_center - rise
            ' Same station test as on the exit bend: each step within half_step of a multiple of
            ' sta_int adds a station row.
            If Math.Abs(x_pnt - (x_pnt \ sta_int) * sta_int) <= half_step Then
                j = j + 1
                If j > UBound(station, 1) Then ReDim Preserve station(CInt(station.Length + n_steps), 1)
                station(j, 0) = x_pnt
                station(j, 1) = y_pnt
            End If
            If counter >= plot_every Then
                i = i + 1
                x(i) = x_pnt
                y(i) = y_pnt
                counter = 0
            End If
        Next

        ' Adds spare room if the index has run past the array, and the trim at the end of the
        ' method removes it again.
        If i > UBound(x, 1) Then
            ReDim Preserve x(i + 100)
            ReDim Preserve y(i + 100)
        End If
        ' The surface end of the crossing, at l_total and height 0, is written at index i, taking
        ' the place of the last plotted point, and becomes key point 3.
        x(i) = l_total
        y(i) = 0
        j = j + 1
        If j > UBound(station, 1) Then ReDim Preserve station(j, 1)
        station(j, 0) = x(i)
        station(j, 1) = y(i)
        key_points(3) = i
        ' Row 0 column 0 holds the number of station rows filled, 1 through j, so readers must
        ' start at row 1.
        station(0, 0) = j

        ' Trims x and y so their upper bound equals the last written point, and callers can use
        ' UBound to find the profile length.
        If UBound(x, 1) > i Then
            ReDim Preserve x(i)
            ReDim Preserve y(i)
        End If

        ' stat is set to 0 when declared and never changed, so this method always returns 0.
        Calc_PPI_HDD_Profile = CSng(stat)
    End Function

#End Region

End Module
